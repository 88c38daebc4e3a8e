''' <summary>
''' Conversion of a declared lambda (10 °C, dry) to the design lambda (UNI EN ISO 10456):
''' lambdaP = lambdaD · exp(fT·(Tprog - 10)) · exp(fw·w(urProg)), with the water content w on the
''' sorption curve w(ur) = w100·(b - 1)·ur/(b - ur) through w100 at ur = 1 and wRif at urRif.
''' </summary>
Public Class clsConvLambda
    ''' <summary>Declared lambda, W/mK.</summary>
    Public lambdaD As Double
    ''' <summary>Design temperature, °C.</summary>
    Public Tprog As Double = 10
    ''' <summary>Temperature conversion coefficient, 1/K.</summary>
    Public fT As Double
    ''' <summary>Moisture conversion coefficient (per kg/kg or per m³/m³, as tipoUmid).</summary>
    Public fw As Double
    ''' <summary>Water content at ur = 1.</summary>
    Public w100 As Double
    ''' <summary>Reference relative humidity (fraction) of the curve.</summary>
    Public urRif As Double
    ''' <summary>Water content at urRif.</summary>
    Public wRif As Double
    ''' <summary>Design relative humidity (fraction).</summary>
    Public urProg As Double
    Private m_tipo As Integer
    Private m_tipoUmid As Integer

    ''' <summary>
    ''' Coefficients per material type, in the order of frmConvLambda.cboMat:
    ''' fT, tipoUmid (1 kg/kg, 2 m³/m³), fw, w100, wRif at urRif = 0.8. fw and the water contents
    ''' at 23 °C 50 % and 80 % follow UNI EN ISO 10456 tables 4 and 5; w100 is the value that puts
    ''' the curve through them.
    ''' </summary>
    Private Shared ReadOnly tabella(,) As Double = { _
        {0.0056, 2, 4, 0, 0}, {0.0046, 2, 4, 0, 0}, {0.0038, 2, 4, 0, 0}, _
        {0.0045, 2, 4, 0, 0}, {0.004, 2, 4, 0, 0}, {0.0036, 2, 4, 0, 0}, {0.0033, 2, 4, 0, 0}, _
        {0.0035, 2, 2.5, 0, 0}, {0.003, 2, 2.5, 0, 0}, {0.003, 2, 2.5, 0, 0}, _
        {0.0055, 2, 6, 0, 0}, {0.005, 2, 6, 0, 0}, _
        {0.0056, 2, 5, 0, 0}, {0.0035, 2, 5, 0, 0}, _
        {0.004, 1, 0, 0, 0}, {0.003, 1, 0.8, 0.045, 0.03}, {0.002, 1, 1.8, 0.064, 0.05}, _
        {0.003, 1, 6, 0.0165, 0.011}, {0.0045, 1, 0.5, 0.228, 0.18}, {0.004, 1, 0.5, 0.228, 0.18}, _
        {0.001, 2, 4, 0.047, 0.035}, {0.001, 2, 4, 0.06, 0.04}, {0.001, 2, 10, 0.036, 0.024}, _
        {0.003, 1, 3, 0.03, 0.02}, {0.003, 1, 4, 0.0015, 0.001}, {0.003, 1, 2, 0.03, 0.02}}

    ''' <summary>Material type 1 to 26; setting it loads fT, tipoUmid, fw, w100, urRif and wRif.</summary>
    Public Property tipo() As Integer
        Get
            Return m_tipo
        End Get
        Set(ByVal value As Integer)
            m_tipo = value
            If value < 1 Or value > 26 Then Exit Property
            fT = tabella(value - 1, 0)
            m_tipoUmid = CInt(tabella(value - 1, 1))
            fw = tabella(value - 1, 2)
            w100 = tabella(value - 1, 3)
            urRif = 0.8
            wRif = tabella(value - 1, 4)
        End Set
    End Property

    ''' <summary>Design lambda, W/mK.</summary>
    Public ReadOnly Property lambdaP() As Double
        Get
            Return lambdaD * Math.Exp(fT * (Tprog - 10)) * Math.Exp(fw * w(urProg, b))
        End Get
    End Property
    Public ReadOnly Property w50() As Double
        Get
            Return w(0.5, b)
        End Get
    End Property
    Public ReadOnly Property w80() As Double
        Get
            Return w(0.8, b)
        End Get
    End Property
    ''' <summary>2 = water content in m³/m³, otherwise kg/kg.</summary>
    Public ReadOnly Property tipoUmid() As Integer
        Get
            Return m_tipoUmid
        End Get
    End Property
    ''' <summary>Curve coefficient b = urRif·(wRif - w100)/(wRif - urRif·w100), from w(urRif) = wRif.</summary>
    Public ReadOnly Property b() As Double
        Get
            Return urRif * (wRif - w100) / (wRif - urRif * w100)
        End Get
    End Property
    ''' <summary>Water content at relative humidity ur (fraction): w100·(b - 1)·ur/(b - ur).</summary>
    Public Function w(ByVal ur As Double, ByVal b As Double) As Double
        If w100 = 0 Or Double.IsNaN(b) Then Return 0
        If Double.IsInfinity(b) Then Return w100 * ur
        Return w100 * (b - 1) * ur / (b - ur)
    End Function
    Public Function clone() As clsConvLambda
        Return CType(MemberwiseClone(), clsConvLambda)
    End Function
End Class
