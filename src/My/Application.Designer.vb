Namespace My
    ''' <summary>
    ''' The start: opens the databases, starts the software and makes frmMainThermophon the main
    ''' window of the message loop.
    ''' </summary>
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            modIO.impostaDBci()
            modCom.avviaSoftware(0)
            Me.MainForm = Global.Thermophon.frmMainThermophon
        End Sub
    End Class
End Namespace
