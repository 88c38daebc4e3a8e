' Fills a results grid with each condensing interface's monthly vapour flux and accumulated
' condensate from a clsGlaser calculation, colouring cells by sign and size. scriviCond first
' trims the grid back to its first column. In drying mode it also trims the grid to its first 12
' rows, then appends one row per extra year and possibly one for a leftover part-year. It then
' adds three columns for each interface with bCond set and fills them. Finally it sets width and
' number format by column position. The grid must already hold at least 12 rows, because the month
' rows at indices 0–11 are written but never added.
Imports it.anit.base
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data.OleDb
Imports PdfSharpCore.Drawing
Imports PdfSharpCore.Pdf
Imports MigraDocCore.Rendering
Imports MigraDocCore.DocumentObjectModel
Imports MigraDocCore.DocumentObjectModel.Tables
Imports MigraDocCore.DocumentObjectModel.Visitors
Imports MigraDoc.RtfRendering
Imports MigraDocCore.DocumentObjectModel.Shapes.Charts

Module modPan
    Public prog As clsProgInvolucro
    Public connImport As OleDbConnection
    ''' <summary>
    ''' vap supplies interfacce, whose GC and Ma arrays are read with month numbers starting at 1,
    ''' and nrMesi for drying mode; bAsciug adds the multi-year rows.
    ''' </summary>
    Public Sub scriviCond(ByRef grd As DataGridView, ByRef vap As clsGlaser, Optional ByVal bAsciug As Boolean = False)
        Dim intf As clsInterfaccia
        Dim j, iMese, iInterf, iCol, iRr As Integer
        Dim nyear, nMesiResto As Integer

        With grd
            ' Removing from the highest index down keeps the remaining indices valid; only column
            ' 0 survives, so every call rebuilds the interface columns from scratch.
            For iCol = .Columns.Count To 2 Step -1
                .Columns.RemoveAt(iCol - 1)
            Next
            ' Mono does not grow the headers to their two lines, so they get a fixed height.
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .ColumnHeadersHeight = 40
            If bAsciug Then
                ' Rows from a previous drying run are dropped so that only the 12 month rows
                ' remain before the year rows are appended again.
                For iRr = .RowCount - 1 To 12 Step -1
                    .Rows.RemoveAt(iRr)
                Next
                nMesiResto = 0
                ' An nrMesi of 0 is treated as ten full years with no leftover months.
                If vap.nrMesi = 0 Then
                    nyear = 10
                Else
                    ' Whole years plus leftover months: for example, 27 months gives nyear = 2 and
                    ' nMesiResto = 3. Below 12 months, nyear is 0, nMesiResto stays 0, and no extra
                    ' row is added.
                    nyear = CInt(Fix(vap.nrMesi / 12))
                    If nyear > 0 Then
                        nMesiResto = vap.nrMesi - nyear * 12
                    End If
                End If
                ' The row for year iRr sits at index 10 + iRr, so year 2 lands at index 12, the
                ' first row after the months; each is labelled September because it shows the
                ' month-12·iRr value.
                For iRr = 2 To nyear
                    .Rows.Add()
                    .Rows(10 + iRr).HeaderCell.Value = "settembre " & iRr.ToString
                Next
                If nMesiResto > 0 Then
                    ' Maps the leftover count to a month index: 1→11, 2→12, 3→1, 5→3. For 27
                    ' months this gives iMese 1 and the header mese(1) & " 3".
                    iMese = CInt(IIf(nMesiResto < 3, nMesiResto + 10, nMesiResto - 2))
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).HeaderCell.Value = mese(iMese) & " " & (nyear + 1).ToString
                End If
            End If

            For iInterf = 1 To vap.interfacce.Count
                intf = vap.interfacce(iInterf - 1)

                ' Interfaces without bCond get no columns, so column positions depend only on the
                ' condensing interfaces.
                If intf.bCond Then
                    ' The first interface is the external surface, the last is the internal one,
                    ' and those in between are numbered from 1.
                    If iInterf = 1 Then
                        .Columns.Add("Interfaccia" & iInterf, "Sup.est." & vbCrLf & "Flusso Vap. [kg/m²s]")
                    ElseIf iInterf = vap.interfacce.Count Then
                        .Columns.Add("Interfaccia" & iInterf, "Sup.int." & vbCrLf & "Flusso Vap. [kg/m²s]")
                    Else
                        .Columns.Add("Interfaccia" & iInterf, "Interf." & (iInterf - 1) & vbCrLf & "Flusso Vap. [kg/m²s]")
                    End If
                    .Columns.Add("CondAcc" & iInterf, vbCrLf & "Cond.Acc. [kg/m²]")
                    .Columns.Add("Giorni" & iInterf, vbCrLf & "Giorni")
                    For j = 0 To 11
                        ' Row j shows month j + 1, since both arrays are read from index 1 upward
                        ' here.
                        .Rows(j).Cells("Interfaccia" & iInterf).Value = intf.GC(j + 1)
                        ' Positive flux is yellow, negative flux is cyan, and zero keeps the
                        ' background colour.
                        If intf.GC(j + 1) <> 0 Then
                            If intf.GC(j + 1) > 0 Then
                                .Rows(j).Cells("Interfaccia" & iInterf).Style.BackColor = Drawing.Color.Yellow
                            Else
                                .Rows(j).Cells("Interfaccia" & iInterf).Style.BackColor = Drawing.Color.Cyan
                            End If
                        Else
                            .Rows(j).Cells("Interfaccia" & iInterf).Style.BackColor = applCol.colSfondo
                        End If
                        .Rows(j).Cells("CondAcc" & iInterf).Value = intf.Ma(j + 1)
                        ' Accumulation above 0.5 is red, and any positive amount up to 0.5 is
                        ' yellow; for example 0.3 is yellow and 0.6 is red.
                        If intf.Ma(j + 1) > 0 Then
                            If intf.Ma(j + 1) > 0.5 Then
                                .Rows(j).Cells("CondAcc" & iInterf).Style.BackColor = Drawing.Color.Red
                            Else
                                .Rows(j).Cells("CondAcc" & iInterf).Style.BackColor = Drawing.Color.Yellow
                            End If
                        Else
                            .Rows(j).Cells("CondAcc" & iInterf).Style.BackColor = applCol.colSfondo
                        End If
                        ' The days value appears only in the month where accumulation falls back
                        ' to zero after a positive previous month. For the first row that
                        ' comparison reads Ma(0).
                        If intf.Ma(j + 1) = 0 And intf.Ma(j) > 0 Then
                            .Rows(j).Cells("Giorni" & iInterf).Value = intf.t1
                        Else
                            .Rows(j).Cells("Giorni" & iInterf).Value = ""
                        End If
                    Next
                    If bAsciug Then
                        ' Each year row shows the end-of-year value, so j = 3 reads index 36 into
                        ' row 13.
                        For j = 2 To nyear
                            .Rows(10 + j).Cells("Interfaccia" & iInterf).Value = intf.GC(j * 12)
                            If intf.GC(j * 12) <> 0 Then
                                If intf.GC(j * 12) > 0 Then
                                    .Rows(10 + j).Cells("Interfaccia" & iInterf).Style.BackColor = Drawing.Color.Yellow
                                Else
                                    .Rows(10 + j).Cells("Interfaccia" & iInterf).Style.BackColor = Drawing.Color.Cyan
                                End If
                            Else
                                .Rows(10 + j).Cells("Interfaccia" & iInterf).Style.BackColor = applCol.colSfondo
                            End If
                            .Rows(10 + j).Cells("CondAcc" & iInterf).Value = intf.Ma(j * 12)
                            If intf.Ma(j * 12) > 0 Then
                                If intf.Ma(j * 12) > 0.5 Then
                                    .Rows(10 + j).Cells("CondAcc" & iInterf).Style.BackColor = Drawing.Color.Red
                                Else
                                    .Rows(10 + j).Cells("CondAcc" & iInterf).Style.BackColor = Drawing.Color.Yellow
                                End If
                            Else
                                .Rows(10 + j).Cells("CondAcc" & iInterf).Style.BackColor = applCol.colSfondo
                            End If
                            ' Applies the same drying test to the end-of-year month, comparing it
                            ' with month 12·j − 1.
                            If intf.Ma(j * 12) = 0 And intf.Ma(j * 12 - 1) > 0 Then
                                .Rows(10 + j).Cells("Giorni" & iInterf).Value = intf.t1
                            Else
                                .Rows(10 + j).Cells("Giorni" & iInterf).Value = ""
                            End If
                        Next
                        ' This row is the last one added by the leftover-months branch, and it
                        ' reads the values at month nrMesi directly.
                        If nMesiResto > 0 Then

                            .Rows(.RowCount - 1).Cells("Interfaccia" & iInterf).Value = intf.GC(vap.nrMesi)
                            If intf.GC(vap.nrMesi) <> 0 Then
                                If intf.GC(vap.nrMesi) > 0 Then
                                    .Rows(.RowCount - 1).Cells("Interfaccia" & iInterf).Style.BackColor = Drawing.Color.Yellow
                                Else
                                    .Rows(.RowCount - 1).Cells("Interfaccia" & iInterf).Style.BackColor = Drawing.Color.Cyan
                                End If
                            Else
                                .Rows(.RowCount - 1).Cells("Interfaccia" & iInterf).Style.BackColor = applCol.colSfondo
                            End If
                            .Rows(.RowCount - 1).Cells("CondAcc" & iInterf).Value = intf.Ma(vap.nrMesi)
                            If intf.Ma(vap.nrMesi) > 0 Then
                                If intf.Ma(vap.nrMesi) > 0.5 Then
                                    .Rows(.RowCount - 1).Cells("CondAcc" & iInterf).Style.BackColor = Drawing.Color.Red
                                Else
                                    .Rows(.RowCount - 1).Cells("CondAcc" & iInterf).Style.BackColor = Drawing.Color.Yellow
                                End If
                            Else
                                .Rows(.RowCount - 1).Cells("CondAcc" & iInterf).Style.BackColor = applCol.colSfondo
                            End If
                            ' Applies the same drying test to the final month, comparing it with
                            ' the month before.
                            If intf.Ma(vap.nrMesi) = 0 And intf.Ma(vap.nrMesi - 1) > 0 Then
                                .Rows(.RowCount - 1).Cells("Giorni" & iInterf).Value = intf.t1
                            Else
                                .Rows(.RowCount - 1).Cells("Giorni" & iInterf).Value = ""
                            End If
                        End If
                    ElseIf intf.Ma(12) > 0 Then
                        .Rows(11).Cells("CondAcc" & iInterf).Style.BackColor = Drawing.Color.Red
                    End If
                End If

            Next
            ' After column 0 the columns come in triples (flux, condensate, days). So j Mod 3 = 0
            ' picks the days columns 3, 6, 9…, which get one decimal, while flux and condensate
            ' get four.
            For j = 1 To .Columns.Count - 1
                .Columns.Item(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns.Item(j).Width = 60
                If j Mod 3 = 0 Then
                    .Columns.Item(j).DefaultCellStyle.Format = "0.0"
                Else
                    .Columns.Item(j).DefaultCellStyle.Format = "0.0000"
                End If
            Next
        End With
    End Sub

End Module
