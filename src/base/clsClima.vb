Imports System.Data.SQLite
''' <summary>
''' Outdoor climate of the project (prog.clima): province and municipality, degree days and zone
''' (DPR 412/93), the monthly data of UNI 10349 (1994 or 2016) of the reference province corrected
''' for altitude, and the summer design day. Setting sigla, siglaRif, IDcomune, alt, indNorma or
''' indGG reads the tables prov, comuni, climaProv and climaMese of anitIO.conn and recomputes.
''' Monthly arrays are indexed 1 to 12.
''' </summary>
Public Class clsClima
    ''' <summary>Fraction of the daily range below the maximum, hours 0 (= 24) to 24 (ASHRAE profile, maximum at 15).</summary>
    Private Shared ReadOnly fEsc() As Double = {0.82, 0.87, 0.92, 0.96, 0.99, 1.0, 0.98, 0.93, 0.84, 0.71, 0.56, 0.39, _
        0.23, 0.11, 0.03, 0.0, 0.03, 0.1, 0.21, 0.34, 0.47, 0.58, 0.68, 0.76, 0.82}
    ''' <summary>Day of the year of the mean day of each month (Klein).</summary>
    Private Shared ReadOnly giornoMedio() As Integer = {0, 17, 47, 75, 105, 135, 162, 198, 228, 258, 288, 318, 344}
    ''' <summary>Azimuth from south, west positive, of orientations 1 to 8: S, SE, E, NE, N, NO, O, SO.</summary>
    Private Shared ReadOnly azimut() As Double = {0, 0, -45, -90, -135, 180, 135, 90, 45}
    ''' <summary>Heating season of zones A to E as month*100+day, first and last day (DPR 412/93 art. 9); F has no limit.</summary>
    Private Shared ReadOnly inizioRisc() As Integer = {1215, 1201, 1115, 1101, 1015}
    Private Shared ReadOnly fineRisc() As Integer = {315, 331, 331, 415, 415}

    Private mSigla As String = ""
    Private mSiglaRif As String = ""
    Private mIDcomune As Integer
    Private mAlt As Integer
    Private mIndNorma As Byte = 1
    Private mIndGG As Byte
    Private mProv As String = ""
    Private mComune As String = ""
    Private mRegione As String = ""
    Private mZc As String = ""
    Private mLatGr, mLatMin, mLongGr, mLongMin As Integer
    Private mGGdpr As Double
    ' Data of the reference province for the chosen standard; Te16 holds the 2016 temperatures.
    Private altRif, gradT, TprogRif, TmaxRif, escRif As Double
    Private TeRif(12), pressRif(12), Hrif(12), vVentRif(12), Te16(12) As Double
    ' Results
    Private mGG, mTprog, mIms, mTme, mTmeRisc, mVventM As Double
    Private mDrisc As Integer
    Private mTe(12), mPress(12), mUrel(12), mVvent(12), mRisc(12) As Double
    Private mIrr(12, 9) As Double
    Private mTempOraEst(24) As Double
    Private mIrrOra(24, 8) As Double

#Region "Scelta della località"
    ''' <summary>Province code. Setting it loads the province (its capital's data), clears the municipality and makes the province its own reference.</summary>
    Public Property sigla() As String
        Get
            Return mSigla
        End Get
        Set(ByVal value As String)
            mSigla = value
            mSiglaRif = value
            mIDcomune = 0
            mComune = ""
            caricaProv()
            caricaClima()
            calcola()
        End Set
    End Property

    ''' <summary>Reference province of the climate data (the province itself or one of its confProv rows).</summary>
    Public Property siglaRif() As String
        Get
            Return mSiglaRif
        End Get
        Set(ByVal value As String)
            mSiglaRif = value
            caricaClima()
            calcola()
        End Set
    End Property

    ''' <summary>comuni.ID. Setting it loads the municipality: name, altitude, coordinates and DPR degree days.</summary>
    Public Property IDcomune() As Integer
        Get
            Return mIDcomune
        End Get
        Set(ByVal value As Integer)
            mIDcomune = value
            caricaComune()
            calcola()
        End Set
    End Property

    ''' <summary>Altitude in m a.s.l.; the monthly and design temperatures are corrected from the reference altitude.</summary>
    Public Property alt() As Integer
        Get
            Return mAlt
        End Get
        Set(ByVal value As Integer)
            mAlt = value
            calcola()
        End Set
    End Property

    ''' <summary>0 = UNI 10349:1994, 1 = UNI 10349:2016.</summary>
    Public Property indNorma() As Byte
        Get
            Return mIndNorma
        End Get
        Set(ByVal value As Byte)
            mIndNorma = value
            caricaClima()
            calcola()
        End Set
    End Property

    ''' <summary>Degree-day source: 0 = DPR 412/93 (by municipality), 1 = the monthly temperatures of UNI 10349:2016.</summary>
    Public Property indGG() As Byte
        Get
            Return mIndGG
        End Get
        Set(ByVal value As Byte)
            mIndGG = value
            calcola()
        End Set
    End Property
#End Region

#Region "Dati della località"
    Public ReadOnly Property prov() As String
        Get
            Return mProv
        End Get
    End Property
    ''' <summary>Municipality name; "" while none is chosen.</summary>
    Public ReadOnly Property comune() As String
        Get
            Return mComune
        End Get
    End Property
    Public ReadOnly Property regione() As String
        Get
            Return mRegione
        End Get
    End Property
    Public ReadOnly Property latGr() As Integer
        Get
            Return mLatGr
        End Get
    End Property
    Public ReadOnly Property latMin() As Integer
        Get
            Return mLatMin
        End Get
    End Property
    Public ReadOnly Property longGr() As Integer
        Get
            Return mLongGr
        End Get
    End Property
    Public ReadOnly Property longMin() As Integer
        Get
            Return mLongMin
        End Get
    End Property
    ''' <summary>Degree days, from the source indGG chooses.</summary>
    Public ReadOnly Property GG() As Double
        Get
            Return mGG
        End Get
    End Property
    ''' <summary>Climate zone A to F from GG.</summary>
    Public ReadOnly Property zc() As String
        Get
            Return mZc
        End Get
    End Property
    ''' <summary>Length of the heating season of the zone, days.</summary>
    Public ReadOnly Property dRisc() As Integer
        Get
            Return mDrisc
        End Get
    End Property
    ''' <summary>Winter design temperature, °C.</summary>
    Public ReadOnly Property Tprog() As Double
        Get
            Return mTprog
        End Get
    End Property
    ''' <summary>Mean irradiance on the horizontal of the month of maximum insolation, W/m².</summary>
    Public ReadOnly Property Ims() As Double
        Get
            Return mIms
        End Get
    End Property
    ''' <summary>Yearly mean temperature, °C.</summary>
    Public ReadOnly Property Tme() As Double
        Get
            Return mTme
        End Get
    End Property
    ''' <summary>Mean temperature of the heating season, °C.</summary>
    Public ReadOnly Property TmeRisc() As Double
        Get
            Return mTmeRisc
        End Get
    End Property
    ''' <summary>Yearly mean wind speed, m/s.</summary>
    Public ReadOnly Property vVentM() As Double
        Get
            Return mVventM
        End Get
    End Property
#End Region

#Region "Dati mensili e orari"
    ''' <summary>Monthly mean outdoor temperature, °C.</summary>
    Public ReadOnly Property Te(ByVal m As Integer) As Double
        Get
            Return mTe(m)
        End Get
    End Property
    ''' <summary>Monthly mean vapour pressure, Pa.</summary>
    Public ReadOnly Property press(ByVal m As Integer) As Double
        Get
            Return mPress(m)
        End Get
    End Property
    ''' <summary>Monthly mean relative humidity, as a fraction.</summary>
    Public ReadOnly Property Urel(ByVal m As Integer) As Double
        Get
            Return mUrel(m)
        End Get
    End Property
    ''' <summary>
    ''' Monthly mean daily irradiation, kWh/m²: o 0 horizontal, 1 to 8 vertical S, SE, E, NE, N, NO,
    ''' O, SO, 9 diffuse on the horizontal; 0 for a surface facing down (o below 0, a floor).
    ''' </summary>
    Public ReadOnly Property irr(ByVal m As Integer, ByVal o As Integer) As Double
        Get
            If o < 0 Then Return 0
            Return mIrr(m, o)
        End Get
    End Property
    ''' <summary>Monthly mean wind speed, m/s.</summary>
    Public ReadOnly Property vVent(ByVal m As Integer) As Double
        Get
            Return mVvent(m)
        End Get
    End Property
    ''' <summary>Days of month m inside the heating season (0 outside it).</summary>
    Public ReadOnly Property risc(ByVal m As Integer) As Double
        Get
            Return mRisc(m)
        End Get
    End Property
    ''' <summary>Hourly outdoor temperature of the summer design day, hours 0 to 24 (0 repeats 24), °C.</summary>
    Public ReadOnly Property tempOraEst(ByVal h As Integer) As Double
        Get
            Return mTempOraEst(h)
        End Get
    End Property
    ''' <summary>Irradiance at solar hour h (1 to 24) of the summer design day, W/m²; o as in irr (0 to 8, 0 facing down).</summary>
    Public ReadOnly Property irrOra(ByVal h As Integer, ByVal o As Integer) As Double
        Get
            If o < 0 Then Return 0
            Return mIrrOra(h, o)
        End Get
    End Property
#End Region

#Region "Lettura dal database"
    Private Sub caricaProv()
        Dim cmd As New SQLiteCommand("SELECT prov, regione, alt, latGr, latMin, longGr, longMin, GG FROM prov WHERE sigla = @sigla", anitIO.conn)
        cmd.Parameters.AddWithValue("@sigla", mSigla)
        Dim dtr As SQLiteDataReader = cmd.ExecuteReader
        mProv = "" : mRegione = "" : mAlt = 0 : mGGdpr = 0
        mLatGr = 0 : mLatMin = 0 : mLongGr = 0 : mLongMin = 0
        If dtr.Read Then
            mProv = dtr("prov").ToString
            mRegione = dtr("regione").ToString
            mAlt = CInt(dtr("alt"))
            mLatGr = CInt(dtr("latGr")) : mLatMin = CInt(dtr("latMin"))
            mLongGr = CInt(dtr("longGr")) : mLongMin = CInt(dtr("longMin"))
            mGGdpr = CDbl(dtr("GG"))
        End If
        dtr.Close()
    End Sub

    ''' <summary>Loads the municipality; an ID with no row keeps the province values.</summary>
    Private Sub caricaComune()
        Dim cmd As New SQLiteCommand("SELECT comune, alt, latGr, latMin, longGr, longMin, GG FROM comuni WHERE ID = @ID", anitIO.conn)
        cmd.Parameters.AddWithValue("@ID", mIDcomune)
        Dim dtr As SQLiteDataReader = cmd.ExecuteReader
        If dtr.Read Then
            mComune = dtr("comune").ToString
            mAlt = CInt(dtr("alt"))
            mLatGr = CInt(dtr("latGr")) : mLatMin = CInt(dtr("latMin"))
            mLongGr = CInt(dtr("longGr")) : mLongMin = CInt(dtr("longMin"))
            mGGdpr = CDbl(dtr("GG"))
        End If
        dtr.Close()
    End Sub

    ''' <summary>Loads the data of siglaRif for indNorma, and the 2016 temperatures used when indGG = 1.</summary>
    Private Sub caricaClima()
        Dim cmd As New SQLiteCommand("SELECT alt, gradT, Tprog, TmaxEst, escEst FROM climaProv WHERE norma = @norma AND sigla = @sigla", anitIO.conn)
        cmd.Parameters.AddWithValue("@norma", CInt(mIndNorma))
        cmd.Parameters.AddWithValue("@sigla", mSiglaRif)
        Dim dtr As SQLiteDataReader = cmd.ExecuteReader
        altRif = 0 : gradT = 0 : TprogRif = 0 : TmaxRif = 0 : escRif = 0
        If dtr.Read Then
            altRif = CDbl(dtr("alt"))
            gradT = CDbl(dtr("gradT"))
            TprogRif = CDbl(dtr("Tprog"))
            TmaxRif = CDbl(dtr("TmaxEst"))
            escRif = CDbl(dtr("escEst"))
        End If
        dtr.Close()
        Array.Clear(TeRif, 0, 13) : Array.Clear(pressRif, 0, 13) : Array.Clear(Hrif, 0, 13)
        Array.Clear(vVentRif, 0, 13) : Array.Clear(Te16, 0, 13)
        cmd.CommandText = "SELECT norma, mese, Te, press, H, vVent FROM climaMese WHERE sigla = @sigla AND (norma = @norma OR norma = 1)"
        dtr = cmd.ExecuteReader
        While dtr.Read
            Dim m As Integer = CInt(dtr("mese"))
            If CInt(dtr("norma")) = mIndNorma Then
                TeRif(m) = CDbl(dtr("Te"))
                pressRif(m) = CDbl(dtr("press"))
                Hrif(m) = CDbl(dtr("H"))
                vVentRif(m) = CDbl(dtr("vVent"))
            End If
            If CInt(dtr("norma")) = 1 Then Te16(m) = CDbl(dtr("Te"))
        End While
        dtr.Close()
    End Sub
#End Region

#Region "Calcolo"
    Private Sub calcola()
        Dim m, h, o As Integer
        ' UNI 10349: temperatures fall by gradT °C per metre above the reference altitude.
        Dim dT As Double = (mAlt - altRif) * gradT
        mTme = 0 : mVventM = 0
        For m = 1 To 12
            mTe(m) = TeRif(m) - dT
            ' The vapour pressure of the reference province, at most the saturation pressure.
            mPress(m) = Math.Min(pressRif(m), anitUtil.pressSat(mTe(m)))
            mUrel(m) = mPress(m) / anitUtil.pressSat(mTe(m))
            mVvent(m) = vVentRif(m)
            mTme += mTe(m) / 12
            mVventM += mVvent(m) / 12
        Next
        mTprog = TprogRif - dT

        ' Degree days: DPR 412/93, or the sum over the heating days of (20 - Te) with the 2016
        ' temperatures. The season depends on the zone and the zone on GG, so the zone is
        ' searched from the DPR one until it no longer changes.
        If mIndGG = 1 Then
            Dim z As String = zona(mGGdpr)
            For intI As Integer = 1 To 3
                mGG = 0
                For m = 1 To 12
                    mGG += giorniRisc(z, m) * Math.Max(0, 20 - (Te16(m) - dT))
                Next
                If zona(mGG) = z Then Exit For
                z = zona(mGG)
            Next
        Else
            mGG = mGGdpr
        End If
        mZc = zona(mGG)
        mDrisc = 0 : mTmeRisc = 0
        For m = 1 To 12
            mRisc(m) = giorniRisc(mZc, m)
            mDrisc += CInt(mRisc(m))
            mTmeRisc += mRisc(m) * mTe(m)
        Next
        mTmeRisc /= mDrisc

        ' Irradiation: the daily horizontal value split over the mean day of each month.
        Dim phi As Double = (mLatGr + mLatMin / 60) * Math.PI / 180
        Dim k(12) As Double
        Dim mMax As Integer = 7
        For m = 1 To 12
            Dim somma(9) As Double
            For intS As Integer = 0 To 239
                For o = 0 To 9
                    somma(o) += irrSole(giornoMedio(m), phi, Hrif(m) * 1000000.0, (intS + 0.5) / 10, o) / 10
                Next
            Next
            ' The hourly split integrates to the daily value only approximately: rescaled so the
            ' horizontal keeps the published value.
            If somma(0) > 0 Then k(m) = Hrif(m) / 3.6 / (somma(0) / 1000)
            For o = 0 To 9
                mIrr(m, o) = k(m) * somma(o) / 1000
            Next
            If Hrif(m) > Hrif(mMax) Then mMax = m
        Next
        mIms = Hrif(mMax) * 1000000.0 / 86400

        ' Summer design day: maximum temperature and daily range of the reference province, the
        ' mean day of the month of maximum insolation.
        For h = 1 To 24
            mTempOraEst(h) = TmaxRif - dT - fEsc(h) * escRif
            For o = 0 To 8
                mIrrOra(h, o) = k(mMax) * irrSole(giornoMedio(mMax), phi, Hrif(mMax) * 1000000.0, h, o)
            Next
        Next
        mTempOraEst(0) = mTempOraEst(24)
    End Sub

    ''' <summary>Zone of DPR 412/93 from the degree days.</summary>
    Private Shared Function zona(ByVal gg As Double) As String
        If gg <= 600 Then Return "A"
        If gg <= 900 Then Return "B"
        If gg <= 1400 Then Return "C"
        If gg <= 2100 Then Return "D"
        If gg <= 3000 Then Return "E"
        Return "F"
    End Function

    ''' <summary>Days of month m inside the heating season of zone z (zone F: the whole month).</summary>
    Private Shared Function giorniRisc(ByVal z As String, ByVal m As Integer) As Integer
        Dim iz As Integer = "ABCDE".IndexOf(z)
        If iz < 0 Then Return anitUtil.giorniMese(m)
        Dim n As Integer = 0
        For d As Integer = 1 To anitUtil.giorniMese(m)
            If m * 100 + d >= inizioRisc(iz) Or m * 100 + d <= fineRisc(iz) Then n += 1
        Next
        Return n
    End Function

    ''' <summary>
    ''' Irradiance in W/m² at solar time t (hours) of day n, latitude phi (rad), daily horizontal
    ''' irradiation H (J/m²), on orientation o as in irr. The diffuse part is Erbs's monthly
    ''' correlation, the hourly split Collares-Pereira and Rabl (global) and Liu and Jordan
    ''' (diffuse); vertical surfaces see half the sky and half the ground (reflectance 0.2).
    ''' </summary>
    Private Shared Function irrSole(ByVal n As Integer, ByVal phi As Double, ByVal H As Double, ByVal t As Double, ByVal o As Integer) As Double
        Dim decl As Double = 23.45 * Math.PI / 180 * Math.Sin(2 * Math.PI * (284 + n) / 365)
        Dim ws As Double = Math.Acos(-Math.Tan(phi) * Math.Tan(decl))
        Dim w As Double = (t - 12) * 15 * Math.PI / 180
        If Math.Abs(w) >= ws Then Return 0
        Dim H0 As Double = 86400 / Math.PI * 1367 * (1 + 0.033 * Math.Cos(2 * Math.PI * n / 365)) * _
            (Math.Cos(phi) * Math.Cos(decl) * Math.Sin(ws) + ws * Math.Sin(phi) * Math.Sin(decl))
        Dim KT As Double = H / H0
        Dim fd As Double
        If ws <= 81.4 * Math.PI / 180 Then
            fd = 1.391 - 3.56 * KT + 4.189 * KT ^ 2 - 2.137 * KT ^ 3
        Else
            fd = 1.311 - 3.022 * KT + 3.427 * KT ^ 2 - 1.821 * KT ^ 3
        End If
        Dim rd As Double = Math.PI / 24 * (Math.Cos(w) - Math.Cos(ws)) / (Math.Sin(ws) - ws * Math.Cos(ws))
        Dim rt As Double = rd * (0.409 + 0.5016 * Math.Sin(ws - Math.PI / 3) + (0.6609 - 0.4767 * Math.Sin(ws - Math.PI / 3)) * Math.Cos(w))
        Dim Itot As Double = rt * H / 3600
        Dim Id As Double = rd * fd * H / 3600
        If o = 0 Then Return Itot
        If o = 9 Then Return Id
        ' Sun direction (east, north, up) and the outward normal of the wall.
        Dim sEst As Double = -Math.Cos(decl) * Math.Sin(w)
        Dim sNord As Double = Math.Cos(phi) * Math.Sin(decl) - Math.Sin(phi) * Math.Cos(decl) * Math.Cos(w)
        Dim sAlto As Double = Math.Sin(phi) * Math.Sin(decl) + Math.Cos(phi) * Math.Cos(decl) * Math.Cos(w)
        Dim g As Double = azimut(o) * Math.PI / 180
        Dim cosInc As Double = -sEst * Math.Sin(g) - sNord * Math.Cos(g)
        Return Math.Max(0, Itot - Id) * Math.Max(0, cosInc) / sAlto + Id / 2 + 0.2 * Itot / 2
    End Function
#End Region
End Class
