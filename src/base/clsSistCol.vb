''' <summary>
''' Colour scheme of the forms and charts, in the order modGraf passes it (the last two, borders and cells, are not read).
''' </summary>
Public Class clsSistCol
    Public colSfondo As Color
    Public colTesti As Color
    Public colDett As Color
    Public colDettTesti As Color
    Public Sub New(ByVal sfondo As Color, ByVal testi As Color, ByVal dett As Color, ByVal dettTesti As Color, ByVal bordi As Color, ByVal celle As Color)
        colSfondo = sfondo
        colTesti = testi
        colDett = dett
        colDettTesti = dettTesti
    End Sub
End Class
