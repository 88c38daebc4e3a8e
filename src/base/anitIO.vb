Imports System.Data.SQLite
''' <summary>
''' Database access of the library: the application database and the program's folders.
''' </summary>
Public Module anitIO
    ''' <summary>The application database DATI\anit.db, opened by modIO.impostaDBci.</summary>
    Public conn As SQLiteConnection
    ''' <summary>Application folder (holds DATI, PROG and Resources).</summary>
    Public percorsoAppl As String = ""
    ''' <summary>User folder, MyDocuments\NORVEZA (user archive, temp.ci).</summary>
    Public percorsoUte As String = ""

    ''' <summary>Ends the session's connection to the licence server, if any. There is no server, so nothing is left to close.</summary>
    Public Sub chiudiConnServer()
    End Sub

    ' --- Catalogue readers: apriMateriale and apriParete go here. ---
End Module
