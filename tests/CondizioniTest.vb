Imports it.anit.base
Imports Thermophon

''' <summary>
''' Conditions and checks on the climate of Milano from the application database
''' (UNI 10349:2016, zone E, heating 15 October to 15 April): interior conditions of UNI EN ISO
''' 13788, the mould verdict, the program's Glaser run, the ground U of a basement wall (UNI EN ISO 13370).
''' Expected values were worked by hand in python from the rows of src/DATI/anit_clima.sql.
''' </summary>
Public Class CondizioniTest
    ''' <summary>The climate of the province of Milano, loaded as frmClima loads it.</summary>
    Private Shared Function milano() As clsClima
        Dim c As New clsClima
        c.sigla = "MI"
        Return c
    End Function

    <Fact>
    Public Sub CondizioniInterneEMeseCriticoPerMetodo()
        ' MI 2016: Te 3.1, 5.1, 9.8, 14.1, 18.9, 23.2, 25.4, 24.6, 19.9, 14.6, 8.6, 3.7; pe 640, 640, 810, 1060, ...,
        ' 1340 (Oct), 930, 700 Pa. psat(θ) = 610.5·exp(17.269θ/(237.3 + θ)), θ(p) its inverse; Ti 20 °C.
        ' fRsi80(m) = (θ(Pi/0.8) - Te)/(Ti - Te); critical month: the heating month of largest fRsi;
        ' ResMin = 0.25/(1 - fRsiMax).
        App.ui(Sub()
                   Dim cs As New clsCondSup(milano())
                   ' Class 3: Pi = pe + 1.10·810·(1 - Te/20), Pi(Jan) = 640 + 891·0.845 = 1392.90 Pa, RH 1392.90/2337.0 = 0.59603;
                   ' fRsi80: Jan 0.72376, Dec 0.73617 (largest), ResMin80 = 0.94759; fRsi100 Dec 0.52525, ResMin100 0.52659.
                   cs.tipoCalcSup = 0 : cs.indClass = 3
                   Assert.Equal(0, cs.IndMese100)
                   cs.calcMesiCritici()
                   Assert.Equal(1392.895, cs.Pi(1), 0.001)
                   Assert.Equal(0.59603, cs.URi(1), 0.00001)
                   Assert.Equal(0.72376, cs.FattTemp80(1), 0.00001)
                   Assert.Equal(12, cs.IndMese80)
                   Assert.Equal(0.73617, cs.fRsiMax80, 0.00001)
                   Assert.Equal(0.94759, cs.ResMin80, 0.00001)
                   Assert.Equal(12, cs.IndMese100)
                   Assert.Equal(0.52659, cs.ResMin100, 0.00001)
                   ' Constant 20 °C, 65 %: Pi = 0.65·2337.0 = 1519.02 Pa; the coldest month is critical:
                   ' January fRsi80 0.80406, ResMin80 1.27593.
                   cs.tipoCalcSup = 1 : cs.Tint = 20 : cs.PhiI = 65
                   cs.calcMesiCritici()
                   Assert.Equal(1519.018, cs.Pi(7), 0.001)
                   Assert.Equal(1, cs.IndMese80)
                   Assert.Equal(0.80406, cs.fRsiMax80, 0.00001)
                   Assert.Equal(1.27593, cs.ResMin80, 0.00001)
                   ' Production 0.2 kg/h, 100 m³, n 0.5 1/h: Δp = 0.2/(0.5·100)·461.5·293.15 = 541.16 Pa, Pi(Jan) 1181.16;
                   ' October (Te 14.6, Pi 1881.16) needs θsi above Ti: fRsi80 1.01850 is the largest, ResMin80 = -13.511.
                   cs.tipoCalcSup = 2 : cs.G = 0.2 : cs.vol = 100 : cs.nConst = 1 : cs.ricAria = 0.5
                   cs.calcMesiCritici()
                   Assert.Equal(1181.155, cs.Pi(1), 0.001)
                   Assert.Equal(10, cs.IndMese80)
                   Assert.Equal(1.0185, cs.fRsiMax80, 0.00001)
                   Assert.Equal(-13.5114, cs.ResMin80, 0.0001)
               End Sub)
    End Sub

    <Fact>
    Public Sub VerificaMuffaSuperataNegativaOSenzaNumero()
        ' Class 3: ResMin80 0.94759 (above); wall A, 1/U = 1.04143, passes. Class 5: fRsiMax80 1.02138 > 1,
        ' ResMin80 -11.692 < 0: wall A fails. Vapour production with the volume still 0: Pi = pe + G/(n·0)·... is
        ' infinite and fRsi not a number, which must fail too.
        App.ui(Sub()
                   Dim buona As clsParete = StrutturaTest.pareteA(milano())
                   buona.verCondSup()
                   Assert.Equal(0, buona.bMuffaSup)
                   buona.condSup.indClass = 5
                   buona.verCondSup()
                   Assert.Equal(-11.6925, buona.condSup.ResMin80, 0.0001)
                   Assert.Equal(1, buona.bMuffaSup)
                   buona.condSup.tipoCalcSup = 2 : buona.condSup.vol = 0
                   buona.verCondSup()
                   Assert.Equal(1, buona.bMuffaSup)
               End Sub)
    End Sub

    <Fact>
    Public Sub GlaserSenzaCondensaEConSdVariabile()
        ' Class 3; the monthly Glaser of UNI EN ISO 13788 worked apart in python: wall A condenses in no month.
        ' Its masonry (R 0.833, cut in 4 sublayers) with a humidity-dependent Sd that stays at 2.25 m, its own
        ' μ·s, must give the same pressures: each sublayer takes a quarter of it.
        App.ui(Sub()
                   Dim a As clsParete = StrutturaTest.pareteA(milano())
                   Dim vap As New clsGlaser(a)
                   vap.calcCond()
                   Assert.False(a.bCond)
                   Dim b As clsParete = StrutturaTest.pareteA(milano())
                   b.materiali(1).mu = -1 : b.materiali(1).ur = {0, 100} : b.materiali(1).Sd = {2.25, 2.25}
                   Dim vapB As New clsGlaser(b)
                   vapB.calcCond()
                   For i As Integer = 0 To vap.interfacce.Count - 1
                       Assert.Equal(vap.interfacce(i).Press(1), vapB.interfacce(i).Press(1), 6)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TrasmittanzaControTerraDellaPareteInterrata()
        ' UNI EN ISO 13370, sand λ 2.0, A 100 m², P 40 m, w 0.3 m: B' = 100/20 = 5 m.
        ' Basement wall z 2.5 m: concrete 0.3 (λ 2.0), XPS 0.06 (λ 0.035), Rw = 1.86429, dw = λ(0.13 + Rw + 0.04) = 4.06857;
        ' basement floor Upav 0.5: dt = 0.3 + 2/0.5 = 4.3 > dw, so dw takes its place:
        ' U = 2λ/(πz)·(1 + 0.5·dw/(dw + z))·ln(z/dw + 1) = 0.31951.
        App.ui(Sub()
                   Dim muro As New clsParete(milano())
                   muro.bSupE = 2
                   muro.materiali.Add(StrutturaTest.strato("CLS", 0.3, 2400, 2.0, 1000, 100))
                   muro.materiali.Add(StrutturaTest.strato("ISO", 0.06, 35, 0.035, 1450, 150))
                   muro.calcTot()
                   Dim ct As clsControTerra = muro.condSup.controTerra
                   ct.tipoTerr = 2 : ct.area = 100 : ct.P = 40 : ct.spess = 0.3 : ct.z = 2.5 : ct.Upav = 0.5
                   Assert.Equal(0.31951, ct.U(muro.orient), 0.00001)
               End Sub)
    End Sub
End Class
