''' <summary>
''' Entry routine of the program; the giorni argument is not read.
''' </summary>
Module modCom
   Public Sub avviaSoftware(ByVal giorni As Integer)
      If frmMainThermophon Is Nothing Then
         frmMainThermophon.Show()
      End If

   End Sub
End Module
