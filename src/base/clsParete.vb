Imports System.Numerics

''' <summary>
''' One wall or floor: its layers (outside to inside), surface resistances, sides and the
''' steady (UNI EN ISO 6946) and periodic (UNI EN ISO 13786) thermal values.
''' </summary>
Public Class clsParete
    Public descr As String = ""
    Public descrDett As String = ""
    Public cat As String = ""
    Public cod As String = ""
    Public tipoDato As Byte
    Public indDB As Integer
    Public indSpess As Integer
    Public indPte As Byte
    Public indCol As Byte
    ''' <summary>Total thickness, m.</summary>
    Public spess As Double
    ''' <summary>Surface mass, kg/m².</summary>
    Public massaSup As Double
    ''' <summary>Thermal transmittance, W/m²K.</summary>
    Public U As Double
    ''' <summary>Inner and outer areal heat capacity (winter), kJ/m²K.</summary>
    Public chiInt As Double
    Public chiEst As Double
    ''' <summary>Periodic thermal transmittance, winter and summer, W/m²K.</summary>
    Public Yie As Double
    Public YieEst As Double
    ''' <summary>Solar absorptance of the outer face; 0.6 is the medium colour frmTempest starts on.</summary>
    Public alpha As Double = 0.6
    Public eps As Double
    ''' <summary>1 = the sun reaches the outer face, 0 = it does not.</summary>
    Public bIrr As Byte = 1
    Public bChius As Byte
    ''' <summary>Interstitial condensation present (set by clsGlaser).</summary>
    Public bCond As Boolean
    ''' <summary>Wet layer, 1-based; 0 = none.</summary>
    Public indBagnato As Byte
    ''' <summary>Layers, outside to inside.</summary>
    Public materiali As New List(Of clsMateriale)
    Public acu As New clsAcu

    Private m_orient As Integer = 1
    Private m_bSupE As Byte = SupEsposta.EstCopertura
    Private m_bSupI As Byte
    Private m_Rsi As Double
    Private m_Rse As Double
    Private m_condSup As clsCondSup
    Private m_bMuffaSup As Byte
    Private m_area(0) As Double
    Private m_bGrafMese(12) As Byte
    Private m_Uest, m_f, m_Fest, m_phi, m_phiEst, m_chiIntEst, m_chiEstEst As Double
    Private m_Yii, m_YiiEst, m_Yee, m_YeeEst As Double

    ''' <summary>A wall (orient 1) between a heated room and the outside, with the conditions of clima.</summary>
    Public Sub New(ByVal clima As clsClima)
        m_condSup = New clsCondSup(clima)
        m_condSup.bSupE = m_bSupE
        m_condSup.bSupI = m_bSupI
        m_condSup.orient = m_orient
        aggRs()
    End Sub

    ''' <summary>A deep copy: layers, conditions and acoustic data are copied too.</summary>
    Public Function clone() As clsParete
        Dim p As clsParete = CType(MemberwiseClone(), clsParete)
        p.materiali = New List(Of clsMateriale)
        For Each m As clsMateriale In materiali
            p.materiali.Add(m.clone)
        Next
        p.acu = acu.clone
        If m_condSup IsNot Nothing Then p.m_condSup = m_condSup.clone
        p.m_area = CType(m_area.Clone, Double())
        p.m_bGrafMese = CType(m_bGrafMese.Clone, Byte())
        Return p
    End Function

    ''' <summary>
    ''' 1 wall (walls may carry 1 to 8 as their solar orientation), 0 roof or ceiling (upward
    ''' heat flow), -1 floor, -2 internal floor (downward). Kept in condSup too; a change of
    ''' heat-flow direction resets Rsi and Rse to their defaults.
    ''' </summary>
    Public Property orient() As Integer
        Get
            Return m_orient
        End Get
        Set(ByVal value As Integer)
            Dim bCambia As Boolean = Math.Sign(value) <> Math.Sign(m_orient)
            m_orient = value
            If m_condSup IsNot Nothing Then m_condSup.orient = value
            If bCambia Then aggRs()
        End Set
    End Property

    ''' <summary>
    ''' Outer side: 0 heated, 1 unheated, 2 ground, 3 crawl space, 4 outside. Kept in condSup too;
    ''' a change resets Rsi and Rse to their defaults.
    ''' </summary>
    Public Property bSupE() As Byte
        Get
            Return m_bSupE
        End Get
        Set(ByVal value As Byte)
            Dim bCambia As Boolean = value <> m_bSupE
            m_bSupE = value
            If m_condSup IsNot Nothing Then m_condSup.bSupE = value
            If bCambia Then aggRs()
        End Set
    End Property

    ''' <summary>Inner side: 0 heated, 1 unheated. Kept in condSup too; a change resets Rsi and Rse.</summary>
    Public Property bSupI() As Byte
        Get
            Return m_bSupI
        End Get
        Set(ByVal value As Byte)
            Dim bCambia As Boolean = value <> m_bSupI
            m_bSupI = value
            If m_condSup IsNot Nothing Then m_condSup.bSupI = value
            If bCambia Then aggRs()
        End Set
    End Property

    ''' <summary>Outer surface resistance, m²K/W.</summary>
    Public Property Rse() As Double
        Get
            Return m_Rse
        End Get
        Set(ByVal value As Double)
            m_Rse = value
        End Set
    End Property

    ''' <summary>Inner surface resistance, m²K/W.</summary>
    Public Property Rsi() As Double
        Get
            Return m_Rsi
        End Get
        Set(ByVal value As Double)
            m_Rsi = value
        End Set
    End Property

    ''' <summary>Indoor/outdoor conditions of the wall; a new one takes the wall's bSupE, bSupI and orient.</summary>
    Public Property condSup() As clsCondSup
        Get
            Return m_condSup
        End Get
        Set(ByVal value As clsCondSup)
            ' The wall keeps its own ground data when it takes another set of conditions.
            If m_condSup IsNot Nothing AndAlso value IsNot Nothing Then
                value.controTerra = m_condSup.controTerra
                value.controTerra.cs = value
            End If
            m_condSup = value
            If value Is Nothing Then Exit Property
            value.controTerra.Upar = U
            value.bSupE = m_bSupE
            value.bSupI = m_bSupI
            value.orient = m_orient
        End Set
    End Property

    ''' <summary>
    ''' Inner surface resistance of UNI EN ISO 6946 for orientation o: 0.13 horizontal flow
    ''' (walls), 0.10 upward (o = 0), 0.17 downward (o = -1, -2).
    ''' </summary>
    Private Shared Function rsiDir(ByVal o As Integer) As Double
        If o > 0 Then Return 0.13
        If o = 0 Then Return 0.1
        Return 0.17
    End Function

    ''' <summary>
    ''' Outer surface resistance for side bSupE with inner resistance rsi: 0.04 outside, 0 against
    ''' the ground, and rsi (still air) towards a heated or unheated room or a crawl space.
    ''' </summary>
    Private Function rseDef(ByVal rsi As Double) As Double
        Select Case m_bSupE
            Case SupEsposta.EstCopertura
                Return 0.04
            Case SupEsposta.Controterra
                Return 0
            Case Else
                Return rsi
        End Select
    End Function

    ''' <summary>Resets Rsi and Rse to the defaults for the current orientation and sides.</summary>
    Private Sub aggRs()
        m_Rsi = rsiDir(m_orient)
        m_Rse = rseDef(m_Rsi)
    End Sub

    ''' <summary>Area, m² (only index 0 is used).</summary>
    Public Property area(ByVal i As Integer) As Double
        Get
            Return m_area(i)
        End Get
        Set(ByVal value As Double)
            m_area(i) = value
        End Set
    End Property
    Public ReadOnly Property areaTot() As Double
        Get
            Dim a As Double = 0
            For Each x As Double In m_area
                a += x
            Next
            Return a
        End Get
    End Property

    ''' <summary>1 = the report includes the Glaser chart of calendar month m (1 to 12).</summary>
    Public Property bGrafMese(ByVal m As Integer) As Byte
        Get
            Return m_bGrafMese(m)
        End Get
        Set(ByVal value As Byte)
            m_bGrafMese(m) = value
        End Set
    End Property

    ''' <summary>Surface mass without plasters (category INT), kg/m².</summary>
    Public ReadOnly Property massaSupInt() As Double
        Get
            Dim m As Double = 0
            For Each mat As clsMateriale In materiali
                If mat.cat <> "INT" Then m += mat.massaSup
            Next
            Return m
        End Get
    End Property

    ''' <summary>
    ''' Position (1-based) of the last layer left out by a strongly ventilated air layer: the
    ''' innermost INA or LZR layer with vent = 2, which drops out with every layer outside it;
    ''' 0 when there is none.
    ''' </summary>
    Public ReadOnly Property bVent() As Integer
        Get
            Dim b As Integer = 0
            For i As Integer = 1 To materiali.Count
                Dim mat As clsMateriale = materiali(i - 1)
                If (mat.cat = "INA" Or mat.cat = "LZR") And mat.vent = 2 Then b = i
            Next
            Return b
        End Get
    End Property

    ''' <summary>Thickness of the layers left out by the ventilated air layer (1 to bVent), m.</summary>
    Public ReadOnly Property spessFuoriInterc() As Double
        Get
            Dim s As Double = 0
            For i As Integer = 1 To bVent
                s += materiali(i - 1).spess
            Next
            Return s
        End Get
    End Property

    ''' <summary>Mould check result (after verCondSup): 0 passes, 1 fails.</summary>
    Public ReadOnly Property bMuffaSup() As Byte
        Get
            Return m_bMuffaSup
        End Get
    End Property

    ''' <summary>U with the summer surface resistances, W/m²K.</summary>
    Public ReadOnly Property Uest() As Double
        Get
            Return m_Uest
        End Get
    End Property
    ''' <summary>Decrement factor Yie/U (winter) and YieEst/Uest (summer).</summary>
    Public ReadOnly Property f() As Double
        Get
            Return m_f
        End Get
    End Property
    Public ReadOnly Property Fest() As Double
        Get
            Return m_Fest
        End Get
    End Property
    ''' <summary>Time shift of the periodic transmittance, decimal hours 0 to 24.</summary>
    Public ReadOnly Property phi() As Double
        Get
            Return m_phi
        End Get
    End Property
    Public ReadOnly Property phiEst() As Double
        Get
            Return m_phiEst
        End Get
    End Property
    ''' <summary>Inner and outer areal heat capacity (summer), kJ/m²K.</summary>
    Public ReadOnly Property chiIntEst() As Double
        Get
            Return m_chiIntEst
        End Get
    End Property
    Public ReadOnly Property chiEstEst() As Double
        Get
            Return m_chiEstEst
        End Get
    End Property
    ''' <summary>Inner thermal admittance, W/m²K.</summary>
    Public ReadOnly Property Yii() As Double
        Get
            Return m_Yii
        End Get
    End Property
    Public ReadOnly Property YiiEst() As Double
        Get
            Return m_YiiEst
        End Get
    End Property
    ''' <summary>Outer thermal admittance, W/m²K.</summary>
    Public ReadOnly Property Yee() As Double
        Get
            Return m_Yee
        End Get
    End Property
    Public ReadOnly Property YeeEst() As Double
        Get
            Return m_YeeEst
        End Get
    End Property

    ''' <summary>
    ''' Summer surface resistances: walls keep Rsi and Rse; roofs and floors take the reversed
    ''' heat-flow direction (a roof 0.17, a floor 0.10), and so does Rse towards rooms and crawl
    ''' spaces.
    ''' </summary>
    Private Sub rsEst(ByRef rsiE As Double, ByRef rseE As Double)
        rsiE = m_Rsi
        rseE = m_Rse
        If m_orient > 0 Then Exit Sub
        If m_orient = 0 Then rsiE = rsiDir(-1) Else rsiE = rsiDir(0)
        If m_bSupE <> SupEsposta.EstCopertura And m_bSupE <> SupEsposta.Controterra Then rseE = rsiE
    End Sub

    ''' <summary>
    ''' Total resistance (UNI EN ISO 6946) for surface resistances rsi and rse. Layers up to bVent
    ''' drop out and rse becomes rsi. With a weakly ventilated air layer of opening area Av,
    ''' R = (1500 - Av)/1000 · Ru + (Av - 500)/1000 · Rv, where Ru counts the layer as unventilated
    ''' and Rv as strongly ventilated.
    ''' </summary>
    Private Function resTot(ByVal rsi As Double, ByVal rse As Double) As Double
        Dim b As Integer = bVent
        If b > 0 Then rse = rsi
        Dim Ru As Double = rse + rsi
        Dim Rv As Double = 2 * rsi
        Dim a As Double = 1
        For i As Integer = b + 1 To materiali.Count
            Dim mat As clsMateriale = materiali(i - 1)
            Ru += mat.Res
            Rv += mat.Res
            If (mat.cat = "INA" Or mat.cat = "LZR") And mat.vent = 1 Then
                a = mat.quotaNonVent
                Rv = 2 * rsi
            End If
        Next
        Return a * Ru + (1 - a) * Rv
    End Function

    ''' <summary>Recomputes spess, massaSup, U and Uest from the layers.</summary>
    Public Sub calcTot()
        spess = 0
        massaSup = 0
        For Each mat As clsMateriale In materiali
            spess += mat.spess
            massaSup += mat.massaSup
        Next
        U = 1 / resTot(m_Rsi, m_Rse)
        m_condSup.controTerra.Upar = U
        Dim rsiE, rseE As Double
        rsEst(rsiE, rseE)
        m_Uest = 1 / resTot(rsiE, rseE)
    End Sub

    ''' <summary>
    ''' Periodic values of UNI EN ISO 13786 for a 24 h period, winter (Rsi, Rse) and summer
    ''' (see rsEst). Run after calcTot, which gives U and Uest.
    ''' </summary>
    Public Sub calcF()
        Dim Z(,) As Complex
        Z = matriceZ(m_Rsi, m_Rse)
        Yie = Complex.Abs(-1 / Z(0, 1))
        m_phi = sfas(Z)
        chiInt = capac(Z(0, 0), Z(0, 1))
        chiEst = capac(Z(1, 1), Z(0, 1))
        m_Yii = Complex.Abs(-Z(0, 0) / Z(0, 1))
        m_Yee = Complex.Abs(-Z(1, 1) / Z(0, 1))
        If U > 0 Then m_f = Yie / U Else m_f = 0

        Dim rsiE, rseE As Double
        rsEst(rsiE, rseE)
        Z = matriceZ(rsiE, rseE)
        YieEst = Complex.Abs(-1 / Z(0, 1))
        m_phiEst = sfas(Z)
        m_chiIntEst = capac(Z(0, 0), Z(0, 1))
        m_chiEstEst = capac(Z(1, 1), Z(0, 1))
        m_YiiEst = Complex.Abs(-Z(0, 0) / Z(0, 1))
        m_YeeEst = Complex.Abs(-Z(1, 1) / Z(0, 1))
        If m_Uest > 0 Then m_Fest = YieEst / m_Uest Else m_Fest = 0
        ' The mould check follows the new U, so the structure list and the report read current results.
        verCondSup()
    End Sub

    ''' <summary>Period of the periodic values, s.</summary>
    Private Const Tper As Double = 86400

    ''' <summary>
    ''' Heat transfer matrix from the inner side (1) to the outer side (2):
    ''' Z = Zse · Z(outer layer) · ... · Z(inner layer) · Zsi. Layers up to bVent drop out and rse
    ''' becomes rsi; air layers and layers without mass count as resistances [[1, -R], [0, 1]]
    ''' (a weakly ventilated one with resDebVent).
    ''' </summary>
    Private Function matriceZ(ByVal rsi As Double, ByVal rse As Double) As Complex(,)
        Dim b As Integer = bVent
        If b > 0 Then rse = rsi
        Dim Z(,) As Complex = matR(rsi)
        For i As Integer = materiali.Count To b + 1 Step -1
            Dim mat As clsMateriale = materiali(i - 1)
            If mat.cat = "INA" Or mat.cat = "LZR" Then
                If mat.vent = 1 Then Z = prodotto(matR(mat.resDebVent), Z) Else Z = prodotto(matR(mat.Res), Z)
            ElseIf mat.diff = 0 Or mat.spess = 0 Then
                Z = prodotto(matR(mat.Res), Z)
            Else
                Z = prodotto(matStrato(mat), Z)
            End If
        Next
        Return prodotto(matR(rse), Z)
    End Function

    ''' <summary>Matrix of a pure resistance R.</summary>
    Private Shared Function matR(ByVal R As Double) As Complex(,)
        Return New Complex(,) {{1, -R}, {0, 1}}
    End Function

    ''' <summary>
    ''' Matrix of a homogeneous layer: delta = sqrt(lambda·T/(pi·rho·C)), xi = spess/delta,
    ''' Z11 = Z22 = cosh(xi)cos(xi) + i sinh(xi)sin(xi),
    ''' Z12 = -delta/(2 lambda)·[sinh cos + cosh sin + i (cosh sin - sinh cos)],
    ''' Z21 = -lambda/delta·[sinh cos - cosh sin + i (sinh cos + cosh sin)].
    ''' </summary>
    Private Shared Function matStrato(ByVal mat As clsMateriale) As Complex(,)
        Dim delta As Double = Math.Sqrt(mat.diff * Tper / Math.PI)
        Dim xi As Double = mat.spess / delta
        Dim sh As Double = Math.Sinh(xi), ch As Double = Math.Cosh(xi)
        Dim sn As Double = Math.Sin(xi), cs As Double = Math.Cos(xi)
        Dim z11 As New Complex(ch * cs, sh * sn)
        Dim z12 As Complex = -delta / (2 * mat.lambda) * New Complex(sh * cs + ch * sn, ch * sn - sh * cs)
        Dim z21 As Complex = -mat.lambda / delta * New Complex(sh * cs - ch * sn, sh * cs + ch * sn)
        Return New Complex(,) {{z11, z12}, {z21, z11}}
    End Function

    Private Shared Function prodotto(ByVal A(,) As Complex, ByVal B(,) As Complex) As Complex(,)
        Return New Complex(,) {{A(0, 0) * B(0, 0) + A(0, 1) * B(1, 0), A(0, 0) * B(0, 1) + A(0, 1) * B(1, 1)}, _
                               {A(1, 0) * B(0, 0) + A(1, 1) * B(1, 0), A(1, 0) * B(0, 1) + A(1, 1) * B(1, 1)}}
    End Function

    ''' <summary>Time shift of Y12 = -1/Z12 as a delay in hours, 0 to 24.</summary>
    Private Shared Function sfas(ByVal Z(,) As Complex) As Double
        Dim h As Double = -(-1 / Z(0, 1)).Phase * 24 / (2 * Math.PI)
        If h < 0 Then h += 24
        Return h
    End Function

    ''' <summary>Areal heat capacity T/(2 pi)·|(Zjj - 1)/Z12|, kJ/m²K.</summary>
    Private Shared Function capac(ByVal Zjj As Complex, ByVal Z12 As Complex) As Double
        Return Tper / (2 * Math.PI) * Complex.Abs((Zjj - 1) / Z12) / 1000
    End Function

    ''' <summary>Runs the mould check of condSup for this wall's U and keeps its result in bMuffaSup.</summary>
    Public Sub verCondSup()
        m_bMuffaSup = condSup.verifica(U)
    End Sub
End Class
