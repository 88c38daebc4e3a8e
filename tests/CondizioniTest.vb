Imports it.anit.base
Imports Thermophon

''' <summary>
''' Conditions and checks (issue 5) on the climate of Milano from the application database
''' (UNI 10349:2016, zone E, heating 15 October to 15 April): interior conditions of UNI EN ISO
''' 13788, the mould verdict, the program's Glaser run and drying time, ground U of UNI EN ISO 13370.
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
    Public Sub VerificaMuffaParetiBuonaEScarsa()
        ' Class 3: ResMin80 0.94759 (above). Wall A: 1/U = 1.04143 passes. 100 mm concrete (λ 2.0):
        ' 1/U = 0.13 + 0.05 + 0.04 = 0.22 fails. Class 5: fRsiMax80 1.02138 > 1, ResMin80 -11.692 < 0: wall A fails too.
        App.ui(Sub()
                   Dim cl As clsClima = milano()
                   Dim buona As clsParete = StrutturaTest.pareteA(cl)
                   buona.verCondSup()
                   Assert.Equal(0, buona.bMuffaSup)
                   Dim scarsa As clsParete = StrutturaTest.parete(cl, StrutturaTest.strato("CLS", 0.1, 2400, 2.0, 1000, 100))
                   scarsa.verCondSup()
                   Assert.Equal(1, scarsa.bMuffaSup)
                   buona.condSup.indClass = 5
                   buona.verCondSup()
                   Assert.Equal(-11.6925, buona.condSup.ResMin80, 0.0001)
                   Assert.Equal(1, buona.bMuffaSup)
               End Sub)
    End Sub

    <Fact>
    Public Sub GlaserConESenzaCondensa()
        ' Class 3 on both walls; the monthly Glaser of UNI EN ISO 13788 worked apart in python: layers with
        ' R > 0.25 split into equal sublayers, θ by U·(Ti - Te) through Rse and each sublayer, the vapour
        ' pressure the lower convex hull of (ΣSd, psat) from pe to Pi with wet planes held at psat,
        ' g = δ0·(Δp/Sd inside - Δp/Sd outside)·86400·days, δ0 = 1.87e-10 kg/msPa (the program's), from October.
        App.ui(Sub()
                   Dim cl As clsClima = milano()
                   ' Wall A: no month condenses.
                   Dim a As clsParete = StrutturaTest.pareteA(cl)
                   Dim vap As New clsGlaser(a)
                   vap.calcCond()
                   Assert.False(a.bCond)
                   ' Wall B: masonry 250 mm (λ 0.3, mu 9) outside, mineral wool 60 mm (λ 0.04, mu 1), plaster 15 mm (mu 10):
                   ' condensation on the masonry from December, 0.49606, 0.97942 (January, the most), 0.97653, 0.18437 kg/m²,
                   ' dry in April and so at the end of September.
                   Dim b As clsParete = StrutturaTest.parete(cl, StrutturaTest.strato("MUR", 0.25, 800, 0.3, 840, 9), StrutturaTest.strato("ISO", 0.06, 30, 0.04, 1030, 1), StrutturaTest.strato("INT", 0.015, 1400, 0.7, 1000, 10))
                   vap = New clsGlaser(b)
                   vap.calcCond()
                   Assert.True(b.bCond)
                   Assert.Equal(0.97942, vap.MaMax, 0.00001)
                   Assert.True(vap.bAnno)
               End Sub)
    End Sub

    <Fact>
    Public Sub TrasmittanzaControTerraPavimentoEParete()
        ' UNI EN ISO 13370, sand λ 2.0, A 100 m², P 40 m, w 0.3 m: B' = 100/20 = 5 m.
        ' Floor (Rsi 0.17, Rse 0.04): screed 0.05 (λ 1.4), XPS 0.06 (λ 0.035), slab 0.2 (λ 2.0), Rf = 1.85;
        ' dt = w + λ(Rsi + Rf + Rse) = 0.3 + 2·2.06 = 4.42 < B': U = 2λ/(πB' + dt)·ln(πB'/dt + 1) = 0.30127.
        ' Basement wall z 2.5 m: concrete 0.3 (λ 2.0), XPS 0.06 (λ 0.035), Rw = 1.86429, dw = λ(0.13 + Rw + 0.04) = 4.06857;
        ' basement floor Upav 0.5: dt = 0.3 + 2/0.5 = 4.3 > dw, so dw takes its place:
        ' U = 2λ/(πz)·(1 + 0.5·dw/(dw + z))·ln(z/dw + 1) = 0.31951.
        App.ui(Sub()
                   Dim cl As clsClima = milano()
                   Dim pav As New clsParete(cl)
                   pav.orient = -1 : pav.bSupE = 2
                   pav.materiali.Add(StrutturaTest.strato("INT", 0.05, 2000, 1.4, 1000, 50))
                   pav.materiali.Add(StrutturaTest.strato("ISO", 0.06, 35, 0.035, 1450, 150))
                   pav.materiali.Add(StrutturaTest.strato("CLS", 0.2, 2400, 2.0, 1000, 100))
                   pav.calcTot()
                   Dim ct As clsControTerra = pav.condSup.controTerra
                   ct.tipoTerr = 2 : ct.area = 100 : ct.P = 40 : ct.spess = 0.3
                   Assert.Equal(5, ct.B, 9)
                   Assert.Equal(4.42, ct.dt, 0.00001)
                   Assert.Equal(0.30127, ct.U(pav.orient), 0.00001)

                   Dim muro As New clsParete(cl)
                   muro.bSupE = 2
                   muro.materiali.Add(StrutturaTest.strato("CLS", 0.3, 2400, 2.0, 1000, 100))
                   muro.materiali.Add(StrutturaTest.strato("ISO", 0.06, 35, 0.035, 1450, 150))
                   muro.calcTot()
                   ct = muro.condSup.controTerra
                   ct.tipoTerr = 2 : ct.area = 100 : ct.P = 40 : ct.spess = 0.3 : ct.z = 2.5 : ct.Upav = 0.5
                   Assert.Equal(0.31951, ct.U(muro.orient), 0.00001)
               End Sub)
    End Sub
End Class
