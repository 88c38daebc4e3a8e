''' <summary>
''' Asked by modIO.salvaParArch when a structure with the same description is already in the user
''' archive. Each button carries its answer in Tag: 1 overwrite and ask again at the next
''' duplicate, 2 overwrite this and every later duplicate without asking, -1 skip this structure,
''' -2 stop saving.
''' </summary>
Public Class frmSalvaProgToArch

    ' Closing the window without answering counts as Salta, so nothing is overwritten.
    Public R As Integer = -1

    Public Sub New()
        InitializeComponent()
        modGraf.colForm(Me)
    End Sub

    Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSovrascrivi.Click, btnSovrascriviTutti.Click, btnSalta.Click, btnInterrompi.Click
        R = CInt(CType(sender, Button).Tag)
        ' Setting DialogResult ends ShowDialog and keeps the instance, so the caller can still read R
        ' (Mono leaves the main window disabled when a modal form is only hidden).
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
