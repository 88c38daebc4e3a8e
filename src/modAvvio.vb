''' <summary>
''' Start of the program: opens the databases, starts the software and runs the main window.
''' </summary>
Module modAvvio
    Public Sub Main()
        Application.EnableVisualStyles()
        modIO.impostaDBci()
        modCom.avviaSoftware(0)
        Application.Run(frmMainThermophon)
    End Sub
End Module
