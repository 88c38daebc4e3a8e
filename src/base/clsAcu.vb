''' <summary>Acoustic data of a structure, saved and loaded with the pareti table.</summary>
Public Class clsAcu
    ''' <summary>Sound reduction index, dB.</summary>
    Public Rw As Double
    ''' <summary>Formula used for Rw.</summary>
    Public formRw As Byte
    ''' <summary>Normalized impact sound level, dB.</summary>
    Public Lnw As Double
    ''' <summary>Impact sound reduction of a floating floor (AMU), dB.</summary>
    Public DeltaLw As Double
    Public spessD(0) As Double
    ''' <summary>Dynamic stiffness of the resilient layer, MN/m³.</summary>
    Public rigDin As Double
    Public tipoMass As Byte
    ''' <summary>Description of the resilient material.</summary>
    Public descrMatRes As String = ""

    Friend Function clone() As clsAcu
        Dim a As clsAcu = CType(MemberwiseClone(), clsAcu)
        a.spessD = CType(spessD.Clone, Double())
        Return a
    End Function
End Class
