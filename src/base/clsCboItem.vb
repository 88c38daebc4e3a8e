''' <summary>
''' An item of a combo box: the text shown and the code behind it.
''' </summary>
Public Class clsCboItem
    Public testo As String = ""
    Public indice As Integer
    Public Sub New()
    End Sub
    Public Sub New(ByVal testo As String, ByVal indice As Integer)
        Me.testo = testo
        Me.indice = indice
    End Sub
    Public Overrides Function ToString() As String
        Return testo
    End Function
End Class
