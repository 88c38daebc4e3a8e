''' <summary>
''' Shared enumerations of the library, reached through Imports it.anit.base (and .vars).
''' </summary>
Public Module vars
    ''' <summary>The side a structure faces: the values of clsParete.bSupE.</summary>
    Public Enum SupEsposta As Byte
        IntParete = 0
        IntSolaio = 1
        Controterra = 2
        Interrato = 3
        EstCopertura = 4
    End Enum
    ''' <summary>Heat-flow orientation of a structure (clsParete.orient).</summary>
    Public Enum Orient As Integer
        Orizz = 0
    End Enum
End Module
