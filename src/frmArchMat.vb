' Lets the user browse, edit, save and delete the rows of the materiali table over the OleDb
' connection connUte. Choosing a category in cboCat sets cat, switches the thickness-related
' panels and reloads the grid through caricaMat. Clicking a grid row loads that record into mat
' and the text boxes. Each key release then parses its box back into mat, some boxes deriving one
' property from another. btnSalva checks mat, replaces a record with the same category and
' description or picks the next free ID in the category, saves through salvaMateriale and reloads
' the grid; reads that fail add missing columns or the table and retry.
Imports it.anit.base

Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class frmArchMat

    ''' <summary>
    ''' The one material the text boxes edit and btnSalva saves; a grid click replaces it with the
    ''' first element apriMateriale returns.
    ''' </summary>
    Private mat As New clsMateriale
    ''' <summary>
    ''' ID of the loaded or about-to-be-saved record. IDs are numbered within a category, so every
    ''' delete pairs it with a cat value.
    ''' </summary>
    Private IDmat As Integer

    ''' <summary>
    ''' When not empty, caricaMat adds an azienda=? filter and impostaParametri adds the matching
    ''' parameter.
    ''' </summary>
    Private azienda As String
    ''' <summary>
    ''' Three-letter category code, or empty when the all-categories entry is chosen; empty makes
    ''' the grid show every category and take each row's code from column 0.
    ''' </summary>
    Private cat As String

    ''' <summary>
    ''' Empties TextBoxes placed directly in grpMat and one level down inside its Panels. Matching
    ''' is on the exact type name, so derived box types are skipped. Only the text changes; mat
    ''' keeps its values until they are overwritten.
    ''' </summary>
    Private Sub pulisciCampi()

        For Each ctrl As Control In grpMat.Controls
            If ctrl.GetType.Name = "TextBox" Then ctrl.Text = ""

            If ctrl.GetType.Name = "Panel" Then
                For Each c As Control In ctrl.Controls
                    If c.GetType.Name = "TextBox" Then c.Text = ""
                Next
            End If
        Next
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If cboCat.SelectedIndex >= 0 Then
            ' Index 0 here is the all-materials entry; every category stands at the same index in
            ' frmParete's list. Choosing that entry passes -1, which clears the selection.
            frmParete.cboCat.SelectedIndex = If(cboCat.SelectedIndex = 0, -1, cboCat.SelectedIndex)
        End If
        ' frmParete is reached through its default instance, so these settings land on the form
        ' already open.
        frmParete.rbtDatoUte.Checked = True
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub grdMat_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMat.CellClick

        ' A header-row click clears the delete button and loads nothing.
        If e.RowIndex < 0 Then
            btnElim.Enabled = False
            Return
        End If

        ' The row header holds the ID as text written by caricaMat; assigning it to an Integer
        ' converts it implicitly.
        IDmat = grdMat.Rows(e.RowIndex).HeaderCell.Value

        If IDmat < 1 Then Return

        ' With every category shown, the row's own code in column 0 says which category the ID
        ' belongs to.
        If cat = "" Then
            mat.cat = grdMat.Rows(e.RowIndex).Cells(0).Value.ToString
        Else
            mat.cat = cat
        End If


        mat = apriMateriale(mat.cat, IDmat, connUte, 0)(0)
        With mat
            txtDescr.Text = .descr
            txtSpess.Text = .spess.ToString("0.000")
            txtMassaSup.Text = .massaSup.ToString("0.0")
            txtRho.Text = .rho.ToString("0.0")
            txtR.Text = .Res.ToString("0.00")
            txtLambda.Text = .lambda.ToString("0.000")
            txtMu.Text = .mu.ToString("0.0")
            ' txtC shows mat.C divided by calToJ and txtCJ shows it undivided, so the two boxes
            ' always describe the same stored value.
            txtC.Text = (.C / calToJ).ToString("0.000")
            txtCJ.Text = .C.ToString("0")
        End With
        btnElim.Enabled = True

    End Sub


    Private Sub txtDescr_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDescr.TextChanged
        mat.descr = Trim(txtDescr.Text)

    End Sub

    Private Sub txtSpess_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpess.KeyPress
        ' Each typed character is replaced by what Reali returns for it, so the box receives that
        ' character instead; every numeric box here does the same.
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtSpess_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSpess.KeyUp
        With mat
            ' Val reads only a leading number with a point as decimal separator and gives 0 for
            ' empty or unreadable text. massaSup and Res are then read back from mat, so the boxes
            ' show what mat reports for the new spess.
            .spess = Val(VirgPunto(txtSpess.Text))
            txtMassaSup.Text = .massaSup.ToString("0.0")
            txtR.Text = .Res.ToString("0.00")
        End With

    End Sub

    Private Sub txtSpess_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSpess.TextChanged

    End Sub

    Private Sub txtMassaSup_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMassaSup.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtMassaSup_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMassaSup.KeyUp
        With mat
            ' The typed value is stored as rho by dividing by spess; the guard avoids division by
            ' zero. Example: 540 typed with spess 0.3 stores rho 1800.
            If .spess > 0 Then
                .rho = Val(VirgPunto(txtMassaSup.Text)) / mat.spess
            End If
        End With
    End Sub

    Private Sub txtRho_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtRho.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtRho_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtRho.KeyUp
        mat.rho = Val(VirgPunto(txtRho.Text))
    End Sub

    Private Sub txtR_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtR.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtR_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtR.KeyUp
        ' The typed value is turned into lambda as spess divided by it, only when it is positive.
        ' Example: spess 0.3 and 0.25 typed give lambda 1.2.
        If Val(VirgPunto(txtR.Text)) > 0 Then
            mat.lambda = mat.spess / Val(VirgPunto(txtR.Text))
        End If
    End Sub

    Private Sub txtLambda_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLambda.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtLambda_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtLambda.KeyUp
        mat.lambda = Val(VirgPunto(txtLambda.Text))
    End Sub

    Private Sub txtMu_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMu.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtMu_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtMu.KeyUp
        mat.mu = Val(VirgPunto(txtMu.Text))
    End Sub

    Private Sub txtC_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtC.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtC_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtC.KeyUp
        ' An emptied box falls back to the value in txtCJ. Writing txtCJ.Text from code fires no
        ' KeyUp, so the two handlers never feed each other.
        If txtC.Text = "" Then
            mat.C = Val(VirgPunto(txtCJ.Text))
        Else
            ' Example: with 2 typed, mat.C becomes 2 * calToJ and txtCJ shows it rounded to a
            ' whole number.
            mat.C = Val(VirgPunto(txtC.Text)) * calToJ
            txtCJ.Text = mat.C.ToString("0")
        End If

    End Sub

    Private Sub txtCJ_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCJ.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtCJ_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCJ.KeyUp
        ' Mirror of txtC_KeyUp: an empty box falls back to txtC, otherwise txtC is rewritten from
        ' the new value.
        If txtCJ.Text = "" Then
            mat.C = Val(VirgPunto(txtC.Text)) * calToJ
        Else
            mat.C = Val(VirgPunto(txtCJ.Text))
            txtC.Text = (mat.C / calToJ).ToString("0.000")
        End If

    End Sub

    Private Sub btnSalva_Click(sender As System.Object, e As System.EventArgs) Handles btnSalva.Click

        Dim cm As New OleDbCommand


        ' Checks run in order and stop at the first failure, focusing the box to fill. A zero in
        ' any required value counts as missing.
        If mat.cat = "" Then
            MsgBox("Selezionare il tipo di materiale")
            cboCat.Focus()
            Return
        End If

        If mat.descr = "" Then
            MsgBox("Inserire la descrizione del materiale")
            txtDescr.Focus()
            Return
        End If


        ' MUR and SOL need massaSup, Res and spess; every other category needs rho and lambda
        ' instead, matching the panels cboCat shows.
        If mat.cat = "MUR" Or mat.cat = "SOL" Then
            If mat.massaSup = 0 Then
                MsgBox("Inserire la massa superficiale del materiale")
                txtMassaSup.Focus()
                Return

            End If
            If mat.Res = 0 Then
                MsgBox("Inserire la resistenza del materiale")
                txtR.Focus()
                Return

            End If
            If mat.spess = 0 Then
                MsgBox("Inserire lo spessore del materiale")
                txtSpess.Focus()
                Return

            End If
        Else
            If mat.rho = 0 Then
                MsgBox("Inserire la densità del materiale")
                txtRho.Focus()
                Return

            End If
            If mat.lambda = 0 Then
                MsgBox("Inserire la conduttività del materiale")
                txtLambda.Focus()
                Return

            End If
        End If

        ' A mu of -1 is handled apart from zero: it passes only when mat.ur is set.
        If mat.mu = -1 Then
            If mat.ur Is Nothing Then
                MsgBox("Inserire lo spessore equivalente d'aria in funzione dell'umidità relativa")
                btnMuVar_Click(Nothing, Nothing)
                Return
            End If
        ElseIf mat.mu = 0 Then
            MsgBox("Inserire il fattore di resistenza al vapore del materiale")
            txtMu.Focus()
            Return

        End If

        If mat.C = 0 Then
            If mat.cat = "PCM" Then
                MsgBox("Inserire il calore specifico medio del materiale")
            Else
                MsgBox("Inserire il calore specifico del materiale")
            End If

            txtC.Focus()
            Return

        End If


        cm.Connection = connUte

        ' The duplicate test is on category plus description, not on IDmat.
        cm.CommandText = "SELECT * FROM materiali WHERE cat=? AND descr = ?"
        cm.Parameters.AddWithValue("@cat", mat.cat)
        cm.Parameters.AddWithValue("@descr", mat.descr)
        Dim rs As OleDbDataReader
        Try
            rs = cm.ExecuteReader
        Catch ex As Exception
            cm.Parameters.Clear()
            Try
                cm.CommandText = "ALTER TABLE materiali ADD descr VARCHAR(255)"
                cm.ExecuteNonQuery()
                cm.CommandText = "UPDATE materiali SET descr=nome"
                cm.ExecuteNonQuery()
            Catch
            End Try
            Try
                cm.CommandText = "ALTER TABLE materiali ADD spess DOUBLE DEFAULT 0"
                cm.ExecuteNonQuery()
                cm.CommandText = "UPDATE materiali SET spess=spessore"
                cm.ExecuteNonQuery()
            Catch
            End Try

            cm.CommandText = "SELECT * FROM materiali WHERE cat=? AND descr = ?"
            cm.Parameters.AddWithValue("@cat", mat.cat)
            cm.Parameters.AddWithValue("@descr", mat.descr)
            rs = cm.ExecuteReader

        End Try

        ' Overwriting deletes the existing row and reuses its ID, so the record keeps its number
        ' in the category.
        If rs.HasRows Then
            If MsgBox("Materiale presente in archivio. Sovrascrivere?", vbYesNo, "Salva") = vbNo Then
                rs.Close()
                Return
            Else
                rs.Read()
                IDmat = rs("ID")
                rs.Close()
                cm.Parameters.Clear()
                cm.CommandText = "DELETE FROM materiali WHERE cat=? AND ID = ?"
                cm.Parameters.AddWithValue("@cat", mat.cat)
                cm.Parameters.AddWithValue("@ID", IDmat)
                cm.ExecuteNonQuery()
            End If
        Else
            rs.Close()
            cm.Parameters.Clear()
            ' A new record takes the highest ID in its category plus 1, for example 8 after 1 to
            ' 7. With no rows, MAX returns DBNull, the addition throws and the catch gives 1.
            cm.CommandText = "SELECT MAX(ID) FROM materiali WHERE cat=?"
            cm.Parameters.AddWithValue("@cat", mat.cat)
            Try
                IDmat = cm.ExecuteScalar + 1
            Catch ex As Exception
                IDmat = 1
            End Try

        End If

        salvaMateriale(connUte, mat, IDmat)

        caricaMat()
        ' After a PCM save the boxes keep their values; other categories are cleared.
        If mat.cat <> "PCM" Then pulisciCampi()


    End Sub

    Private Sub btnElim_Click(sender As System.Object, e As System.EventArgs) Handles btnElim.Click
        Dim id As Integer
        Dim catRiga As String

        Dim cm As OleDbCommand = New OleDbCommand("", connUte)
        Dim s = MsgBox("Eliminare gli elementi selezionati?", vbYesNo, "Elimina")
        If s = vbNo Then Return

        catRiga = ""

        For Each riga As DataGridViewRow In grdMat.Rows
            ' Column 9 holds the per-row tick; only ticked rows are deleted.
            If CBool(riga.Cells(9).Value) Then
                ' Each delete needs its category because IDs repeat across categories.
                If cat = "" Then
                    catRiga = riga.Cells(0).Value.ToString
                Else
                    catRiga = cat
                End If
                id = riga.HeaderCell.Value
                cm.Parameters.Clear()
                cm.CommandText = "DELETE FROM materiali WHERE cat=? AND ID = ?"
                cm.Parameters.AddWithValue("@cat", catRiga)
                cm.Parameters.AddWithValue("@ID", id)
                cm.ExecuteNonQuery()
            End If
        Next

        caricaMat()

    End Sub

    Private Sub cboCat_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCat.SelectedIndexChanged
        If cboCat.SelectedIndex < 0 Then Return


        ' IDmat is reset so an ID from the previous category is not carried over.
        IDmat = 0
        If cboCat.SelectedIndex = 0 Then
            cat = ""
        Else
            ' The code is the first three characters of the entry text, for example "MUR" from an
            ' entry starting with it.
            cat = cboCat.Text.Substring(0, 3)
        End If
        mat.cat = cat
        ' MUR and SOL show the R panel in place of the lambda panel, matching the checks in
        ' btnSalva.
        If cat = "MUR" Or cat = "SOL" Then
            pnlLambda.Visible = False
            pnlR.Visible = True

        Else
            pnlLambda.Visible = True
            pnlR.Visible = False
        End If
        caricaMat()

    End Sub


    ''' <summary>
    ''' OleDb parameters bind by position, so cat is added before azienda to follow the order of the
    ''' ? marks in caricaMat's queries.
    ''' </summary>
    Private Sub impostaParametri(ByVal cm As OleDbCommand)
        cm.Parameters.Clear()
        If cat <> "" Then cm.Parameters.AddWithValue("@cat", cat)
        If azienda <> "" Then cm.Parameters.AddWithValue("@azienda", azienda)
    End Sub

    Private Sub caricaMat()
        Dim s As String
        Dim cm As OleDbCommand
        Dim rs As OleDbDataReader
        With grdMat
            ' The category column is only needed when several categories are listed together.
            If cat = "" Then
                .Columns("colCat").Visible = True
            Else
                .Columns("colCat").Visible = False
            End If
            If cat = "MUR" Or cat = "SOL" Then
                .Columns("colLambda").Visible = False
                .Columns("colRho").Visible = False
                .Columns("colMassa").Visible = True
                .Columns("colR").Visible = True

            Else
                .Columns("colLambda").Visible = True
                .Columns("colRho").Visible = True
                .Columns("colMassa").Visible = False
                .Columns("colR").Visible = False
            End If
        End With

        If cat = "" Then
            If azienda = "" Then
                s = "SELECT * FROM materiali ORDER BY cat,ID"
            Else
                s = "SELECT * FROM materiali WHERE azienda=? ORDER BY cat,ID"
            End If


        Else
            If azienda = "" Then
                s = "SELECT * FROM materiali WHERE cat = ? ORDER BY ID"
            Else
                s = "SELECT * FROM materiali WHERE cat = ? AND azienda=? ORDER BY ID"
            End If

        End If

        cm = New OleDbCommand
        cm.CommandText = s
        cm.Connection = connUte
        impostaParametri(cm)
        Try
            rs = cm.ExecuteReader
        Catch ex As Exception
            ' Recovery is chosen by the text of the provider's error message: a missing table
            ' calls creaTabMateriali, a message naming azienda adds that column. If the retry also
            ' fails, an ID column is added and filled from ind before the last attempt.
            If ex.Message Like "*non è in grado di trovare la tabella*" Then creaTabMateriali(cm.Connection)
            If ex.Message Like "*azienda*" Then
                cm.Parameters.Clear()
                cm.CommandText = "ALTER TABLE materiali ADD azienda VARCHAR(255)"
                cm.ExecuteNonQuery()
            End If
            Try
                cm.CommandText = s
                impostaParametri(cm)
                rs = cm.ExecuteReader
            Catch ex2 As Exception
                cm.Parameters.Clear()
                cm.CommandText = "ALTER TABLE materiali ADD ID INTEGER DEFAULT 0"
                cm.ExecuteNonQuery()
                cm.CommandText = "UPDATE materiali SET ID=ind"
                cm.ExecuteNonQuery()
                cm.CommandText = s
                impostaParametri(cm)
                rs = cm.ExecuteReader
            End Try
        End Try
        Dim k As Integer


        ' Nothing is filled if the reader is already closed; the grid keeps its rows.
        If rs.IsClosed Then Return
        With grdMat
            ' Columns: 0 cat, 1 descr, 2 spess, 3 rho, 4 lambda, 5 and 6 derived, 7 c, 8 mu. The
            ' ID goes in the row header, where grdMat_CellClick and btnElim_Click read it.
            .Rows.Clear()
            k = 0

            While rs.Read
                .Rows.Add()
                .Rows(k).HeaderCell.Value = rs("ID").ToString
                .Rows(k).Cells(0).Value = rs("cat")
                ' Rows without descr or spess fall back to the nome and spessore columns.
                Try
                    .Rows(k).Cells(1).Value = rs("descr")
                Catch ex As Exception
                    .Rows(k).Cells(1).Value = rs("nome")
                End Try

                Try
                    .Rows(k).Cells(2).Value = CDbl(rs("spess")).ToString("0.000")
                Catch ex As Exception
                    .Rows(k).Cells(2).Value = CDbl(rs("spessore")).ToString("0.000")
                End Try
                .Rows(k).Cells(3).Value = CDbl(rs("rho")).ToString("0.0")
                .Rows(k).Cells(4).Value = CDbl(rs("lambda")).ToString("0.000")

                ' Column 5 is spess times rho and column 6 spess divided by lambda, for example
                ' 0.3 and 1800 give 540.0 and 0.3 over 0.9 gives 0.33. A failed conversion leaves
                ' both cells empty and the row continues.
                Try
                    .Rows(k).Cells(5).Value = (CDbl(rs("spess")) * CDbl(rs("rho"))).ToString("0.0")
                    .Rows(k).Cells(6).Value = (CDbl(rs("spess")) / CDbl(rs("lambda"))).ToString("0.00")
                Catch ex As Exception

                End Try

                .Rows(k).Cells(7).Value = CDbl(rs("c")).ToString("0.00")
                .Rows(k).Cells(8).Value = rs("mu")
                k += 1
            End While
        End With

        rs.Close()

    End Sub

    Private Sub grdMat_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMat.CellContentClick

    End Sub

    Private Sub frmArchMat_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmArchMat_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    Sub New()

        ' Chiamata richesta da Progettazione Windows Form.
        InitializeComponent()

        ' Impostare modalità dei colori form
        colForm(Me)

    End Sub

    Private Sub btnImp_Click(sender As System.Object, e As System.EventArgs) Handles btnImpAz.Click, btnImp.Click

    End Sub

    Private Sub btnLambda_Click(sender As System.Object, e As System.EventArgs) Handles btnLambda.Click
        ' The dialog works on a clone, so mat's object is untouched unless the result is accepted.
        frmConvLambda.convLambda = mat.convLambda.clone()
        frmConvLambda.ShowDialog()
        ' The result is applied only when lambdaD is positive. lambdaP goes to both txtLambda and
        ' mat.lambda, since setting the text from code fires no KeyUp.
        If frmConvLambda.convLambda.lambdaD > 0 Then
            mat.convLambda = frmConvLambda.convLambda.clone
            txtLambda.Text = mat.convLambda.lambdaP.ToString("0.0000")
            mat.lambda = mat.convLambda.lambdaP
        End If

    End Sub

    Private Sub cboAziende_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtCJ_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCJ.TextChanged

    End Sub

    Private Sub txtMu_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMu.TextChanged

    End Sub

    Private Sub btnMuVar_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtRigDin_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub rbtTipoIso_CheckedChanged(sender As Object, e As System.EventArgs)
        Dim r = DirectCast(sender, RadioButton)
        ' Only the button that becomes checked writes; the unchecked event of the previous one is
        ' ignored. The Tag is converted with CByte.
        If r.Checked Then
            mat.tipoIso = CByte(r.Tag)
        End If
    End Sub
End Class
