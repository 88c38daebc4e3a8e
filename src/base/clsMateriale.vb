''' <summary>
''' One layer of a structure, or one material of a catalogue.
''' </summary>
Public Class clsMateriale
    Public ID As Integer
    Public cat As String = ""
    Public descr As String = ""
    Public descrMulti As String = ""
    Public azienda As String = ""
    Public spess As Double
    Public rho As Double
    Public lambda As Double
    ''' <summary>Specific heat, J/kgK.</summary>
    Public C As Double
    ''' <summary>Vapour resistance factor; -1 marks a humidity-dependent Sd (ur and SdVar).</summary>
    Public mu As Double
    ''' <summary>Relative humidity points (percent, ascending) of the humidity-dependent Sd curve.</summary>
    Public ur() As Double
    ''' <summary>Sd (m) at each point of ur.</summary>
    Public Sd() As Double
    ''' <summary>Air layers: 0 unventilated, 1 weakly ventilated, 2 strongly ventilated.</summary>
    Public vent As Byte
    ''' <summary>Opening area of a weakly ventilated air layer, mm²/m (walls) or mm²/m², 500 to 1500.</summary>
    Public areaVent As Double
    Public epsInt As Double
    Public epsEst As Double
    ''' <summary>Heat-flow direction of an air layer: 1 horizontal, 0 upward, -1 and -2 downward.</summary>
    Public orient As Integer
    Public bUte As Byte
    Public rigDin As Double
    Public rigDin2 As Double
    Public tipoIso As Byte
    Public convLambda As New clsConvLambda

    ''' <summary>Stefan-Boltzmann constant, W/m²K⁴.</summary>
    Private Const sigma As Double = 0.0000000567

    ''' <summary>A deep copy (curve arrays and lambda conversion included).</summary>
    Public Function clone() As clsMateriale
        Dim m As clsMateriale = CType(MemberwiseClone(), clsMateriale)
        If ur IsNot Nothing Then m.ur = CType(ur.Clone, Double())
        If Sd IsNot Nothing Then m.Sd = CType(Sd.Clone, Double())
        m.convLambda = convLambda.clone
        Return m
    End Function

    ''' <summary>
    ''' Sd (m) at relative humidity urPerc (percent), interpolated linearly on the ur/Sd points and
    ''' held constant beyond the first and last point. Without points the layer counts as air
    ''' (Sd = spess).
    ''' </summary>
    Public Function SdVar(ByVal urPerc As Double) As Double
        If ur Is Nothing OrElse Sd Is Nothing OrElse ur.Length = 0 Then Return spess
        If urPerc <= ur(0) Then Return Sd(0)
        For i As Integer = 1 To ur.Length - 1
            If urPerc <= ur(i) Then
                Return Sd(i - 1) + (Sd(i) - Sd(i - 1)) * (urPerc - ur(i - 1)) / (ur(i) - ur(i - 1))
            End If
        Next
        Return Sd(ur.Length - 1)
    End Function

    ''' <summary>True for the air-layer categories INA and LZR.</summary>
    Private ReadOnly Property bAria() As Boolean
        Get
            Return cat = "INA" Or cat = "LZR"
        End Get
    End Property

    ''' <summary>
    ''' Thermal resistance, m²K/W: spess/lambda; for an air layer the unventilated resistance of
    ''' UNI EN ISO 6946 (1/(ha + hr)), and 0 for a strongly ventilated one, which is disregarded.
    ''' </summary>
    Public ReadOnly Property Res() As Double
        Get
            If bAria Then
                If vent = 2 Then Return 0
                Return resAria()
            End If
            If lambda = 0 Then Return 0
            Return spess / lambda
        End Get
    End Property

    ''' <summary>
    ''' Share of a weakly ventilated air layer in the total resistance (UNI EN ISO 6946):
    ''' (1500 - areaVent)/1000 · Res, areaVent held within 500 to 1500 mm².
    ''' </summary>
    Public ReadOnly Property resDebVent() As Double
        Get
            Return quotaNonVent() * Res
        End Get
    End Property

    ''' <summary>Weight (1500 - Av)/1000 of the unventilated case, Av held within 500 to 1500.</summary>
    Friend Function quotaNonVent() As Double
        Return (1500 - Math.Min(1500, Math.Max(500, areaVent))) / 1000
    End Function

    ''' <summary>
    ''' Unventilated air layer, UNI EN ISO 6946: R = 1/(ha + hr). ha by heat-flow direction
    ''' (horizontal max(1.25, 0.025/d), upward max(1.95, 0.025/d), downward
    ''' max(0.12·d^-0.44, 0.025/d)); hr = E·4σTm³ with Tm = 10 °C and E = 1/(1/e1 + 1/e2 - 1).
    ''' </summary>
    Private Function resAria() As Double
        If spess <= 0 Then Return 0
        Dim ha As Double
        If orient > 0 Then
            ha = Math.Max(1.25, 0.025 / spess)
        ElseIf orient = 0 Then
            ha = Math.Max(1.95, 0.025 / spess)
        Else
            ha = Math.Max(0.12 * spess ^ -0.44, 0.025 / spess)
        End If
        Dim E As Double = 0
        If epsInt > 0 And epsEst > 0 Then E = 1 / (1 / epsInt + 1 / epsEst - 1)
        Return 1 / (ha + E * 4 * sigma * 283.15 ^ 3)
    End Function

    ''' <summary>Equivalent air thickness Sd = mu·spess, m (SdVar(80) when mu = -1).</summary>
    Public ReadOnly Property spEq() As Double
        Get
            If mu = -1 Then Return SdVar(80)
            Return mu * spess
        End Get
    End Property

    ''' <summary>Surface mass spess·rho, kg/m².</summary>
    Public ReadOnly Property massaSup() As Double
        Get
            Return spess * rho
        End Get
    End Property

    ''' <summary>Thermal diffusivity lambda/(rho·C), m²/s; 0 when rho·C is 0.</summary>
    Public ReadOnly Property diff() As Double
        Get
            If rho * C = 0 Then Return 0
            Return lambda / (rho * C)
        End Get
    End Property
End Class
