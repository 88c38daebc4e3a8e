' Lists stored records from one of two sources and lets the user filter, page through, inspect,
' open or delete one. bDB picks the source: 1 reads table pareti11552 through SQLite on
' anitIO.conn, and any other value reads table pareti through OLE DB on connUte. Every control
' that changes the filter, the source or the page updates sFiltro, bDB or iIni and then calls
' aggiornaPar. aggiornaPar rebuilds grdPar and turns off btnApri and btnElim. Clicking a row
' stores IDpar, fills grdMat with its layers and turns those buttons back on. btnApri fills parete
' and ends the dialog with OK so the caller can read it.
Imports it.anit.base
Imports it.anit.base.vars
Imports System.Data.OleDb
Imports System.Data.SQLite
Public Class frmApriPar

    '''<summary>
    ''' Flag dell'elemento da visualizzare
    ''' </summary>
    ''' <remarks>
    '''Il meccanismo di selezione del elemetno da caricare è basato sul flag IDpar che ad ogni elemento del DB è assegnato
    ''' </remarks>
    Private IDpar As Integer
    ''' <summary>
    ''' Text matched anywhere inside descr. An empty string means no description filter.
    ''' </summary>
    Private sFiltro As String = ""
    ''' <summary>
    ''' Holds the Tag value of the checked source radio button. Only the value 1 selects SQLite.
    ''' </summary>
    Private bDB As Byte
    ''' <summary>
    ''' Zero-based index of the first record shown. It stays a multiple of nRec because the paging
    ''' buttons move it by nRec and every other change resets it to 0.
    ''' </summary>
    Private iIni As Integer
    ''' <summary>
    ''' Page size used by aggiornaPar and by both paging buttons.
    ''' </summary>
    Private nRec As Integer = 50

    '''<summary>
    ''' Oggetto che contiene le caratteristiche della parete da inserire 
    ''' </summary>
    Public parete As clsParete

    Private Sub frmApriPar_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

    End Sub

    '''<summary>
    '''Aggiorna l'elenco degli elementi a seconda del filtro attivo
    ''' </summary>
    Private Sub aggiornaPar()
        Dim nRig As Integer
        Dim sql As String

        'imposta il query a seconda del DB selezionato
        If bDB = 1 Then
            sql = "SELECT * FROM pareti11552 "
        Else
            sql = "SELECT * FROM pareti "
        End If

        'imposta la query a seconda della opzione selezionata dall'utente
        Select Case cboOrient.SelectedIndex
            Case 0
                sql = sql & "WHERE orient = 0"
            Case 1
                'il campo orientameno assume un valore positivo se la struttura è esposta a vento
                sql = sql & "WHERE orient > 0"
            Case 2
                'il campo orientameno assume il valore -1 se si tratta di un pavimento
                sql = sql & "WHERE orient = -1"
        End Select

        ' " AND" is added only when an orientation clause exists and a filter is set. For example,
        ' index 1 with filter "mur" gives "SELECT * FROM pareti WHERE orient > 0 AND descr LIKE
        ' @filtro ORDER BY IDpar".
        If cboOrient.SelectedIndex = -1 Or cboOrient.SelectedIndex > 2 Or sFiltro = "" Then
        Else
            sql = sql & " AND"
        End If

        'filtra per parole comprese nella descrizione
        If sFiltro <> "" Then
            ' When there is no orientation clause, the description test has to open the WHERE
            ' itself.
            If cboOrient.SelectedIndex = -1 Or cboOrient.SelectedIndex = 3 Then
                sql = sql & " WHERE"
            End If
            sql = sql & " descr LIKE @filtro"
        End If

        sql = sql & " ORDER BY IDpar"

        'carica l'elenco degli elementi rispettando tutte le impostazioni
        If bDB = 1 Then
            Dim Cmd = New SQLite.SQLiteCommand(sql, anitIO.conn)
            Cmd.CommandText = sql
            ' The % on both sides makes LIKE match the text anywhere in descr. The text is passed
            ' as a parameter, not pasted into the SQL.
            If sFiltro <> "" Then Cmd.Parameters.AddWithValue("@filtro", "%" & sFiltro & "%")

            Dim rst As SQLiteDataReader
            ' If the query fails, the method returns before clearing the grid, so the old rows,
            ' the count label and the buttons stay as they were.
            Try
                rst = Cmd.ExecuteReader
            Catch ex As Exception
                Exit Sub
            End Try

            ' nRig counts every row read, including those skipped before iIni. The count label and
            ' btnSucc both depend on this.
            nRig = 0

            With Me.grdPar
                Me.grdPar.Rows.Clear()
                While rst.Read
                    ' Rows before iIni are read and discarded. Example: iIni = 50, nRec = 50 shows
                    ' rows 50 to 99. Reaching row 100 proves another page exists, enables btnSucc
                    ' and stops reading before it is added.
                    If nRig >= iIni Then
                        If nRig >= (iIni + nRec) Then
                            btnSucc.Enabled = True
                            Exit While
                        End If
                        .Rows.Add()

                        ' The header cell holds IDpar, and grdPar_CellClick reads it back to find
                        ' the selected record.
                        .Rows(.RowCount - 1).HeaderCell.Value = rst.Item("IDpar").ToString
                        .Rows(.RowCount - 1).Cells(0).Value = rst.Item("descr")
                        .Rows(.RowCount - 1).Cells(1).Value = rst.Item("spess")
                        ' CDbl formats surface mass with one decimal and U with two.
                        .Rows(.RowCount - 1).Cells(2).Value = CDbl(rst.Item("massaSup")).ToString("0.0")
                        .Rows(.RowCount - 1).Cells(3).Value = CDbl(rst.Item("U")).ToString("0.00")
                    End If
                    nRig += 1
                End While
            End With
            rst.Close()
        Else
            Dim cmd As New OleDbCommand(sql, connUte)
            cmd.CommandText = sql
            If sFiltro <> "" Then cmd.Parameters.AddWithValue("@filtro", "%" & sFiltro & "%")
            Dim rst As OleDbDataReader
            Try
                rst = cmd.ExecuteReader
            Catch ex As Exception
                ' When the error text says the table is missing, the table is created on connUte
                ' and the query runs once more. A second failure is not caught here.
                If ex.Message Like "*non è in grado di trovare la tabella*" Then
                    creaTabPareti(connUte)
                    rst = cmd.ExecuteReader
                Else
                    Exit Sub
                End If
            End Try


            nRig = 0
            With Me.grdPar
                Me.grdPar.Rows.Clear()

                While rst.Read
                    If nRig >= iIni Then
                        If nRig >= (iIni + nRec) Then
                            btnSucc.Enabled = True
                            Exit While
                        End If
                        .Rows.Add()

                        .Rows(.RowCount - 1).HeaderCell.Value = rst.Item("IDpar").ToString
                        .Rows(.RowCount - 1).Cells(0).Value = rst.Item("descr")
                        .Rows(.RowCount - 1).Cells(1).Value = rst.Item("spess")
                        .Rows(.RowCount - 1).Cells(2).Value = CDbl(rst.Item("massaSup")).ToString("0.0")
                        .Rows(.RowCount - 1).Cells(3).Value = CDbl(rst.Item("U")).ToString("0.00")
                    End If
                    nRig += 1
                End While
            End With
            rst.Close()
        End If
        ' The count shown is nRig - iIni. With iIni = 50 and 120 matching rows, reading stops at
        ' 100, so the label says 50. With 70 matching rows, reading ends at 70, so it says 20.
        lblNrElem.Text = (nRig - iIni) & " elementi caricati"

        ' An early stop leaves nRig exactly at iIni + nRec, which keeps btnSucc on. Running out of
        ' rows turns it off.
        If nRig < (iIni + nRec) Then btnSucc.Enabled = False
        ' The grid was rebuilt, so there is no selection left. The open and delete buttons stay
        ' off and the layer grid is emptied until a row is clicked again.
        Me.btnApri.Enabled = False
        Me.btnElim.Enabled = False
        Me.grdMat.Rows.Clear()
    End Sub

    '''<summary>
    ''' Filtra la lista a seconda del tipo di chiusura
    ''' </summary>
    Private Sub cboOrient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cboOrient.SelectedIndexChanged

        ' A cleared selection raises this event with -1 and is ignored. Any real choice goes back
        ' to the first page.
        If cboOrient.SelectedIndex = -1 Then Exit Sub
        iIni = 0
        btnPrec.Enabled = False
        aggiornaPar()
    End Sub

    Private Sub grdPar_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles grdPar.CellClick
        If e.RowIndex < 0 Then Exit Sub

        ' The header text is converted to Integer implicitly.
        IDpar = grdPar.Rows(e.RowIndex).HeaderCell.Value


        'aggiorna la tabella che mostra la stratigrafia selezionata
        Dim sql = "SELECT * FROM paretiMat WHERE IDpar = " & IDpar & " ORDER BY nr"
        If bDB = 1 Then
            Dim cmd = New SQLiteCommand(sql, anitIO.conn)
            Dim rst As SQLiteDataReader = cmd.ExecuteReader
            With grdMat
                .Rows.Clear()
                Dim nrRec = 0

                While rst.Read
                    .Rows.Add()
                    ' nrRec follows the row just added, because the grid was cleared first.
                    .Rows(nrRec).HeaderCell.Value = rst.Item("nr").ToString
                    .Rows(nrRec).Cells(0).Value = rst.Item("cat")
                    .Rows(nrRec).Cells(1).Value = rst.Item("descr")
                    .Rows(nrRec).Cells(2).Value = rst.Item("spess")
                    ' Column 3 is rho times thickness and column 4 is thickness over lambda. For
                    ' example, rho 1800 and spess 0.25 give 450.0, and spess 0.25 over lambda 0.5
                    ' gives 0.50. A zero lambda gives an infinite Double rather than an exception.
                    .Rows(nrRec).Cells(3).Value = (CDbl(rst.Item("rho")) * CDbl(rst.Item("spess"))).ToString("0.0")
                    .Rows(nrRec).Cells(4).Value = (CDbl(rst.Item("spess")) / CDbl(rst.Item("lambda"))).ToString("0.00")
                    nrRec += 1
                End While
            End With
            rst.Close()
        Else
            Dim cmd As New OleDbCommand(sql, connUte)
            cmd.Connection = connUte
            cmd.CommandText = "SELECT * FROM paretiMat WHERE IDpar = " & IDpar & " ORDER BY nr"
            Dim rst As OleDbDataReader = cmd.ExecuteReader

            With grdMat
                .Rows.Clear()

                Dim nrRec = 0

                While rst.Read
                    .Rows.Add()
                    .Rows(nrRec).HeaderCell.Value = rst.Item("nr").ToString
                    .Rows(nrRec).Cells(0).Value = rst.Item("cat")
                    .Rows(nrRec).Cells(1).Value = rst.Item("descr")
                    .Rows(nrRec).Cells(2).Value = rst.Item("spess")
                    .Rows(nrRec).Cells(3).Value = (CDbl(rst.Item("rho")) * CDbl(rst.Item("spess"))).ToString("0.0")
                    .Rows(nrRec).Cells(4).Value = (CDbl(rst.Item("spess")) / CDbl(rst.Item("lambda"))).ToString("0.00")
                    nrRec += 1
                End While
            End With
            rst.Close()
        End If

        btnApri.Enabled = True
        ' Deletion is offered only for the OLE DB source.
        btnElim.Enabled = (bDB <> 1)
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Ending ShowDialog keeps the instance and its state, so the caller can read parete after
        ' the form closes.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElim.Click

        Dim cmd As New OleDbCommand

        ' IDpar starts at 0, so 0 means no row has been clicked yet.
        If IDpar = 0 Then
            MsgBox("Selezionare l'elemento da eliminare")
            Exit Sub
        End If

        cmd.Connection = connUte
        ' Always reads the OLE DB pareti table. This matches btnElim being enabled only when bDB
        ' <> 1.
        cmd.CommandText = "SELECT * FROM pareti WHERE IDpar = " & IDpar

        Dim rst As OleDbDataReader = cmd.ExecuteReader

        ' The record may already be gone, so nothing is deleted.
        If Not rst.HasRows Then
            rst.Close()
            MsgBox("Selezionare l'elemento da eliminare")
            Exit Sub
        End If

        rst.Read()

        Dim ris As MsgBoxResult = MsgBox("Eliminare la struttura " & rst.Item("descr").ToString & " ?", MsgBoxStyle.YesNo, "Elimina")
        ' The reader is closed before cmd runs the DELETE statements, because an open reader
        ' blocks further commands on the connection.
        rst.Close()
        If ris = MsgBoxResult.No Then Exit Sub

        ' Removes the header row first and then its layers, then refreshes the same page.
        cmd.CommandText = "DELETE FROM pareti WHERE IDpar = " & IDpar
        cmd.ExecuteNonQuery()
        cmd.CommandText = "DELETE FROM paretiMat WHERE IDpar = " & IDpar
        cmd.ExecuteNonQuery()
        aggiornaPar()

    End Sub

    Private Sub btnApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApri.Click

        ' A new object is built from prog.clima on every open, so a previous result is replaced.
        ' For SQLite, the table name pareti11552 is passed explicitly.
        parete = New clsParete(prog.clima)

        If bDB = 1 Then
            anitIO.apriParete(parete, IDpar, anitIO.conn, "", "pareti11552", Nothing)

        Else
            apriParete(parete, IDpar, connUte)

        End If
        Me.DialogResult = DialogResult.OK

    End Sub

    Public Sub New()

        InitializeComponent()
        colForm(Me)
    End Sub

    Private Sub btnImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub grdPar_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPar.CellContentClick

    End Sub

    Private Sub txtFiltro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiltro.TextChanged
        ' Every keystroke runs the query again from the first page.
        sFiltro = txtFiltro.Text
        iIni = 0
        btnPrec.Enabled = False
        aggiornaPar()
    End Sub

    Private Sub frmApriPar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler. The button being unchecked is skipped, so each switch
    ''' runs the query only once.
    ''' </summary>
    Private Sub rbtDBute_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtDBute.CheckedChanged, rbtDBtr.CheckedChanged
        Dim rbt As RadioButton = CType(sender, RadioButton)

        If rbt.Checked Then
            bDB = CByte(rbt.Tag)
            iIni = 0
            btnPrec.Enabled = False
            aggiornaPar()
        End If

    End Sub

    Private Sub btnPrec_Click(sender As System.Object, e As System.EventArgs) Handles btnPrec.Click
        ' Moves back one page. For example, going from iIni 50 to 0 reaches the start and turns
        ' btnPrec off.
        iIni -= nRec
        If iIni <= 0 Then
            iIni = 0
            btnPrec.Enabled = False
        End If

        aggiornaPar()
    End Sub

    Private Sub btnSucc_Click(sender As System.Object, e As System.EventArgs) Handles btnSucc.Click
        ' btnSucc is enabled only when aggiornaPar has seen a row beyond the current page. That
        ' makes the next page non-empty, so btnPrec can be turned on afterwards.
        iIni += nRec
        aggiornaPar()
        btnPrec.Enabled = True

    End Sub
End Class
