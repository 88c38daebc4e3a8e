''' <summary>
''' The project (modPan.prog): its name, the outdoor climate, the project-wide indoor conditions,
''' the client details and the walls (prog.pareti(i) has IDpar i + 1).
''' </summary>
Public Class clsProgInvolucro
    Public descr As String = ""
    Public clima As New clsClima
    Public condInt As clsCondSup
    Public anagr As New clsAnagr
    Public pareti As New List(Of clsParete)

    Public Sub New()
        condInt = New clsCondSup(clima)
    End Sub
End Class

''' <summary>
''' Client and author details of the project (the anagr table of the project file).
''' </summary>
Public Class clsAnagr
    Public committente As String = ""
    Public indirizzo As String = ""
    Public telefono As String = ""
    Public email As String = ""
    ''' <summary>Who ran the calculation ("Calcolo eseguito da").</summary>
    Public esecutore As String = ""
    Public commento As String = ""
End Class
