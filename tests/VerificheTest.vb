Imports it.anit.base
Imports Thermophon

''' <summary>
''' The checks of a structure as a user reaches them, through the check nodes the tree gives a
''' structure with layers: mould risk (frmFattTemp), interstitial condensation (frmPress, frmCond),
''' drying time (frmAsciug) and the summer check (frmTempest). Climate of Milano, UNI 10349:2016
''' (src/DATI/anit_clima.sql): Te 3.1, 5.1, 9.8, 14.1, 18.9, 23.2, 25.4, 24.6, 19.9, 14.6, 8.6, 3.7 °C,
''' pe 640, 640, 810, 1060, 1440, 1840, 2040, 2040, 1720, 1340, 930, 700 Pa, heating October to April.
''' </summary>
Public Class VerificheTest
    Friend Shared Function strato(ByVal cat As String, ByVal s As Double, ByVal rho As Double, ByVal l As Double, ByVal c As Double, ByVal mu As Double) As clsMateriale
        Return New clsMateriale With {.cat = cat, .descr = cat, .spess = s, .rho = rho, .lambda = l, .C = c, .mu = mu}
    End Function

    ''' <summary>New project on Milano; an outside wall (frmPosiz position 4: Rse 0.04, Rsi 0.13, its own
    ''' class 3 conditions) added in frmPareti with these layers, outside first, and its editor opened
    ''' from the tree, which gives the structure its check nodes. Returns the structure's node.</summary>
    Friend Shared Function struttura(ByVal ParamArray strati() As clsMateriale) As TreeNode
        Return struttura(4, strati)
    End Function

    ''' <summary>The same, for a structure of frmPosiz position pos.</summary>
    Friend Shared Function struttura(ByVal pos As Integer, ByVal ParamArray strati() As clsMateriale) As TreeNode
        App.risposta = DialogResult.No : App.main.mnuItemNuovo.PerformClick() : App.risposta = DialogResult.Cancel
        App.azioni.Clear()
        modPan.prog.clima.sigla = "MI"
        modPan.prog.clima.IDcomune = 5
        modPan.prog.condInt.calcMesiCritici()
        Dim pareti As TreeNode = App.main.trvProg.Nodes(0).Nodes("ndPareti")
        App.clic(pareti)
        App.quando(Of frmPosiz)(Sub(p) GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(p.Controls.Find("lblPos" & pos, True)(0), {EventArgs.Empty}))
        Thermophon.My.MyProject.Forms.frmPareti.btnAgg.PerformClick()
        modPan.prog.pareti(0).materiali.AddRange(strati)
        Thermophon.My.MyProject.Forms.frmParete = Nothing ' a fresh editor, as at the program's start
        App.clic(pareti.Nodes(0))
        Return pareti.Nodes(0)
    End Function

    ''' <summary>A click on the structure's check node of this text.</summary>
    Friend Shared Sub verifica(ByVal nd As TreeNode, ByVal testo As String)
        App.clic(nd.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = testo))
    End Sub

    ''' <summary>Membrane 4 mm (λ 0.17, μ 2500: Sd 10 m), EPS 80 mm (λ 0.035, μ 60: Sd 4.8 m), plaster 15 mm (λ 0.7, μ 10).</summary>
    Friend Shared Function pareteConGuaina() As TreeNode
        Return struttura(strato("IMP", 0.004, 1100, 0.17, 1000, 2500), strato("ISO", 0.08, 25, 0.035, 1450, 60), strato("INT", 0.015, 1400, 0.7, 1000, 10))
    End Function

    <Fact>
    Public Sub RischioMuffaParetePoveraEDatiDiProgetto()
        ' Concrete 100 mm (λ 2.0): 1/U = 0.04 + 0.05 + 0.13 = 0.220. psat(θ) = 610.5·exp(17.269θ/(237.3 + θ)), θ(p) its
        ' inverse, fRsi = (θ(Pi/0.8) - Te)/(20 - Te) largest over the heating months, ResMin = 0.25/(1 - fRsi).
        ' Own class 3: Pi = pe + 1.1·810·(1 - Te/20); December: 700 + 891·0.815 = 1426.17 Pa, θ(1782.7) = 15.699,
        ' fRsi = 11.999/16.3 = 0.73617, ResMin 0.948 > 0.220: fails.
        ' Project's constant 20 °C, 40 %: Pi = 0.4·2336.95 = 934.78 Pa, θ(1168.48) = 9.2690; January (Te 3.1) is
        ' critical: fRsi = 6.1690/16.9 = 0.36503, ResMin 0.394 > 0.220: fails still.
        App.ui(Sub()
                   verifica(struttura(strato("CLS", 0.1, 2400, 2.0, 1000, 100)), "Rischio muffa")
                   Dim f As frmFattTemp = Thermophon.My.MyProject.Forms.frmFattTemp
                   Dim par As clsParete = modPan.prog.pareti(0)
                   Assert.Equal({"0.220", "0.948", "Dicembre"}, {f.lblR.Text, f.lblRmin80.Text, f.lblMese80.Text})
                   Assert.Equal(Color.Red, f.lblRmin80.BackColor)
                   Assert.Equal(1, par.bMuffaSup) ' frmPareti's failed mould icon

                   modPan.prog.condInt.tipoCalcSup = 1
                   modPan.prog.condInt.PhiI = 40
                   f.chkBdefault.Checked = True
                   Assert.True(f.rbtDati1.Checked)
                   Assert.False(f.fraCostanti.Enabled)
                   Assert.Equal({"20", "40", "0.394", "Gennaio"}, {f.txtTempInt.Text, f.txtUmid.Text, f.lblRmin80.Text, f.lblMese80.Text})
                   Assert.Equal(Color.Red, f.lblRmin80.BackColor)
                   Assert.Equal(40.0, par.condSup.PhiI)
                   Assert.Equal({1, 1}, {CInt(par.condSup.bDefault), CInt(par.bMuffaSup)})
               End Sub)
    End Sub

    <Fact>
    Public Sub CondensaInterstizialeMesiEScelteDellaRelazione()
        ' Glaser (UNI EN ISO 13788) worked apart in python: U = 1/(0.04 + 0.023529 + 2.285714 + 0.021429 + 0.13) = 0.39989;
        ' planes by ΣR from the outside air, layers with R > 0.25 cut in Fix(R/0.25) + 1 equal parts, θ = Te + ΣR·U·(20 - Te);
        ' class 3 inside; from October the vapour pressure is the lower convex hull of (ΣSd, psat) from pe to Pi with
        ' wet planes held at psat; g = 1.87e-10·(Δp/Sd inside - Δp/Sd outside)·86400·days (the program's δ0).
        ' Only the membrane/EPS plane condenses: November to February 0.01915, 0.05541, 0.05405, 0.02495 kg/m²
        ' (0.15356 by February), March to May evaporate -0.01788, -0.05680, -0.10793: dry in May,
        ' 31·(0.07887 - 0.10793)/(-0.10793) = 8.3 days before the month's end.
        Dim moti As Integer
        Dim conta As EventHandler = Sub() moti += 1
        Try
            App.ui(Sub()
                       verifica(pareteConGuaina(), "Condensa interstiziale")
                       Dim f As frmPress = Thermophon.My.MyProject.Forms.frmPress
                       Dim par As clsParete = modPan.prog.pareti(0)
                       Dim mesi = Function() Enumerable.Range(1, 12).Where(Function(m) CType(f.frmMesi.Controls("chkMese" & m), CheckBox).Checked).ToArray
                       Dim grafici = Function() Enumerable.Range(1, 12).Where(Function(m) par.bGrafMese(m) = 1).ToArray
                       Assert.True(par.bCond)
                       Assert.True(f.btnCond.Enabled)
                       Assert.Equal({1, 2, 3, 4, 5, 11, 12}, mesi())
                       Assert.Equal(mesi(), grafici())
                       ' The user leaves March out of the report and adds July.
                       CType(f.frmMesi.Controls("chkMese3"), CheckBox).Checked = False
                       CType(f.frmMesi.Controls("chkMese7"), CheckBox).Checked = True
                       Assert.Equal({1, 2, 4, 5, 7, 11, 12}, grafici())
                       ' Layers split at R 0.25 give 1 + 1 + 10 + 1 = 13 interfaces, one column each; unsplit, 4.
                       Assert.Equal(13, f.grdPress.ColumnCount)
                       f.chkSuddiv.Checked = False
                       Assert.Equal(4, f.grdPress.ColumnCount)
                       f.chkSuddiv.Checked = True

                       f.btnCond.PerformClick()
                       Dim c As frmCond = Thermophon.My.MyProject.Forms.frmCond
                       Dim g As DataGridView = c.grdCond
                       Assert.Equal({0, 1, 1, 1, 1, -1, -1, -1, 0, 0, 0, 0}, Enumerable.Range(0, 12).Select(Function(r) Math.Sign(CDbl(g.Rows(r).Cells("Interfaccia2").Value))).ToArray)
                       Assert.Equal(0.15356, CDbl(g.Rows(4).Cells("CondAcc2").Value), 5)
                       Assert.Equal(0.0, CDbl(g.Rows(7).Cells("CondAcc2").Value))
                       Assert.Equal("8", CStr(g.Rows(7).Cells("Giorni2").Value))
                       AddHandler c.SizeChanged, conta
                   End Sub)
            ' Shown, frmCond keeps its size while the program waits for the user: a form that keeps resizing
            ' floods the message queue, and an Application.DoEvents (modIO.salvaProg's, on Salva) never returns.
            Threading.Thread.Sleep(300)
        Finally
            App.ui(Sub()
                       RemoveHandler Thermophon.My.MyProject.Forms.frmCond.SizeChanged, conta
                       Thermophon.My.MyProject.Forms.frmCond.cmdIndietro.PerformClick()
                   End Sub)
        End Try
        Assert.Equal(0, moti)
    End Sub

    <Fact>
    Public Sub TempoDiAsciugaturaDelloStratoBagnato()
        ' Plaster 15 mm (λ 0.9, μ 20), masonry 250 mm (λ 0.3, μ 20), plaster 15 mm (λ 0.7, μ 10). 1 kg/m² at the middle
        ' of the masonry (cut in 2·(Fix(0.8333/0.5) + 1) = 4 halves), Glaser as above from October: it leaves
        ' 0.82352, 0.68671, 0.59532, 0.49737, 0.36147, 0.14073 kg/m² and is gone in April, the 7th month.
        App.ui(Sub()
                   verifica(struttura(strato("INT", 0.015, 1800, 0.9, 1000, 20), strato("MUR", 0.25, 800, 0.3, 840, 20), strato("INT", 0.015, 1400, 0.7, 1000, 10)), "Tempo di asciugatura")
                   Dim f As frmAsciug = Thermophon.My.MyProject.Forms.frmAsciug
                   f.cboStrati.SelectedIndex = 1
                   Assert.Equal("Tempo di asciugatura: 7 mesi", f.lblTempo.Text)
                   Assert.Equal(Color.LightGreen, f.lblTempo.BackColor)
                   Assert.Equal(2, modPan.prog.pareti(0).indBagnato)
                   Assert.Equal(0.82352, CDbl(f.grdCond.Rows(0).Cells("CondAcc4").Value), 5)
               End Sub)
    End Sub

    <Fact>
    Public Sub VerificaEstivaColoreOrientamentoESole()
        ' Noon (row 12) of the design day: θe = Tmax - 0.23·range = 33.0 - 0.23·11.0 = 30.47 °C. Irradiance worked apart in
        ' python for Milano (45°28'), 17 July (day 198, July's H 23.1 MJ/m²): Erbs's monthly diffuse fraction,
        ' Collares-Pereira and Rabl, Liu and Jordan, the sun's altitude and azimuth, half sky and ground (ρ 0.2), the
        ' hours scaled to H: south 425.33, east 199.82 W/m². θse = θe + α·I/he, he = 13.5 W/m²K (clsTempEst):
        ' south α 0.6: 30.47 + 0.6·425.33/13.5 = 49.37; dark α 0.9: 58.83; east 30.47 + 0.9·199.82/13.5 = 43.79; no sun 30.47.
        ' A floor over the outside air (position 13) faces down and gets no sun, even with the sun on: 30.47.
        App.ui(Sub()
                   verifica(struttura(strato("MUR", 0.25, 800, 0.3, 840, 9)), "Verifiche estive")
                   Dim f As frmTempest = Thermophon.My.MyProject.Forms.frmTempest
                   Dim mezzodi = Function() Enumerable.Range(0, 3).Select(Function(c) CStr(f.grdTE.Rows(11).Cells(c).Value)).ToArray
                   Assert.Equal({"30.47", "425.3", "49.37"}, mezzodi())
                   f.rbtColScuro.PerformClick()
                   Assert.Equal({"30.47", "425.3", "58.83"}, mezzodi())
                   f.rbtOrientE.PerformClick()
                   Assert.Equal({"30.47", "199.8", "43.79"}, mezzodi())
                   f.chkIrr.Checked = True
                   Assert.Equal({"30.47", "0.0", "30.47"}, mezzodi())
                   f.chkIrr.Checked = False
                   verifica(struttura(13, strato("MUR", 0.25, 800, 0.3, 840, 9)), "Verifiche estive")
                   Assert.Equal({"30.47", "0.0", "30.47"}, mezzodi())
               End Sub)
    End Sub
End Class
