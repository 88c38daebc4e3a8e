''' <summary>
''' Conditions on both sides of a structure (or the project's interior conditions) and the
''' surface check against mould and condensation after UNI EN ISO 13788. Every monthly value is
''' indexed by calendar month 1 to 12 and is worked out from the current inputs when read.
''' </summary>
Public Class clsCondSup
    Public bDefault As Byte
    ''' <summary>0 humidity class indClass, 1 constant Tint and PhiI, 2 vapour production G with vol and air change.</summary>
    Public tipoCalcSup As Byte
    Public indClass As Byte = 3
    Public Tint As Double = 20
    ''' <summary>Interior relative humidity in percent.</summary>
    Public PhiI As Double = 65
    ''' <summary>Vapour production, kg/h.</summary>
    Public G As Double = 0.4
    ''' <summary>Room volume, m³.</summary>
    Public vol As Double
    ''' <summary>1: constant air change ricAria; 0: n = ricAria0 + ricAria1 · Te.</summary>
    Public nConst As Byte = 1
    Public ricAria As Double = 0.5
    Public ricAria0 As Double = 0.2
    Public ricAria1 As Double = 0.04
    ''' <summary>Temperature correction factor of an unheated side (UNI/TS 11300-1).</summary>
    Public btr As Double = 1
    ''' <summary>Copies of the structure's sides: 1 on either marks that side as unheated.</summary>
    Public bSupE As Byte
    Public bSupI As Byte
    Public controTerra As New clsControTerra
    Friend orient As Integer = 1
    Friend clima As clsClima
    Private mTipoAmb As Byte

    ''' <summary>Surface resistance for the mould and condensation check (UNI EN ISO 13788).</summary>
    Private Const RsiVer As Double = 0.25
    ''' <summary>Gas constant of water vapour, J/kgK.</summary>
    Private Const Rv As Double = 461.5
    ''' <summary>btr for the unheated spaces of UNI/TS 11300-1, by tipoAmbNrisc 1 to 11 (cboAmbConf's order; 0 unused).</summary>
    Private Shared ReadOnly btrAmb() As Double = {1, 1, 0.9, 0.7, 0.4, 0.5, 0.6, 0.8, 0.5, 0.8, 0, 1}

    Public Sub New(ByVal clima As clsClima)
        Me.clima = clima
        controTerra.cs = Me
    End Sub

    Public Function clone() As clsCondSup
        Dim c As clsCondSup = CType(MemberwiseClone(), clsCondSup)
        c.controTerra = controTerra.clone
        c.controTerra.cs = c
        Return c
    End Function

    ''' <summary>Unheated-space type, 1 to 11 in cboAmbConf's order. Setting it resets btr.</summary>
    Public Property tipoAmbNrisc() As Byte
        Get
            Return mTipoAmb
        End Get
        Set(ByVal value As Byte)
            mTipoAmb = value
            If value >= 1 And value <= 11 Then btr = btrAmb(value)
        End Set
    End Property

    ''' <summary>Temperature of an unheated side: Tint - btr · (Tint - Te of the climate).</summary>
    Private Function Tnr(ByVal m As Integer) As Double
        Return Tint - btr * (Tint - clima.Te(m))
    End Function

    ''' <summary>Outer temperature, °C: the climate's, or the unheated space's when bSupE = 1.</summary>
    Public ReadOnly Property Te(ByVal m As Integer) As Double
        Get
            If bSupE = 1 Then Return Tnr(m)
            Return clima.Te(m)
        End Get
    End Property
    ''' <summary>Outer vapour pressure, Pa (the climate's on either kind of outer side).</summary>
    Public ReadOnly Property Pe(ByVal m As Integer) As Double
        Get
            Return clima.press(m)
        End Get
    End Property
    Public ReadOnly Property URe(ByVal m As Integer) As Double
        Get
            Return Pe(m) / pressSat(Te(m))
        End Get
    End Property
    ''' <summary>Inner temperature, °C: Tint, or the unheated space's when bSupI = 1.</summary>
    Public ReadOnly Property Ti(ByVal m As Integer) As Double
        Get
            If bSupI = 1 Then Return Tnr(m)
            Return Tint
        End Get
    End Property
    ''' <summary>
    ''' Inner vapour pressure, Pa. Class: Pe + 1.10 · Δp, with Δp = 270 · indClass Pa up to an
    ''' outdoor 0 °C, falling linearly to 0 at 20 °C. Constant: PhiI at Ti. Production:
    ''' Pe + G / (n · vol) · Rv · (Ti + 273.15).
    ''' </summary>
    Public ReadOnly Property Pi(ByVal m As Integer) As Double
        Get
            Dim Tes As Double = clima.Te(m)
            Select Case tipoCalcSup
                Case 1
                    Return PhiI / 100 * pressSat(Ti(m))
                Case 2
                    Dim n As Double = ricAria
                    If nConst = 0 Then n = ricAria0 + ricAria1 * Tes
                    Return Pe(m) + G / (n * vol) * Rv * (Ti(m) + 273.15)
                Case Else
                    Dim f As Double = 1 - Tes / 20
                    If f > 1 Then f = 1
                    If f < 0 Then f = 0
                    Return Pe(m) + 1.1 * 270 * indClass * f
            End Select
        End Get
    End Property
    Public ReadOnly Property URi(ByVal m As Integer) As Double
        Get
            Return Pi(m) / pressSat(Ti(m))
        End Get
    End Property
    ''' <summary>Least saturation pressure at the surface to stay below 80 % RH: Pi / 0.8.</summary>
    Public ReadOnly Property pSat80(ByVal m As Integer) As Double
        Get
            Return Pi(m) / 0.8
        End Get
    End Property
    Public ReadOnly Property TsupMin80(ByVal m As Integer) As Double
        Get
            Return Tsat(pSat80(m))
        End Get
    End Property
    ''' <summary>Dew point of the inner air, °C.</summary>
    Public ReadOnly Property TsupMin100(ByVal m As Integer) As Double
        Get
            Return Tsat(Pi(m))
        End Get
    End Property
    ''' <summary>fRsi needed against mould: (TsupMin80 - Te) / (Ti - Te).</summary>
    Public ReadOnly Property FattTemp80(ByVal m As Integer) As Double
        Get
            Return (TsupMin80(m) - Te(m)) / (Ti(m) - Te(m))
        End Get
    End Property
    Public ReadOnly Property FattTemp100(ByVal m As Integer) As Double
        Get
            Return (TsupMin100(m) - Te(m)) / (Ti(m) - Te(m))
        End Get
    End Property

    Private m_IndMese80, m_IndMese100 As Integer
    ''' <summary>Critical month found by calcMesiCritici; 0 for none, or before it has run.</summary>
    Public ReadOnly Property IndMese80() As Integer
        Get
            Return m_IndMese80
        End Get
    End Property
    Public ReadOnly Property IndMese100() As Integer
        Get
            Return m_IndMese100
        End Get
    End Property
    ''' <summary>
    ''' Finds the critical months for the current inputs: the heating month (risc > 0) with the
    ''' largest positive fRsi, or one whose fRsi is not a number.
    ''' </summary>
    Public Sub calcMesiCritici()
        m_IndMese80 = meseCrit(True)
        m_IndMese100 = meseCrit(False)
    End Sub
    Public ReadOnly Property fRsiMax80() As Double
        Get
            If IndMese80 = 0 Then Return 0
            Return FattTemp80(IndMese80)
        End Get
    End Property
    Public ReadOnly Property fRsiMax100() As Double
        Get
            If IndMese100 = 0 Then Return 0
            Return FattTemp100(IndMese100)
        End Get
    End Property
    ''' <summary>
    ''' Least total resistance of the structure, m²K/W: fRsi = 1 - U · Rsi with Rsi 0.25 gives
    ''' Rsi / (1 - fRsiMax), negative when fRsiMax exceeds 1 and 0 with no critical month.
    ''' </summary>
    Public ReadOnly Property ResMin80() As Double
        Get
            If IndMese80 = 0 Then Return 0
            Return RsiVer / (1 - fRsiMax80)
        End Get
    End Property
    Public ReadOnly Property ResMin100() As Double
        Get
            If IndMese100 = 0 Then Return 0
            Return RsiVer / (1 - fRsiMax100)
        End Get
    End Property

    ''' <summary>
    ''' The mould check of a structure of transmittance U: 0 when it passes (ResMin80 from 0 to
    ''' 1 / U), otherwise 1; a ResMin80 that is not a number fails.
    ''' </summary>
    Friend Function verifica(ByVal U As Double) As Byte
        calcMesiCritici()
        If ResMin80 >= 0 And ResMin80 <= 1 / U Then Return 0
        Return 1
    End Function

    Private Function meseCrit(ByVal b80 As Boolean) As Integer
        Dim ind As Integer = 0
        Dim fMax As Double = 0
        For m As Integer = 1 To 12
            If clima.risc(m) > 0 Then
                Dim f As Double = If(b80, FattTemp80(m), FattTemp100(m))
                ' A month whose factor is not a number (e.g. production with no volume) is critical.
                If f > fMax Or Double.IsNaN(f) Then
                    fMax = f
                    ind = m
                End If
            End If
        Next
        Return ind
    End Function

    ''' <summary>Temperature, °C, whose saturation pressure is p Pa: the inverse of anitUtil.pressSat.</summary>
    Private Shared Function Tsat(ByVal p As Double) As Double
        Dim x As Double = Math.Log(p / 610.5)
        If p >= 610.5 Then Return 237.3 * x / (17.269 - x)
        Return 265.5 * x / (21.875 - x)
    End Function
End Class
