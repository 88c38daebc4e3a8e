''' <summary>
''' Drawing helpers: the colour of a material category and the labels of the small wall chart.
''' </summary>
Public Module anitGraf
    ''' <summary>Fill colour of a material category (CIV and CIS are coloured by the program).</summary>
    Public Function colore(ByVal cat As String) As Color
        Select Case cat
            Case "CLS" : Return Color.Silver
            Case "GOM" : Return Color.DimGray
            Case "IMP" : Return Color.SlateGray
            Case "INA", "LZR" : Return Color.AliceBlue
            Case "INT" : Return Color.Wheat
            Case "ISO" : Return Color.Khaki
            Case "LEG" : Return Color.BurlyWood
            Case "MET" : Return Color.LightSteelBlue
            Case "MUR" : Return Color.IndianRed
            Case "PAV" : Return Color.Tan
            Case "PLA" : Return Color.LightSkyBlue
            Case "ROC" : Return Color.DarkGray
            Case "SIG" : Return Color.Orange
            Case "SOL" : Return Color.LightSalmon
            Case "PCM" : Return Color.Plum
            Case "CIV" : Return Color.FromArgb(227, 0, 27)
            Case "CIS" : Return Color.FromArgb(75, 135, 41)
            Case Else : Return Color.Lavender
        End Select
    End Function

    ''' <summary>
    ''' Writes the layer numbers (1 = outermost) on the chart graficoCI has just drawn in pic with
    ''' margins 10, 20, 10, 20, following the same layout: left to right for walls, top to bottom
    ''' for orient 0 and -2, bottom to top for -1. Nothing is written without an image or layers.
    ''' </summary>
    Public Sub scriviGraf(ByVal pic As PictureBox, ByVal parete As clsParete)
        If pic.Image Is Nothing Or parete.materiali.Count = 0 Or parete.spess <= 0 Then Exit Sub
        Const bSx As Single = 10, bDx As Single = 20, bSopra As Single = 10, bSotto As Single = 20
        Dim img As Image = pic.Image
        Dim L As Single = img.Width - bSx - bDx
        Dim H As Single = img.Height - bSopra - bSotto
        Dim fnt As New Font("Microsoft Sans Serif", 7)
        Dim fmt As New StringFormat
        fmt.Alignment = StringAlignment.Center
        fmt.LineAlignment = StringAlignment.Center
        Dim gr As Graphics = Graphics.FromImage(img)
        Dim s As Double = 0
        For i As Integer = 1 To parete.materiali.Count
            Dim c As Double = (s + parete.materiali(i - 1).spess / 2) / parete.spess
            s += parete.materiali(i - 1).spess
            Dim x As Single = bSx + L / 2, y As Single = bSopra + H / 2
            Select Case parete.orient
                Case 0, -2
                    y = bSopra + CSng(c * H)
                Case -1
                    y = bSopra + H - CSng(c * H)
                Case Else
                    x = bSx + CSng(c * L)
            End Select
            gr.DrawString(i.ToString, fnt, Brushes.Black, x, y, fmt)
        Next
        gr.Dispose()
        fnt.Dispose()
        pic.Image = img
        pic.Refresh()
    End Sub
End Module
