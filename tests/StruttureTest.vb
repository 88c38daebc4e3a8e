Imports it.anit.base
Imports Thermophon

''' <summary>
''' The structure screens as a user reaches them: the list (frmPareti, frmPosiz), the editor
''' (frmParete), ground contact (frmControTerra), the user materials (frmArchMat, frmConvLambda)
''' and the archive (frmApriPar). Dialogs are answered through App.quando.
''' </summary>
Public Class StruttureTest
    ''' <summary>
    ''' The project's root node in the main tree, read anew on every use rather than cached; the
    ''' tests reach the structure list under it through the key "ndPareti".
    ''' </summary>
    Private Shared ReadOnly Property nd As TreeNode
        Get
            Return App.main.trvProg.Nodes(0)
        End Get
    End Property

    ''' <summary>Raises a control's protected On... event method, as the user's click or key would.</summary>
    Private Shared Sub evento(ByVal c As Control, ByVal nome As String, ByVal e As EventArgs)
        ' The protected On... method is looked up by name on the control's runtime type, with
        ' instance and non-public flags, and invoked with the single event argument. If the name
        ' is misspelled, GetMethod returns Nothing and the Invoke call fails with a
        ' NullReferenceException.
        c.GetType.GetMethod(nome, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' The helper takes the row before the column, but DataGridViewCellEventArgs takes the column
    ''' first. So cella(g, 0, 7) clicks column 7 of row 0.
    ''' </summary>
    Private Shared Sub cella(ByVal g As DataGridView, ByVal r As Integer, ByVal c As Integer)
        evento(g, "OnCellClick", New DataGridViewCellEventArgs(c, r))
    End Sub

    ''' <summary>
    ''' The text is set first and Enter is then raised as a key-up, because the forms update their
    ''' derived fields on key-up. For example, after txtC gets "0,25", txtCJ reads "1047" in
    ''' MaterialeUtenteInArchivioEInParete.
    ''' </summary>
    Private Shared Sub digita(ByVal t As TextBox, ByVal s As String)
        t.Text = s
        evento(t, "OnKeyUp", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Returns the index of the first row whose cell in column col equals testo exactly. First
    ''' throws when no row matches, so a missing catalog or archive entry fails the test right here.
    ''' </summary>
    Private Shared Function riga(ByVal g As DataGridView, ByVal col As Integer, ByVal testo As String) As Integer
        Return g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).Value) = testo).Index
    End Function

    ''' <summary>VerificheTest.struttura's structure of frmPosiz position pos with these layers; its editor.</summary>
    Private Shared Function parete(ByVal pos As Integer, ByVal ParamArray strati() As clsMateriale) As frmParete
        ' Starts a new Milano project, adds a structure at this frmPosiz position with the given
        ' layers, and opens the editor from the tree.
        VerificheTest.struttura(pos, strati)
        ' VerificheTest.struttura sets frmParete to Nothing before the tree click, so this default
        ' instance is the freshly built editor.
        Return Thermophon.My.MyProject.Forms.frmParete
    End Function

    ''' <summary>
    ''' The description repeats the category and μ is fixed at 10, and c defaults to 1000 J/kgK.
    ''' Only the thermal columns matter to the U values checked here.
    ''' </summary>
    Private Shared Function strato(ByVal cat As String, ByVal s As Double, ByVal rho As Double, ByVal l As Double, Optional ByVal c As Double = 1000) As clsMateriale
        Return New clsMateriale With {.cat = cat, .descr = cat, .spess = s, .rho = rho, .lambda = l, .C = c, .mu = 10}
    End Function

    <Fact>
    Public Sub ElencoAggiungeDuplicaEliminaStrutture()
        ' Position 4: orient 1, bSupE 4, an outside wall (Rsi 0.13, Rse 0.04). Layers of wall A:
        ' plaster 0.015 (1800, 0.9, 1000), masonry 0.25 (800, 0.3, 840), plaster 0.015 (1400, 0.7, 1000).
        ' U = 1/(0.04 + 0.016667 + 0.833333 + 0.021429 + 0.13) = 0.960219. UNI EN ISO 13786 (python,
        ' cmath): layer Z = [[cosh k, -δ/2λ (1-i) sinh k], [-λ/δ (1+i) sinh k, cosh k]], k = (1+i) d/δ,
        ' δ = sqrt(λT/πρc), T = 86400; Z = Zse·Z1·Z2·Z3·Zsi, Yie = 1/|Z12| = 0.44382 (summer the same for a wall).
        App.ui(Sub()
                   ' Wall A at position 4, the outside wall whose U and Yie are worked out above.
                   parete(4, strato("INT", 0.015, 1800, 0.9), strato("MUR", 0.25, 800, 0.3, 840), strato("INT", 0.015, 1400, 0.7))
                   ' Clicking the list node opens frmPareti, whose grid grdPareti has one row per
                   ' structure.
                   App.clic(nd.Nodes("ndPareti"))
                   Dim g As DataGridView = Thermophon.My.MyProject.Forms.frmPareti.grdPareti
                   Assert.Empty(App.azioni)
                   ' Columns 0 to 3 show the position's description, the structure's name, U and
                   ' Yie, both to three decimals: 0.960219 gives "0.960" and 0.44382 gives
                   ' "0.444".
                   Assert.Equal({"Parete esterna", "Nuova stratigrafia", "0.960", "0.444"}, {CStr(g(0, 0).Value), CStr(g(1, 0).Value), CStr(g(2, 0).Value), CStr(g(3, 0).Value)})

                   ' Column 7 of row 0 duplicates the structure. The copy gets its own grid row
                   ' with the same U and Yie, and its own tree node.
                   cella(g, 0, 7)
                   Assert.Equal(2, modPan.prog.pareti.Count)
                   Assert.Equal({"0.960", "0.444"}, {CStr(g(2, 1).Value), CStr(g(3, 1).Value)})
                   Assert.Equal(2, nd.Nodes("ndPareti").Nodes.Count)
                   Dim copia = modPan.prog.pareti(1)
                   ' The copy's layers are distinct objects from the original's, so editing one
                   ' structure's layers cannot change the other's.
                   Assert.NotSame(modPan.prog.pareti(0).materiali(0), copia.materiali(0))

                   App.messaggi.Clear()
                   ' Column 8 deletes after a yes/no question. With No, both structures stay.
                   App.risposta = DialogResult.No
                   cella(g, 0, 8)
                   Assert.Equal(2, modPan.prog.pareti.Count)
                   App.risposta = DialogResult.Yes
                   ' With Yes, row 0 goes, which is the original. Both questions show the same
                   ' name, because the copy keeps the original's description.
                   cella(g, 0, 8)
                   ' Cancel is put back as the standing answer, as VerificheTest.struttura also
                   ' leaves it.
                   App.risposta = DialogResult.Cancel
                   Assert.Equal({"Eliminare la struttura 'Nuova stratigrafia'?", "Eliminare la struttura 'Nuova stratigrafia'?"}, App.messaggi)
                   Assert.Same(copia, modPan.prog.pareti.Single)
                   Assert.Equal(1, g.RowCount)
                   Assert.Equal(1, nd.Nodes("ndPareti").Nodes.Count)
                   ' The one remaining node, the copy now at index 0 of pareti, carries Tag 1.
                   Assert.Equal(1, CInt(nd.Nodes("ndPareti").Nodes(0).Tag))
               End Sub)
    End Sub

    <Fact>
    Public Sub StratiDaiCataloghiERifiuti()
        ' EPS of UNI 10351 prosp. 2 (λ 0.037, ρ 20) 0.10 m, and 0.30 m of the UNI 10355 block
        ' masonry (R 1.10 for 0.30 m, 255 kg/m²), outside wall: U = 1/(0.04 + 0.1/0.037 + 1.10 + 0.13)
        ' = 1/3.972703 = 0.25172; thickness 0.400 m; mass 2 + 255 = 257 kg/m².
        App.ui(Sub()
                   ' An outside wall with no layers yet; the layers come from the editor's
                   ' catalogs.
                   Dim f = parete(4)
                   App.messaggi.Clear()
                   f.cboCat.SelectedIndex = 6 ' ISO
                   ' Add with no material picked is refused with "Selezionare il materiale".
                   f.btnAgg.PerformClick()
                   f.rbtDato10351n.Checked = True
                   cella(f.grdMat, riga(f.grdMat, 0, "Polistirene espanso sinterizzato (EPS)"), 0)
                   ' A zero thickness is refused with "Inserire spessore".
                   f.txtSpess.Text = "0"
                   f.btnAgg.PerformClick()
                   ' A decimal comma is accepted here, and a decimal point is accepted at 0.3
                   ' below.
                   f.txtSpess.Text = "0,1"
                   f.btnAgg.PerformClick()
                   f.cboCat.SelectedIndex = 9 ' MUR
                   f.rbtDato10355.Checked = True
                   cella(f.grdMat, riga(f.grdMat, 0, "Muratura di blocchi alveolati da 30 cm"), 0)
                   f.txtSpess.Text = "0.3"
                   f.btnAgg.PerformClick()
                   f.cboCat.SelectedIndex = 4 ' INA: the UNI EN ISO 6946 source comes checked
                   cella(f.grdMat, riga(f.grdMat, 0, "Intercapedine d'aria debolmente ventilata"), 0)
                   ' An emissivity of 1.2 is outside the open range 0 to 1 and is refused.
                   f.txtEpsEst.Text = "1.2"
                   f.btnAgg.PerformClick()
                   f.txtEpsEst.Text = "0.9"
                   ' With a valid emissivity, a vent area of 200 mm²/m is outside 500 to 1500 and
                   ' is refused. The air layer is never added, which leaves two layers.
                   f.txtAreaVent.Text = "200"
                   f.btnAgg.PerformClick()
                   Assert.Equal({"Selezionare il materiale", "Inserire spessore", "L'emissività deve essere maggiore di 0 e minore di 1",
                                 "L'area delle aperture deve essere maggiore di 500 e minore di 1500"}, App.messaggi)
                   Assert.Equal(2, modPan.prog.pareti(0).materiali.Count)
                   ' grdRis column 0 shows the thickness, 0.1 + 0.3 = 0.400. Row 1 shows the mass,
                   ' 20·0.1 + 255 = 257.00. Row 4 shows U, 0.25172 shown as "0.252".
                   Assert.Equal({"0.400", "257.00", "0.252"}, {CStr(f.grdRis(0, 0).Value), CStr(f.grdRis(0, 1).Value), CStr(f.grdRis(0, 4).Value)})
                   ' The inner surface row (after the two layers) has no layer to move up.
                   evento(f.grdStrati, "OnRowEnter", New DataGridViewCellEventArgs(1, 3))
                   Assert.False(f.btnSu.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ControTerraDelSolaioGiungeAllaStruttura()
        ' Position 14: floor (orient -1) on the ground (bSupE 2): Rsi 0.17, Rse 0; 0.30 m of λ 1.35:
        ' U = 1/(0.17 + 0.222222) = 2.5496. UNI EN ISO 13370, clay λ 1.5, P 40 m, A 100 m², w 0.30 m:
        ' B' = A/(P/2) = 5.00; dt = w + λ(Rsi + Rf + Rse) = 0.3 + 1.5·(0.17 + 0.222222 + 0.04) = 0.94833;
        ' dt < B': U = 2λ/(πB' + dt)·ln(πB'/dt + 1) = 3/16.65630·ln(17.56307) = 0.51617.
        App.ui(Sub()
                   ' A 0.30 m slab of λ 1.35 at position 14, a floor on the ground, using strato's
                   ' default c.
                   Dim f = parete(14, strato("CLS", 0.3, 2000, 1.35))
                   Dim ris As String() = Nothing
                   ' The ground dialog is answered when btnUterra opens it. Index 0 is clay (λ
                   ' 1.5), with P 40 m, A 100 m², w 0.3 m and the floor level at 0. Its labels are
                   ' read before OK closes it.
                   App.quando(Of frmControTerra)(Sub(t)
                                                     t.cboTerra.SelectedIndex = 0
                                                     t.txtP.Text = "40"
                                                     t.txtArea.Text = "100"
                                                     t.txtW.Text = "0.3"
                                                     t.txtZpav.Text = "0"
                                                     ris = {t.lblB.Text, t.lblDt.Text, t.lblUterra.Text}
                                                     t.btnOK.PerformClick()
                                                 End Sub)
                   f.btnUterra.PerformClick()
                   Assert.Empty(App.azioni)
                   ' B' is 5.00, dt 0.94833 is shown as "0.95", and U 0.51617 is shown as "0.516".
                   Assert.Equal({"5.00", "0.95", "0.516"}, ris)
                   ' The structure's own U, 2.5496 shown as "2.550", is untouched. The ground
                   ' result goes to lblUterra and to condSup.controTerra.
                   Assert.Equal("2.550", f.grdRis(0, 4).Value)
                   Assert.Equal("0.516", f.lblUterra.Text)
                   Assert.Equal(0.51617, modPan.prog.pareti(0).condSup.controTerra.U(-1), 5)
               End Sub)
    End Sub

    <Fact>
    Public Sub MaterialeUtenteInArchivioEInParete()
        ' Insulation 0.05 m, ρ 50, λ 0.04, μ 3, c 0.25 kcal/kgK = 0.25·4186.8 = 1046.7 J/kgK.
        ' As a layer of the outside wall: U = 1/(0.04 + 0.05/0.04 + 0.13) = 1/1.42 = 0.704.
        ' The archive is one of an older version, without the moisture columns, and holds a material whose
        ' design lambda 0.04 must survive the save that adds them.
        App.ui(Sub()
                   ' The user archive's materials table is rebuilt in the older layout. DROP TABLE
                   ' has no IF EXISTS, so SQLite raises an error if the table is not already
                   ' there.
                   Using cn As New SQLite.SQLiteConnection("Data Source=" & anitIO.percorsoUte & "/norvezaU.mdb")
                       cn.Open()
                       For Each sql As String In {"DROP TABLE materiali", "CREATE TABLE materiali (ID INT DEFAULT 0, cat VARCHAR(3), azienda VARCHAR(255) DEFAULT 'UTE', " &
                                                  "descr VARCHAR(255), spess DOUBLE DEFAULT 0, rho DOUBLE DEFAULT 0, lambda DOUBLE DEFAULT 0, c DOUBLE DEFAULT 0, mu DOUBLE DEFAULT 0, " &
                                                  "lambdaD DOUBLE DEFAULT 0, tipo INTEGER DEFAULT 0, Tprog DOUBLE DEFAULT 0, fT DOUBLE DEFAULT 0, rigDin DOUBLE DEFAULT 0, tipoIso BYTE DEFAULT 0)",
                                                  "INSERT INTO materiali (ID, cat, descr, lambdaD) VALUES (1, 'ISO', 'Sughero vecchio', 0.04)"}
                           Dim cmd As New SQLite.SQLiteCommand(sql, cn)
                           cmd.ExecuteNonQuery()
                       Next
                   End Using
                   Dim f = parete(4)
                   ' Now.Ticks makes the name unique across runs, so the row counts below find
                   ' only this material.
                   Dim nome = "Fibra di prova " & Now.Ticks
                   f.cboCat.SelectedIndex = 6 ' ISO, from the user's own materials
                   f.rbtDatoUte.Checked = True
                   Dim cJ As String = Nothing, elencati As Integer
                   App.quando(Of frmArchMat)(Sub(a)
                                                 a.cboCat.SelectedIndex = 6
                                                 a.txtDescr.Text = nome
                                                 digita(a.txtSpess, "0.05")
                                                 digita(a.txtRho, "50")
                                                 digita(a.txtLambda, "0.04")
                                                 digita(a.txtMu, "3")
                                                 ' The specific heat is typed in kcal/kgK with a
                                                 ' decimal comma. txtCJ converts it, 0.25·4186.8 =
                                                 ' 1046.7, shown as "1047".
                                                 digita(a.txtC, "0,25")
                                                 cJ = a.txtCJ.Text
                                                 a.btnSalva.PerformClick()
                                                 ' Column 1 holds the description. One row means
                                                 ' btnSalva stored the material once.
                                                 elencati = a.grdMat.Rows.Cast(Of DataGridViewRow).Count(Function(x) CStr(x.Cells(1).Value) = nome)
                                                 a.btnOK.PerformClick()
                                             End Sub)
                   f.btnArch.PerformClick()
                   Assert.Empty(App.azioni)
                   Assert.Equal("1047", cJ)
                   Assert.Equal(1, elencati)
                   Using cn As New SQLite.SQLiteConnection("Data Source=" & anitIO.percorsoUte & "/norvezaU.mdb")
                       cn.Open()
                       ' The save that adds the moisture columns must leave the old row's lambdaD
                       ' at 0.04.
                       Assert.Equal(0.04, CDbl(New SQLite.SQLiteCommand("SELECT lambdaD FROM materiali WHERE descr = 'Sughero vecchio'", cn).ExecuteScalar))
                   End Using
                   Dim r As Integer = riga(f.grdMat, 0, nome)
                   ' The editor's grid lists the new material with ρ to two decimals and λ to
                   ' three.
                   Assert.Equal({"50.00", "0.040"}, {CStr(f.grdMat(1, r).Value), CStr(f.grdMat(2, r).Value)})
                   cella(f.grdMat, r, 0)
                   f.btnAgg.PerformClick()
                   Dim m = modPan.prog.pareti(0).materiali.Single
                   ' C is stored in J/kgK and not rounded to "1047". Rounding to 6 places only
                   ' absorbs the floating error of 0.25·4186.8.
                   Assert.Equal({1046.7, 0.04, 50, 3, 0.05}, {Math.Round(m.C, 6), m.lambda, m.rho, m.mu, m.spess})
                   ' U = 1/(0.04 + 1.25 + 0.13) = 0.704.
                   Assert.Equal("0.704", f.grdRis(0, 4).Value)

                   App.quando(Of frmArchMat)(Sub(a)
                                                 a.cboCat.SelectedIndex = 6
                                                 Dim i As Integer = riga(a.grdMat, 1, nome)
                                                 cella(a.grdMat, i, 1)
                                                 ' Column 9 is the row's tick box. btnElim removes
                                                 ' the ticked rows after one question, answered Yes
                                                 ' here.
                                                 a.grdMat(9, i).Value = True
                                                 App.messaggi.Clear()
                                                 App.risposta = DialogResult.Yes
                                                 a.btnElim.PerformClick()
                                                 App.risposta = DialogResult.Cancel
                                                 elencati = a.grdMat.Rows.Cast(Of DataGridViewRow).Count(Function(x) CStr(x.Cells(1).Value) = nome)
                                                 a.btnOK.PerformClick()
                                             End Sub)
                   f.btnArch.PerformClick()
                   Assert.Empty(App.azioni)
                   Assert.Equal({"Eliminare gli elementi selezionati?"}, App.messaggi)
                   Assert.Equal(0, elencati)
                   ' After the archive closes, the editor's catalog list no longer shows the
                   ' deleted material.
                   Assert.DoesNotContain(nome, f.grdMat.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells(0).Value)))
               End Sub)
    End Sub

    <Fact>
    Public Sub LambdaDiProgettoTornaAllArchivio()
        ' Expanded cork (cboMat's 18th type), UNI EN ISO 10456 table 4: u(23 °C, 80 %) = 0.011 kg/kg,
        ' fu = 6. Declared λ 0.040 at 10 °C and 80 %: λ = 0.040·exp(fT·0)·exp(6·0.011) = 0.042729.
        App.ui(Sub()
                   Dim f = parete(4)
                   Dim lam As String = Nothing
                   App.quando(Of frmArchMat)(Sub(a)
                                                 a.cboCat.SelectedIndex = 6
                                                 ' btnLambda opens frmConvLambda on top of
                                                 ' frmArchMat, which is why its answer is queued
                                                 ' second. The converted λ is read once that dialog
                                                 ' has closed.
                                                 a.btnLambda.PerformClick()
                                                 lam = a.txtLambda.Text
                                                 a.btnOK.PerformClick()
                                             End Sub)
                   App.quando(Of frmConvLambda)(Sub(c)
                                                    ' Index 17 is the 18th material type, expanded cork
                                                    ' with fu 6 and u 0.011. At 10 °C no temperature
                                                    ' factor applies, so λ = 0.040·exp(0.066) =
                                                    ' 0.042729, read back as "0.0427".
                                                    c.cboMat.SelectedIndex = 17
                                                    c.txtLambdaD.Text = "0.040"
                                                    c.txtTprog.Text = "10"
                                                    c.txtUrProg.Text = "80"
                                                    c.btnIns.PerformClick()
                                                End Sub)
                   f.btnArch.PerformClick()
                   Assert.Empty(App.azioni)
                   Assert.Equal("0.0427", lam)
                   ' The default instance is dropped so that the next test opens the form with
                   ' empty texts.
                   Thermophon.My.MyProject.Forms.frmConvLambda = Nothing ' its typed texts would stay
               End Sub)
    End Sub

    <Fact>
    Public Sub StrutturaDaArchivioUtenteEDalCatalogo()
        ' User wall: 0.25 m of λ 0.5 and 0.015 m of λ 0.7: U = 1/(0.04 + 0.5 + 0.021429 + 0.13) = 1.44628.
        ' UNI TR 11552 stone wall: 0.02/0.9 + 0.50/1.5 + 0.02/0.7 = 0.384127, U = 1/(0.554127) = 1.80464.
        App.ui(Sub()
                   parete(4, strato("MUR", 0.25, 1000, 0.5), strato("INT", 0.015, 1400, 0.7))
                   Dim nome = "Muro archivio " & Now.Ticks
                   ' A unique name, so the archive filter below finds only this wall.
                   modPan.prog.pareti(0).descr = nome
                   App.clic(nd.Nodes("ndPareti"))
                   Dim fp As frmPareti = Thermophon.My.MyProject.Forms.frmPareti
                   App.messaggi.Clear()
                   ' Column 9 of the list saves the structure into the user archive and confirms
                   ' with one message.
                   cella(fp.grdPareti, 0, 9)
                   Assert.Equal({"Salvataggio effettuato"}, App.messaggi)

                   Dim trovate, strati As Integer
                   App.quando(Of frmApriPar)(Sub(a)
                                                 ' rbtDBute searches the user archive, orientation 1
                                                 ' keeps only walls, and the filter is the unique
                                                 ' name. The one match has two layers, and opening it
                                                 ' adds it as the project's second structure with U
                                                 ' 1.44628.
                                                 a.rbtDBute.Checked = True
                                                 a.cboOrient.SelectedIndex = 1 ' Pareti
                                                 a.txtFiltro.Text = nome
                                                 trovate = a.grdPar.RowCount
                                                 cella(a.grdPar, 0, 0)
                                                 strati = a.grdMat.RowCount
                                                 a.btnApri.PerformClick()
                                             End Sub)
                   fp.frmArch.PerformClick()
                   Assert.Equal({1, 2}, {trovate, strati})
                   Assert.Equal(2, modPan.prog.pareti.Count)
                   Assert.Equal(nome, modPan.prog.pareti(1).descr)
                   Assert.Equal(1.44628, modPan.prog.pareti(1).U, 5)

                   App.quando(Of frmApriPar)(Sub(a)
                                                 ' rbtDBtr searches the UNI TR 11552 catalog over all
                                                 ' orientations. "pietrame" matches one structure of
                                                 ' three layers.
                                                 a.rbtDBtr.Checked = True
                                                 a.cboOrient.SelectedIndex = 3 ' Tutti gli elementi
                                                 a.txtFiltro.Text = "pietrame"
                                                 trovate = a.grdPar.RowCount
                                                 cella(a.grdPar, 0, 0)
                                                 strati = a.grdMat.RowCount
                                                 a.btnApri.PerformClick()
                                             End Sub)
                   fp.frmArch.PerformClick()
                   Assert.Empty(App.azioni)
                   Assert.Equal({1, 3}, {trovate, strati})
                   Assert.Equal(3, modPan.prog.pareti.Count)
                   Assert.Equal("Muratura in pietrame e malta (50 cm), intonacata sulle due facce", modPan.prog.pareti(2).descr)
                   ' Row 2 of grdPareti is the stone wall, whose U of 1.80464 is shown as "1.805".
                   Assert.Equal("1.805", fp.grdPareti(2, 2).Value)
                   Assert.Equal(3, nd.Nodes("ndPareti").Nodes.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ArchivioCinquantaStrutturePerPagina()
        ' 51 structures of one name saved by "Salva tutti gli elementi in archivio": the first page holds 50,
        ' the next one the 51st alone, with no row of the first shown again.
        App.ui(Sub()
                   parete(4, strato("MUR", 0.25, 800, 0.3))
                   Dim nome = "Pagina " & Now.Ticks
                   modPan.prog.pareti(0).descr = nome & " 01"
                   ' The clones are numbered 02 to 51 in two digits, so ordering by name is also
                   ' ordering by number.
                   For i As Integer = 2 To 51
                       Dim w As clsParete = modPan.prog.pareti(0).clone
                       w.descr = nome & " " & i.ToString("00")
                       modPan.prog.pareti.Add(w)
                   Next
                   ' The main menu's "save all" writes every structure of the project to the user
                   ' archive in one step.
                   App.main.mnuItemSalvaArch.PerformClick()
                   ' Reopening the list makes frmPareti, and its archive button, current again.
                   App.clic(nd.Nodes("ndPareti"))
                   Dim righe As New List(Of Integer), ultima As String = Nothing, prima As String = Nothing
                   App.quando(Of frmApriPar)(Sub(a)
                                                 a.rbtDBute.Checked = True
                                                 a.cboOrient.SelectedIndex = 3 ' Tutti gli elementi
                                                 a.txtFiltro.Text = nome
                                                 righe.Add(a.grdPar.RowCount)
                                                 ' The last row of page one must be number 50 and the
                                                 ' only row of page two number 51. This holds only if
                                                 ' the archive lists the matches in name order.
                                                 ultima = CStr(a.grdPar(0, a.grdPar.RowCount - 1).Value)
                                                 a.btnSucc.PerformClick()
                                                 righe.Add(a.grdPar.RowCount)
                                                 prima = CStr(a.grdPar(0, 0).Value)
                                                 ' btnAnnulla closes the archive without adding a
                                                 ' structure to the project.
                                                 a.btnAnnulla.PerformClick()
                                             End Sub)
                   Thermophon.My.MyProject.Forms.frmPareti.frmArch.PerformClick()
                   Assert.Empty(App.azioni)
                   Assert.Equal({50, 1}, righe)
                   Assert.Equal({nome & " 50", nome & " 51"}, {ultima, prima})
               End Sub)
    End Sub
End Class
