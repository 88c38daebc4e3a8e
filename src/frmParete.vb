' An MDI child form that edits one wall of the current project. The user picks a material category
' and a data source, browses the matching materials in grdMat, and then adds, replaces, deletes,
' reorders or re-thicknesses the wall's layers. Materials are read from one of three connections:
' connCI for the CI categories, connUte for user materials, and the SQLite anitIO.conn filtered by
' the norma column for the other sources. Every layer edit ends in aggiornaDati, which recomputes
' the wall, redraws every result grid and the small graph, and refreshes the wall's node in the
' main form. The fields cat, provDato and IDmat carry the current choice between the event
' handlers.
Imports it.anit.base

Public Class frmParete
    ''' <summary>
    ''' Three-letter category code cut from the start of the cboCat item text, e.g. "INA", "MUR" or
    ''' "CIV".
    ''' </summary>
    Dim cat As String
    ''' <summary>
    ''' Selected source: "CI", "ute", "azienda", "" when none is chosen, or a radio button Tag that
    ''' the SQLite queries compare with the norma column.
    ''' </summary>
    Dim provDato As String
    Dim bUte As Byte
    ''' <summary>
    ''' ID of the material clicked in grdMat, read back from the row header. A value of 0 means
    ''' nothing is chosen, and btnAgg_Click refuses to add in that case.
    ''' </summary>
    Dim IDmat As Integer
    ''' <summary>
    ''' Index of the grdStrati row last entered. Row 0 is the outer surface row, so for layer rows
    ''' this equals the 1-based layer number.
    ''' </summary>
    Dim IDstrato As Integer
    Dim tipo As String
    ''' <summary>
    ''' Stays True until Load, so txtRs_TextChanged does not write Rsi/Rse back while the form is
    ''' being built.
    ''' </summary>
    Dim bLoading As Boolean = True
    Dim nomeMat As String
    Dim parete As clsParete
    ''' <summary>
    ''' 1-based index into prog.pareti of the wall being edited. The caller sets it before the form
    ''' becomes visible.
    ''' </summary>
    Public IDpar As Integer


    ''' <summary>
    ''' Resets the chosen material and decides which source buttons are usable: only those whose Tag
    ''' matches a norma stored for this category, plus the user button.
    ''' </summary>
    Private Sub cboCat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCat.SelectedIndexChanged


        ' The event also fires when the selection is cleared; there is no category then.
        If cboCat.SelectedIndex < 0 Then Exit Sub

        IDmat = 0
        pnlSpess.Visible = True
        grpDati.Visible = True

        ' Every source control is disabled first, so only the ones the query below re-enables are
        ' usable for this category.
        For Each ctl As Control In grpDati.Controls
            ctl.Enabled = False
        Next

        cat = cboCat.SelectedItem.ToString.Substring(0, 3)

        ' CIV and CIS materials come from connCI, so the source group is hidden and the source is
        ' fixed to "CI".
        If cat = "CIV" Or cat = "CIS" Then
            provDato = "CI"
            grpDati.Visible = False
        Else
            grpDati.Visible = True
            ' Each distinct norma stored for the category enables the grpDati control whose Tag
            ' equals it. Every control in the group is read by Tag here, so each one needs a Tag.
            Dim cmdTemp As New SQLite.SQLiteCommand("SELECT DISTINCT norma FROM materiali WHERE cat=@cat", anitIO.conn)
            cmdTemp.Parameters.AddWithValue("@cat", cat)
            Dim rs As SQLite.SQLiteDataReader = cmdTemp.ExecuteReader
            Do While rs.Read
                For Each ctl As Control In grpDati.Controls
                    If ctl.Tag.ToString = rs("norma").ToString Then
                        ctl.Enabled = True
                    End If
                Next
            Loop
            rs.Close()
            ' User materials can be chosen for every non-CI category, whatever the query returned.
            rbtDatoUte.Enabled = True

            ' Checking this button raises rbtDato_CheckedChanged, which sets provDato and loads
            ' the list. If the button stayed disabled, the loop below unchecks it again.
            If cat = "INA" Then rbtDato6946.Checked = True

            ' A checked button that is now disabled would leave a source the category does not
            ' have. It is unchecked and provDato is cleared, so caricaMat empties the grid.
            For Each ctl As Control In grpDati.Controls
                If Not ctl.Enabled Then
                    If ctl.GetType.Name = "RadioButton" Then
                        Dim rbtT As RadioButton = ctl
                        If rbtT.Checked Then
                            rbtT.Checked = False
                            provDato = ""
                        End If
                    End If
                End If
            Next
        End If
        ' Reloads the list for the new category. When provDato is "" this only clears grdMat.
        caricaMat()

        ' Emissivity inputs apply only to INA layers. The vent-area panel stays hidden until
        ' material 2 is clicked in grdMat.
        If cat = "INA" Then
            grpEps.Visible = True
            pnlAreaVent.Visible = False
        Else
            grpEps.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Fills grdMat with the materials of cat from the source in provDato. Row headers hold the
    ''' material ID, which grdMat_CellClick reads back.
    ''' </summary>
    Private Sub caricaMat(Optional ByVal azienda As String = "")
        If cat = "" Then Exit Sub
        ' Without a source nothing is listed. The "azienda" source also needs a non-empty azienda
        ' argument, otherwise the grid is cleared.
        If provDato = "" Or (provDato = "azienda" And azienda = "") Then
            grdMat.Rows.Clear()
            Exit Sub
        End If
        ' MUR and SOL rows show the derived mass per area and resistance (columns 3–4) in place of
        ' density and conductivity (columns 1–2).
        If cat = "MUR" Or cat = "SOL" Then
            grdMat.Columns(1).Visible = False
            grdMat.Columns(2).Visible = False
            grdMat.Columns(3).Visible = True
            grdMat.Columns(4).Visible = True
        Else
            grdMat.Columns(1).Visible = True
            grdMat.Columns(2).Visible = True
            grdMat.Columns(3).Visible = False
            grdMat.Columns(4).Visible = False
        End If

        ' The CI and user sources are read through OleDb with positional "?" markers. The
        ' parameter names are ignored, so the order in which parameters are added is what binds
        ' them.
        If provDato = "ute" Or provDato = "CI" Then
            Dim cmd As New OleDb.OleDbCommand
            Dim SQL As String
            Dim rs As OleDb.OleDbDataReader
            If provDato = "CI" Then
                SQL = "SELECT * FROM materiali WHERE cat = ? ORDER BY ID"
                cmd.Connection = connCI
            Else
                ' User rows are those marked 'UTE' or with no azienda value at all.
                SQL = "SELECT * FROM materiali WHERE cat = ? AND (azienda = 'UTE' OR azienda is null) ORDER BY ID"
                cmd.Connection = connUte
            End If
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@cat", cat)
            Try
                rs = cmd.ExecuteReader
            Catch ex As Exception
                ' An error text saying the table cannot be found makes the code create the
                ' materiali table on that connection, then run the query again.
                If ex.Message Like "*non è in grado di trovare la tabella*" Then
                    creaTabMateriali(cmd.Connection)
                End If
                ' An error naming the azienda column adds the column and marks every existing row
                ' as 'UTE'. Parameters are cleared for those statements and @cat is added back
                ' before the retry.
                If ex.Message Like "*azienda*" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "ALTER TABLE materiali ADD azienda VARCHAR(255)"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE materiali SET azienda ='UTE'"
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.AddWithValue("@cat", cat)
                End If
                cmd.CommandText = SQL
                ' If the second attempt fails, the method returns and grdMat keeps its previous
                ' rows.
                Try
                    rs = cmd.ExecuteReader
                Catch
                    Exit Sub
                End Try
            End Try
            If Not rs.IsClosed Then
                With grdMat
                    .Rows.Clear()

                    Dim i As Integer = 0
                    Do While rs.Read
                        .Rows.Add()
                        .Rows(i).HeaderCell.Value = rs("ID").ToString
                        .Rows(i).Cells(0).Value = rs("descr")
                        ' Worked example for the derived columns: spess 0.25 m and rho 1800 give
                        ' 450.0 kg/m² in column 3. With lambda 0.72, column 4 shows 0.25/0.72 =
                        ' 0.347, formatted as "0.35".
                        .Rows(i).Cells(1).Value = CDbl(rs("rho")).ToString("0.00")
                        .Rows(i).Cells(2).Value = CDbl(rs("lambda")).ToString("0.000")
                        .Rows(i).Cells(3).Value = (CDbl(rs("spess")) * CDbl(rs("rho"))).ToString("0.0")
                        .Rows(i).Cells(4).Value = (CDbl(rs("spess")) / CDbl(rs("lambda"))).ToString("0.00")
                        .Rows(i).Cells(5).Value = CDbl(rs("C")).ToString("0.00")
                        .Rows(i).Cells(6).Value = rs("mu")

                        i += 1
                    Loop
                End With
                rs.Close()
            End If

        Else
            ' Standards sources come from SQLite, filtered by both category and norma = provDato.
            Dim SQL As String = "SELECT * FROM materiali WHERE cat = @cat AND norma=@norma ORDER BY ID"
            Dim cmd As New SQLite.SQLiteCommand
            Dim rs As SQLite.SQLiteDataReader
            cmd.Connection = anitIO.conn
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@cat", cat)
            cmd.Parameters.AddWithValue("@norma", provDato)
            Try
                rs = cmd.ExecuteReader
            Catch ex As Exception
                If ex.Message Like "*azienda*" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "ALTER TABLE materiali ADD azienda VARCHAR(255)"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE materiali SET azienda ='UTE'"
                    cmd.ExecuteNonQuery()
                    cmd.Parameters.AddWithValue("@cat", cat)
                    cmd.Parameters.AddWithValue("@norma", provDato)
                End If
                cmd.CommandText = SQL
                ' Unlike the OleDb branch, a failure on this retry is not caught and propagates to
                ' the caller.
                rs = cmd.ExecuteReader
            End Try

            If Not rs.IsClosed Then
                With grdMat
                    .Rows.Clear()
                    Dim i As Integer = 0
                    While rs.Read
                        .Rows.Add()
                        .Rows(i).HeaderCell.Value = rs("ID").ToString
                        .Rows(i).Cells(0).Value = rs("descr")
                        ' User and company rows have their mass per area and resistance computed
                        ' from spess. The other sources use the stored massaSup and res columns as
                        ' they are.
                        If provDato = "ute" Or provDato = "azienda" Then
                            .Rows(i).Cells(1).Value = CDbl(rs("rho")).ToString("0.00")
                            .Rows(i).Cells(2).Value = CDbl(rs("lambda")).ToString("0.000")
                            .Rows(i).Cells(3).Value = (CDbl(rs("spess")) * CDbl(rs("rho"))).ToString("0.0")
                            .Rows(i).Cells(4).Value = (CDbl(rs("spess")) / CDbl(rs("lambda"))).ToString("0.00")
                        Else
                            .Rows(i).Cells(1).Value = rs("rho")
                            .Rows(i).Cells(2).Value = rs("lambda")
                            .Rows(i).Cells(3).Value = rs("massaSup")
                            .Rows(i).Cells(4).Value = CDbl(rs("res")).ToString("0.00")
                        End If
                        .Rows(i).Cells(5).Value = CDbl(rs("C")).ToString("0.00")
                        .Rows(i).Cells(6).Value = rs("mu")
                        i += 1
                    End While
                End With
                rs.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reali filters each typed character before the text box accepts it.
    ''' </summary>
    Private Sub txtEpsEst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEpsEst.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtEpsInt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEpsInt.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtSpess_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpess.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Remembers the clicked material and copies its stored thickness into txtSpess, so
    ''' btnAgg_Click starts from that value.
    ''' </summary>
    Private Sub grdMat_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMat.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' The header holds the ID as a string; assigning it converts it to Integer.
        IDmat = grdMat.Rows(e.RowIndex).HeaderCell.Value

        ' The connection and filter match those used by caricaMat, so the ID is resolved in the
        ' same table the row was listed from.
        If provDato = "CI" Then
            Dim cmd As New OleDb.OleDbCommand("", connCI)
            cmd.CommandText = "SELECT * FROM materiali WHERE cat=? AND ID=?"
            cmd.Parameters.AddWithValue("@cat", cat)
            cmd.Parameters.AddWithValue("@ID", IDmat)
            Dim rs As OleDb.OleDbDataReader = cmd.ExecuteReader
            rs.Read()
            txtSpess.Text = rs("spess").ToString
            nomeMat = rs("descr").ToString
            rs.Close()
        Else
            If provDato = "ute" Then
                Dim cmd As New OleDb.OleDbCommand()
                cmd.CommandText = "SELECT * FROM materiali WHERE cat = ? AND ID = ?"
                cmd.Parameters.AddWithValue("@cat", cat)
                cmd.Parameters.AddWithValue("@ID", IDmat)
                cmd.Connection = connUte
                Dim rs As OleDb.OleDbDataReader = cmd.ExecuteReader
                rs.Read()
                txtSpess.Text = rs("spess").ToString
                nomeMat = rs("descr").ToString
                rs.Close()
            Else
                Dim cmd As New SQLite.SQLiteCommand
                cmd.CommandText = "SELECT * FROM materiali WHERE cat = @cat AND norma=@norma AND ID = @ID"
                cmd.Parameters.AddWithValue("@cat", cat)
                cmd.Parameters.AddWithValue("@norma", provDato)
                cmd.Parameters.AddWithValue("@ID", IDmat)
                cmd.Connection = anitIO.conn
                Dim rs As SQLite.SQLiteDataReader = cmd.ExecuteReader
                rs.Read()
                txtSpess.Text = rs("spess").ToString
                nomeMat = rs("descr").ToString
                rs.Close()
            End If

            ' Material 2 of INA exposes the vent-area input, which btnAgg_Click then validates.
            ' This check runs only for non-CI sources.
            If cat = "INA" And IDmat = 2 Then
                pnlAreaVent.Visible = True
            Else
                pnlAreaVent.Visible = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Validates the inputs, loads the chosen material with the typed thickness, and puts it at
    ''' position updNr. In replace mode (rbtSost) the layer at that position is swapped out;
    ''' otherwise it is inserted there or appended.
    ''' </summary>
    Private Sub btnAgg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgg.Click
        If IDmat = 0 Then
            MsgBox("Selezionare il materiale")
            Exit Sub
        End If

        If cat = "INA" Then
            ' VirgPunto converts the comma to a point before Val. An emissivity is accepted when
            ' it is above 0 and at most 1.
            If Val(VirgPunto(txtEpsEst.Text)) <= 0 Or Val(VirgPunto(txtEpsEst.Text)) > 1 Then
                MsgBox("L'emissività deve essere maggiore di 0 e minore di 1")
                txtEpsEst.Focus()
                Exit Sub
            End If
            If Val(VirgPunto(txtEpsInt.Text)) <= 0 Or Val(VirgPunto(txtEpsInt.Text)) > 1 Then
                MsgBox("L'emissività deve essere maggiore di 0 e minore di 1")
                txtEpsInt.Focus()
                Exit Sub
            End If
            ' For material 2, the vent area is accepted from 500 to 1500 inclusive.
            If IDmat = 2 AndAlso (Val(VirgPunto(txtAreaVent.Text)) < 500 Or _
                Val(VirgPunto(txtAreaVent.Text)) > 1500) Then
                MsgBox("L'area delle aperture deve essere maggiore di 500 e minore di 1500")
                txtAreaVent.Focus()
                Exit Sub
            End If
        End If


        ' Val returns 0 for empty or non-numeric text, so such a thickness is rejected too.
        If Val(VirgPunto(txtSpess.Text)) = 0 Then
            MsgBox("Inserire spessore")
            txtSpess.Focus()
            Exit Sub
        End If

        Dim mat() As clsMateriale
        Dim nr As Integer = updNr.Value
        If nr < 1 Then
            MsgBox("Inserire posizione")
            updNr.Focus()
            Exit Sub
        End If

        If provDato = "ute" Then
            ' bUte = 1 marks a user material, which aggiornaRiga paints blue.
            mat = apriMateriale(cat, IDmat, connUte, 0)
            mat(0).bUte = 1
            mat(0).spess = Val(VirgPunto(txtSpess.Text))
        ElseIf provDato = "CI" Then
            ' For CI the thickness is passed into apriMateriale. The array it returns can hold
            ' more than one element.
            mat = apriMateriale(cat, IDmat, connCI, Val(VirgPunto(txtSpess.Text)))
        Else
            mat = anitIO.apriMateriale(cat, IDmat, anitIO.conn, provDato, "")
            mat(0).spess = Val(VirgPunto(txtSpess.Text))
        End If
        ' In replace mode the old layer at nr is removed first, so the insert below puts the new
        ' one in its place. If nr is past the end, nothing is removed and the material is
        ' appended.
        If rbtSost.Checked And nr <= parete.materiali.Count Then
            parete.materiali.RemoveAt(nr - 1)
        End If
        If mat.Length = 1 Then
            mat(0).spess = Val(VirgPunto(txtSpess.Text))
            If mat(0).cat = "INA" Then
                mat(0).orient = parete.orient

                mat(0).epsEst = Val(VirgPunto(txtEpsEst.Text))
                mat(0).epsInt = Val(VirgPunto(txtEpsInt.Text))
                If mat(0).vent = 1 Then mat(0).areaVent = Val(VirgPunto(txtAreaVent.Text))
            End If

            ' With 3 layers, nr = 4 appends the material, while nr = 2 inserts it at index 1,
            ' making it the second layer.
            If nr > parete.materiali.Count Then
                parete.materiali.Add(mat(0))
            Else
                parete.materiali.Insert(nr - 1, mat(0))
            End If
        Else
            ' For a multi-element result, elements from index 1 onward are inserted one after
            ' another from position nr, and only in insert mode. For example, with nr = 2, element
            ' 1 goes to index 1 and element 2 to index 2.
            For i As Integer = 1 To mat.Length - 1
                If rbtIns.Checked Then
                    If nr + i - 1 > parete.materiali.Count Then
                        parete.materiali.Add(mat(i))
                    Else
                        parete.materiali.Insert(nr - 2 + i, mat(i))
                    End If
                End If
            Next
        End If
        aggiornaDati()

    End Sub

    ''' <summary>
    ''' Copies the wall into the header controls. Setting these SelectedIndex values raises their
    ''' change handlers, which write back to the wall and refresh the grids.
    ''' </summary>
    Public Sub carica()

        txtDescr.Text = parete.descr
        ' Orientation maps to the combo index as 1 − orient, clamped at 0: orient 1 → 0, 0 → 1, −1
        ' → 2, −2 → 3, and 2 → −1, which becomes 0.
        Dim ind As Integer = 1 - parete.orient
        If ind < 0 Then ind = 0
        cboOrient.SelectedIndex = ind

        cboSupI.SelectedIndex = parete.bSupI
        ' cboSupE holds clsCboItem entries whose indice need not equal their position, so the item
        ' is matched by value.
        For Each item In cboSupE.Items
            Dim m As clsCboItem = item
            If m.indice = parete.bSupE Then
                cboSupE.SelectedItem = item
            End If
        Next
        aggiornaDati()
    End Sub

    ''' <summary>
    ''' Index is both the grid row and the 1-based layer number, because row 0 is the outer surface
    ''' row.
    ''' </summary>
    Private Sub aggiornaRiga(ByVal Index As Integer)

        Dim mat As clsMateriale = parete.materiali(Index - 1)

        With grdStrati
            Dim varCol As Color = coloreCI(mat.cat)
            .Rows(Index).HeaderCell.Value = Index.ToString
            .Rows(Index).Cells(0).Style.BackColor = varCol
            .Rows(Index).Cells(0).Value = mat.cat
            If mat.bUte = 1 Then
                .Rows(Index).Cells(1).Style.ForeColor = Color.Blue
            Else
                .Rows(Index).Cells(1).Style.ForeColor = applCol.colTesti
            End If
            .Rows(Index).Cells(1).Value = mat.descr
            .Rows(Index).Cells(2).Value = mat.spess.ToString("0.0000")
            .Rows(Index).Cells(3).Value = mat.rho.ToString("0")
            .Rows(Index).Cells(4).Value = mat.lambda.ToString("0.000")
            .Rows(Index).Cells(5).Value = mat.C.ToString("0")
            ' A mu of −1 is shown as "var".
            If mat.mu = -1 Then
                .Rows(Index).Cells(6).Value = "var"
            Else
                .Rows(Index).Cells(6).Value = mat.mu.ToString("0")
            End If
            .Rows(Index).Cells(7).Value = mat.massaSup.ToString("0.0")

            ' Layers whose row index is below bVent show dashes for resistance and equivalent
            ' thickness. For example, bVent = 3 puts dashes in rows 1 and 2.
            If parete.bVent > Index Then
                .Rows(Index).Cells(8).Value = "-"
                .Rows(Index).Cells(9).Value = "-"
            Else
                ' A ventilated INA layer shows resDebVent in place of its ordinary resistance.
                If mat.cat = "INA" And mat.vent = 1 Then
                    .Rows(Index).Cells(8).Value = mat.resDebVent.ToString("0.000")
                Else
                    .Rows(Index).Cells(8).Value = mat.Res.ToString("0.000")
                End If
                .Rows(Index).Cells(9).Value = mat.spEq.ToString("0.000")
            End If

            ' diff is multiplied by 1,000,000 for display.
            .Rows(Index).Cells(10).Value = (1000000 * mat.diff).ToString("0.000")

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds grdStrati as one outer surface row, then one row per layer, then the inner surface
    ''' row (count + 2 rows in all). It then fills grdRis and grdDin, whose fixed rows were created
    ''' in New.
    ''' </summary>
    Private Sub aggiornaDati()
        ' Totals are recomputed first, so the per-layer derived values shown below are current.
        parete.calcTot()

        Dim o As Integer
        With grdStrati
            ' Any exception while clearing or adding rows is swallowed, and filling continues.
            Try
                .Rows.Clear()
                For o = 1 To parete.materiali.Count + 2
                    .Rows.Add()
                Next
            Catch ex As Exception

            End Try

            o = 1
            For Each mat As clsMateriale In parete.materiali
                aggiornaRiga(o)
                o += 1
            Next

            'Aggiornamento riga ambiente interno
            If parete.bSupE <= 1 Then
                ' A bSupE of 0 or 1 (a heated or unheated neighbour) labels the top row as an
                ' inner surface; other values label it as external.
                .Rows(0).Cells(1).Value = "Superficie interna"
            Else
                .Rows(0).Cells(1).Value = "Superficie esterna"
            End If
            ' When bVent is set, the outer surface resistance is not shown.
            If parete.bVent > 0 Then
                .Rows(0).Cells(8).Value = "-"
            Else
                .Rows(0).Cells(8).Value = parete.Rse.ToString("0.000")
            End If
            .Rows(0).Cells(2).Style.BackColor = Color.White

            .Rows(.Rows.Count - 1).Cells(1).Value = "Superficie interna"
            .Rows(.Rows.Count - 1).Cells(8).Value = parete.Rsi.ToString("0.000")
            .Rows(.Rows.Count - 1).Cells(2).Style.BackColor = Color.White

        End With

        parete.calcTot()
        Dim gr As DataGridView = grdRis

        gr.Rows(0).Cells(0).Value = parete.spess.ToString("0.000")
        gr.Rows(1).Cells(0).Value = parete.massaSup.ToString("0.00")
        gr.Rows(2).Cells(0).Value = parete.massaSupInt.ToString("0.00")
        ' Avoids dividing by zero. For example, U = 0.5 shows a resistance of 2.00.
        If parete.U = 0 Then
            gr.Rows(3).Cells(0).Value = "0.00"
        Else
            gr.Rows(3).Cells(0).Value = (1 / parete.U).ToString("0.00")
        End If
        gr.Rows(4).Cells(0).Value = parete.U.ToString("0.000")


        'piccolo grafico
        graficoCI(picGraf, parete, 10, 20, 10, 20, "", 0, 0, 100)
        scriviGraf(picGraf, parete)
        ' The dynamic quantities read below (f, phi, chi, Y) are filled by calcF, so it has to run
        ' first.
        parete.calcF()
        'aggiorna risultati dinamici
        With grdDin
            .Rows(0).Cells(0).Value = parete.U.ToString("0.000")
            .Rows(0).Cells(1).Value = parete.Uest.ToString("0.000")
            .Rows(1).Cells(0).Value = parete.Yie.ToString("0.000")
            .Rows(1).Cells(1).Value = parete.YieEst.ToString("0.000")
            .Rows(2).Cells(0).Value = parete.f.ToString("0.000")
            .Rows(2).Cells(1).Value = parete.Fest.ToString("0.000")
            ' Hours with a fraction become hours and minutes: phi = 9.75 shows as "9h 45'".
            .Rows(3).Cells(0).Value = Fix(parete.phi) & "h " & (60 * (parete.phi - Fix(parete.phi))).ToString("0") & "'"
            .Rows(3).Cells(1).Value = Fix(parete.phiEst) & "h " & (60 * (parete.phiEst - Fix(parete.phiEst))).ToString("0") & "'"
            .Rows(4).Cells(0).Value = parete.chiInt.ToString("0.00")
            .Rows(4).Cells(1).Value = parete.chiIntEst.ToString("0.00")
            .Rows(5).Cells(0).Value = parete.chiEst.ToString("0.00")
            .Rows(5).Cells(1).Value = parete.chiEstEst.ToString("0.00")
            .Rows(6).Cells(0).Value = parete.Yii.ToString("0.000")
            .Rows(6).Cells(1).Value = parete.YiiEst.ToString("0.000")
            .Rows(7).Cells(0).Value = parete.Yee.ToString("0.000")
            .Rows(7).Cells(1).Value = parete.YeeEst.ToString("0.000")
        End With
        ' In insert mode the position moves past the last layer, so the next add appends.
        If rbtIns.Checked Then updNr.Value = parete.materiali.Count + 1
        ' The ground transmittance label is refreshed only for walls against the ground or over a
        ' crawl space.
        If parete.bSupE = SupEsposta.Controterra Or parete.bSupE = SupEsposta.Interrato Then lblUterra.Text = parete.condSup.controTerra.U(parete.orient).ToString("0.000")

        frmMainThermophon.aggiornaNodo(parete, IDpar)
    End Sub

    ''' <summary>
    ''' Deletes the layer at updNr after confirmation. Positions outside 1..count, including the
    ''' surface rows, are rejected.
    ''' </summary>
    Private Sub btnElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElim.Click
        Dim num As Integer = updNr.Value
        If num < 1 Or num > parete.materiali.Count Then
            MsgBox("Selezionare lo strato da eliminare")
            Exit Sub
        End If
        If MsgBox("Eliminare " & parete.materiali(num - 1).descr & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        parete.materiali.RemoveAt(num - 1)
        aggiornaDati()

    End Sub

    ''' <summary>
    ''' Sets the form up inside the main window. Column 2 (thickness) is tinted as the editable
    ''' column, and the grdRis and grdDin rows are created with fixed labels so aggiornaDati can
    ''' address rows 0–4 and 0–7 by number.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        MdiParent = frmMainThermophon
        Size = frmMainThermophon.misuraInt()
        colForm(Me)

        For Each col As DataGridViewColumn In grdStrati.Columns
            If col.Index <> 2 Then col.DefaultCellStyle.BackColor = Color.White
        Next
        grdStrati.Columns(2).DefaultCellStyle.BackColor = Color.LightYellow
        With grdRis
            .Rows.Add()
            .Rows(0).HeaderCell.Value = "Spessore [m]"
            .Rows.Add()
            .Rows(1).HeaderCell.Value = "Massa superficiale [kg/m²]"
            .Rows.Add()
            .Rows(2).HeaderCell.Value = "Massa superficiale esclusi intonaci [kg/m²]"
            .Rows.Add()
            .Rows(3).HeaderCell.Value = "Resistenza [m²K/W]"
            .Rows.Add()
            .Rows(4).HeaderCell.Value = "Trasmittanza [W/m²K]"
        End With

        'RISULTATI GRANDEZZE DINAMICHE
        With grdDin
            .Rows.Add()
            .Rows(0).HeaderCell.Value = "Trasmittanza [W/m²K]"
            .Rows.Add()
            .Rows(1).HeaderCell.Value = "Trasmittanza periodica [W/m²K]"
            .Rows.Add()
            .Rows(2).HeaderCell.Value = "Attenuazione"
            .Rows.Add()
            .Rows(3).HeaderCell.Value = "Sfasamento"
            .Rows.Add()
            .Rows(4).HeaderCell.Value = "Capacità termica interna [kJ/m²K]"
            .Rows.Add()
            .Rows(5).HeaderCell.Value = "Capacità termica esterna [kJ/m²K]"
            .Rows.Add()
            .Rows(6).HeaderCell.Value = "Ammettenza interna [W/m²K]"
            .Rows.Add()
            .Rows(7).HeaderCell.Value = "Ammettenza esterna [W/m²K]"
        End With

    End Sub

    ''' <summary>
    ''' Runs on activation and whenever visibility changes. It re-reads the wall from prog.pareti,
    ''' so the form follows the IDpar set by the caller.
    ''' </summary>
    Private Sub frmParete_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, Me.VisibleChanged
        If Not Visible Then Exit Sub

        parete = prog.pareti(IDpar - 1)
        carica()

    End Sub

    Private Sub btnArch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArch.Click
        ' The dialog is modal, so caricaMat runs only after the archive window closes.
        frmArchMat.ShowDialog()
        ' The list is reloaded even when the archive left category and source as they were.
        caricaMat()
    End Sub

    ''' <summary>
    ''' Handles thickness edits in column 2 of layer rows; the surface rows are skipped. valCella is
    ''' given the range 0 to 1000 before the value is written to the layer.
    ''' </summary>
    Private Sub grdStrati_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdStrati.CellEndEdit

        If e.ColumnIndex <> 2 Then Exit Sub
        If e.RowIndex < 1 Or e.RowIndex = grdStrati.RowCount - 1 Then Exit Sub

        With grdStrati.Rows(e.RowIndex).Cells(e.ColumnIndex)
            valCella(.Value, 0, 1000, 0)
        End With

        parete.materiali(e.RowIndex - 1).spess = Val(VirgPunto(grdStrati.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString))

        ' The refresh clears and rebuilds this grid's rows. Running it from inside its own
        ' CellEndEdit would be a reentrant change to the DataGridView, so it is posted with
        ' BeginInvoke to run after the event returns.
        BeginInvoke(New MethodInvoker(AddressOf aggiornaDati))

    End Sub


    Private Sub grdStrati_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdStrati.RowEnter

        IDstrato = e.RowIndex

        ' updNr follows the entered row. Row 0 and the last row give 0 and count + 1, which are
        ' not layer positions.
        updNr.Value = IDstrato
        btnSu.Enabled = False
        btnSu.Image = My.Resources.Resources.frecciaSuN
        btnGiu.Enabled = False
        btnGiu.Image = My.Resources.Resources.frecciaGiuN
        ' Up is allowed from the second layer to the last, down until the last layer.
        If IDstrato > 1 And IDstrato <= parete.materiali.Count Then
            btnSu.Enabled = True
            btnSu.Image = My.Resources.Resources.frecciaSu
        End If
        If IDstrato < parete.materiali.Count Then
            btnGiu.Enabled = True
            btnGiu.Image = My.Resources.Resources.frecciaGiu
        End If

        ' Surface rows have no layer, so the emissivity inputs keep their current state.
        If IDstrato = 0 Or IDstrato > parete.materiali.Count Then Exit Sub
        Dim mat As clsMateriale = parete.materiali(IDstrato - 1)

        If mat.cat = "INA" Then
            grpEps.Visible = True
            txtEpsEst.Text = mat.epsEst.ToString
            txtEpsInt.Text = mat.epsInt.ToString
            If mat.vent = 1 Then
                pnlAreaVent.Visible = True
                txtAreaVent.Text = mat.areaVent.ToString
            Else
                pnlAreaVent.Visible = False
            End If
        Else
            grpEps.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Moves the current layer one place toward the outside. For example, IDstrato 3 is removed
    ''' from index 2 and inserted at index 1. RowEnter is then called for row 2, so updNr and the
    ''' arrow buttons follow the moved layer.
    ''' </summary>
    Private Sub btnSu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSu.Click
        If IDstrato <= 1 Then Exit Sub

        Dim mat As clsMateriale = parete.materiali(IDstrato - 1).clone()
        parete.materiali.RemoveAt(IDstrato - 1)
        parete.materiali.Insert(IDstrato - 2, mat)
        Dim i As Integer = IDstrato
        aggiornaDati()
        Dim evt As New DataGridViewCellEventArgs(0, i - 1)
        grdStrati_RowEnter(Nothing, evt)

    End Sub

    ''' <summary>
    ''' Moves the current layer one place inward. For example, IDstrato 2 is removed from index 1
    ''' and reinserted at index 2. The arrows are then updated for row 3.
    ''' </summary>
    Private Sub btnGiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        If IDstrato = 0 Or IDstrato >= parete.materiali.Count Then Exit Sub

        Dim mat As clsMateriale = parete.materiali(IDstrato - 1).clone()
        parete.materiali.RemoveAt(IDstrato - 1)
        parete.materiali.Insert(IDstrato, mat)
        Dim i As Integer = IDstrato
        aggiornaDati()
        Dim evt As New DataGridViewCellEventArgs(0, i + 1)
        grdStrati_RowEnter(Nothing, evt)

    End Sub

    ''' <summary>
    ''' From here on, Rsi/Rse text changes write to the wall.
    ''' </summary>
    Private Sub frmParete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        bLoading = False
    End Sub

    ''' <summary>
    ''' The ground dialog receives the wall index. When it closes, the ground transmittance for the
    ''' wall's orientation is read again.
    ''' </summary>
    Private Sub btnUterra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUterra.Click
        frmControTerra.IDpar = IDpar
        frmControTerra.ShowDialog()
        lblUterra.Text = parete.condSup.controTerra.U(parete.orient).ToString("0.000")

    End Sub

    Private Sub txtAreaVent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAreaVent.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Unchecking a button also raises this event, so only the newly checked button changes the
    ''' source and reloads the list.
    ''' </summary>
    Private Sub rbtDato_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtDato6946.CheckedChanged, rbtDatoUte.CheckedChanged, rbtDatoBiblio.CheckedChanged, rbtDato10456.CheckedChanged, rbtDato10355.CheckedChanged, rbtDato10351.CheckedChanged, rbtDato11552.CheckedChanged, rbtDato10351n.CheckedChanged

        Dim rbt As RadioButton = sender
        If rbt.Checked Then
            provDato = rbt.Tag.ToString
            caricaMat()
        End If
    End Sub

    
    Private Sub txtDescr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescr.TextChanged
        parete.descr = txtDescr.Text
    End Sub

    ''' <summary>
    ''' Combo index to orientation: 0 → 1, 1 → 0, 2 → −1, 3 → −2. Index 0 overwrites orient only
    ''' when it is below 1, so a loaded orient above 1 (shown as index 0 by carica) is kept.
    ''' </summary>
    Private Sub cboOrient_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrient.SelectedIndexChanged
        Dim ind As Integer = 1 - cboOrient.SelectedIndex

        If ind = 1 Then
            If parete.orient < 1 Then
                parete.orient = ind
            End If
        Else
            parete.orient = ind
        End If
        ' For orient above 0 the vent-area unit is per metre; otherwise it is per square metre.
        If parete.orient > 0 Then
            lblUmAreaVent.Text = "mm²/m"
            lblUmAreaVent1.Text = "mm²/m)"
        Else
            lblUmAreaVent.Text = "mm²/m²"
            lblUmAreaVent1.Text = "mm²/m²)"
        End If
        ' INA layers take the wall orientation, with any positive value stored as 1.
        For Each mat As clsMateriale In parete.materiali
            If mat.cat = "INA" Then
                mat.orient = parete.orient
                If mat.orient > 0 Then mat.orient = 1
            End If
        Next
        ' Changing orientation can change which exposures are offered, so the exposure list is
        ' rebuilt before the refresh.
        aggSupE()

        aggiornaDati()
    End Sub

    ''' <summary>
    ''' Rebuilds the exposure choices. Orient −2 forces heated on both sides and locks both combos.
    ''' Otherwise the heated and unheated choices appear only when bSupI is 0, ground appears unless
    ''' the wall is horizontal, crawl space appears only for orient −1, and external is added in
    ''' every case. Selecting an item raises cboSupE_SelectedIndexChanged, which stores bSupE.
    ''' </summary>
    Private Sub aggSupE()
        Dim item As clsCboItem
        With cboSupE.Items
            .Clear()
            If parete.orient = -2 Then
                cboSupI.SelectedIndex = 0
                item = New clsCboItem("Riscaldato", 0)
                .Add(item)
                cboSupE.SelectedIndex = 0
                cboSupI.Enabled = False
                cboSupE.Enabled = False
            Else
                cboSupI.Enabled = True
                cboSupE.Enabled = True
                If parete.bSupI = 0 Then
                    item = New clsCboItem("Riscaldato", 0)
                    .Add(item)
                    item = New clsCboItem("Non riscaldato", 1)
                    .Add(item)
                End If
                If parete.orient <> Orient.Orizz Then
                    item = New clsCboItem("Terreno", 2)
                    .Add(item)
                    If parete.orient = -1 Then
                        item = New clsCboItem("Vespaio aerato", 3)
                        .Add(item)
                    End If
                End If
                item = New clsCboItem("Esterno", 4)
                .Add(item)
                ' The previous exposure is selected again if it is still offered; otherwise the
                ' last item, external, is chosen.
                For Each item In cboSupE.Items
                    If parete.bSupE = item.indice Then
                        cboSupE.SelectedItem = item
                    End If
                Next
                If cboSupE.SelectedIndex = -1 Then cboSupE.SelectedIndex = cboSupE.Items.Count - 1
            End If
        End With
        txtRsi.Text = parete.Rsi.ToString
        txtRse.Text = parete.Rse.ToString
    End Sub

    Private Sub cboSupI_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupI.SelectedIndexChanged
        If cboSupI.SelectedIndex < 0 Then Exit Sub
        ' The combo position is stored directly as bSupI, and the exposure list that depends on it
        ' is rebuilt.
        parete.bSupI = cboSupI.SelectedIndex
        aggSupE()
    End Sub

    Private Sub cboSupE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupE.SelectedIndexChanged
        If cboSupE.SelectedIndex < 0 Then Exit Sub
        Dim m As clsCboItem = cboSupE.SelectedItem

        ' The item's indice, not its position, is stored as bSupE.
        parete.bSupE = m.indice

        ' After Load these assignments also raise txtRs_TextChanged, which writes the displayed
        ' values back to the wall.
        txtRsi.Text = parete.Rsi.ToString
        txtRse.Text = parete.Rse.ToString

        aggiornaDati()

        ' The ground group appears for ground or crawl-space exposure. Its label depends on the
        ' exposure and on whether orient is above 0.
        If parete.bSupE = SupEsposta.Controterra Or parete.bSupE = SupEsposta.Interrato Then
            grpTerra.Visible = True
            If parete.bSupE = SupEsposta.Interrato Then
                lblTrasmTerra.Text = "Trasmittanza sistema solaio-vespaio aerato"
            Else
                If parete.orient > 0 Then
                    lblTrasmTerra.Text = "Trasmittanza sistema parete-terreno"
                Else
                    lblTrasmTerra.Text = "Trasmittanza sistema solaio-terreno"
                End If
            End If
        Else
            grpTerra.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' A Tag of "e" sets Rse; any other Tag sets Rsi. Val yields 0 for text that is not a number.
    ''' </summary>
    Private Sub txtRs_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRsi.TextChanged, txtRse.TextChanged
        If bLoading Then Exit Sub
        Dim txt As TextBox = sender
        If txt.Tag.ToString = "e" Then
            parete.Rse = Val(VirgPunto(txt.Text))
        Else
            parete.Rsi = Val(VirgPunto(txt.Text))
        End If
        aggiornaDati()
    End Sub

    Private Sub txtRs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRsi.KeyPress, txtRse.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub


End Class
