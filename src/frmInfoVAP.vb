''' <summary>
''' Visualizza le informazioni sulla verifica della condensa secondo il metodo DIN 4108 - 3
''' </summary>
Public Class frmInfoVAP

    ''' <summary>
    ''' Closing is the only action the OK button takes; the form returns no result.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdOK.Click

        Me.Close()

    End Sub

    Private Sub frmInfoVAP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load

        With dgw
            ' Starts the grid empty so that only the rows added below are shown.
            .Rows.Clear()
            ' The three shares add up to the full client width. For example, a width of 400 gives
            ' columns of 180, 80 and 140.
            .Columns(0).Width = 0.45 * .ClientSize.Width
            .Columns(1).Width = 0.2 * .ClientSize.Width
            .Columns(2).Width = 0.35 * .ClientSize.Width

            ' Each row is plain text in the same three-column order as the widths above.
            .Rows.Add(New Object() {"Laterizi", "600 - 2000", "< 500"})
            .Rows.Add(New Object() {"Calcestruzzi", "400 - 2400", "< 500"})
            .Rows.Add(New Object() {"Legnami e derivati", "500 - 800", "< 30 d"})
            .Rows.Add(New Object() {"Intonaci e malte", "600 - 2000", "< 30 d"}) 'B12
            ' vbCrLf puts a line break in this cell's text, unlike the next row, which keeps
            ' similar wording on one line.
            .Rows.Add(New Object() {"Fibre di natura organica" & vbCrLf & "con collanti resistenti all'acqua", "300 -700", "< 20 r d"}) 'E8
            .Rows.Add(New Object() {"Fibre di natura organica con collanti non resistenti all'acqua", "300 -700", "< 5 r d"}) 'I12
            .Rows.Add(New Object() {"Fibre minerali", "10 - 150", "< 5000 r d [L/(1-1,7L)]"}) 'E5
            .Rows.Add(New Object() {"Materie plastiche cellulari", "10 - 150", "< 5000 r d [L/(1-1,7L)]"}) 'E5
        End With
    End Sub
End Class
