Imports it.anit.base
Imports Thermophon

''' <summary>
''' The exterior climate as frmClima drives clsClima and anitRif: the user's choices
''' go through the form's combos and radio buttons, the results are read where the user reads
''' them. Expected values: src/DATI/anit_clima.sql worked by hand (python), DPR 412/93, DM 26/06/2015.
''' </summary>
Public Class ClimaTest
    ''' <summary>A new project and frmClima shown for it, as the tree node "Dati climatici esterni" does.</summary>
    Private Shared Function apriClima() As frmClima
        modPan.prog = New clsProgInvolucro
        Dim f As frmClima = Thermophon.My.MyProject.Forms.frmClima
        f.Show()
        Return f
    End Function

    Private Shared Function voci(ByVal cbo As ComboBox) As String()
        Return cbo.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray
    End Function

    Private Shared Function colonna(ByVal grd As DataGridView, ByVal c As Integer) As String()
        Return Enumerable.Range(0, 3).Select(Function(r) CStr(grd.Rows(r).Cells(c).Value)).ToArray
    End Function

    <Fact>
    Public Sub MilanoComuniZonaDatiMensiliOrariETrasmittanze()
        App.ui(Sub()
                   Dim f As frmClima = apriClima()
                   f.cboProv.SelectedItem = "MI - Milano"
                   Assert.Equal({"Legnano", "Milano"}, voci(f.cboComune))
                   ' The reference provinces: the province itself, first and selected; Milano has no other.
                   Assert.Equal("MI - Milano", f.cboProv2.SelectedItem)
                   Assert.Equal({"MI - Milano"}, voci(f.cboProv2).Distinct.ToArray)

                   f.cboComune.SelectedItem = f.cboComune.Items.Cast(Of clsCboItem).First(Function(c) c.testo = "Milano")
                   ' DPR 412/93: Milano 2404 GG, zone E (2101 to 3000), 15 October to 15 April = 17+30+31+31+28+31+15 = 183 days.
                   Assert.Equal("2404", f.lblGG.Text)
                   Assert.Equal("E", f.lblZona.Text)
                   Assert.Equal("183", f.lblDrisc.Text)
                   ' UNI 10349:2016 (the default), MI, altitude 122 = the data's: January Te 3.1, p 640 Pa,
                   ' RH = 640/(610.5·exp(17.269·3.1/240.4)) = 0.8390, H 4.3 MJ/m² = 1.19 kWh/m², wind 1.2 m/s.
                   Assert.Equal({"3.1", "640", "84", "1.2", "1.2"}, Enumerable.Range(0, 5).Select(Function(c) CStr(f.grdCli.Rows(0).Cells(c).Value)).ToArray)
                   ' Design day: Tmax 33.0, range 11.0, hourly share of the range (ASHRAE) 0.98 at 6 h and 0 at 15 h:
                   ' 33 - 0.98·11 = 22.2. Ims: July's 23.1 MJ/m² over the day = 23.1e6/86400 = 267.4 W/m², and the hourly
                   ' horizontal irradiances add up to that day: 23.1e6/3600 = 6417 Wh/m².
                   Assert.Equal("22.2", f.grdIrr.Rows(5).Cells(0).Value)
                   Assert.Equal("33.0", f.grdIrr.Rows(14).Cells(0).Value)
                   Assert.Equal("267.4", f.lblIms.Text)
                   Assert.InRange(Enumerable.Range(4, 15).Sum(Function(r) CDbl(f.grdIrr.Rows(r).Cells(1).Value)), 6417 * 0.98, 6417 * 1.02)
                   ' DM 26/06/2015, zone E; LOMBARDIA applies the 2019/2021 values from 2016 and hides the 2015 column.
                   ' Urif: roofs 0.22, walls 0.26, floors 0.26; Ulim: 0.24, 0.28, 0.29.
                   Assert.False(f.grdUrif.Columns(0).Visible)
                   Assert.Equal("Dal 1°gennaio 2016", f.grdUlim.Columns(1).HeaderCell.Value)
                   Assert.Equal({"0.22", "0.26", "0.26"}, colonna(f.grdUrif, 1))
                   Assert.Equal({"0.24", "0.28", "0.29"}, colonna(f.grdUlim, 1))
                   ' Degree days from the 2016 monthly temperatures over the zone E season:
                   ' 17·(20-14.6) + 30·(20-8.6) + 31·(20-3.7) + 31·(20-3.1) + 28·(20-5.1) + 31·(20-9.8) + 15·(20-14.1) = 2284.9.
                   f.rbtGGnorma.Checked = True
                   Assert.Equal("2285", f.lblGG.Text)
                   Assert.Equal("E", f.lblZona.Text)

                   ' Bologna (EMILIA, also zone E) shows the 2015 columns again: Urif 0.25, 0.30, 0.30; Ulim 0.26, 0.30, 0.31.
                   ' The zone does not change, so the grids must be refilled by the province change itself.
                   f.cboProv.SelectedItem = "BO - Bologna"
                   Assert.True(f.grdUlim.Columns(0).Visible)
                   Assert.Equal("Dal 1°gennaio 2017", f.grdUlim.Columns(1).HeaderCell.Value)
                   Assert.Equal({"0.25", "0.30", "0.30"}, colonna(f.grdUrif, 0))
                   Assert.Equal({"0.26", "0.30", "0.31"}, colonna(f.grdUlim, 0))
                   f.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub ComuneSopraLaQuotaDiRiferimento()
        ' Brunico, 835 m, with the data of Bolzano (262 m, gradient 1/178 °C/m, UNI 10349:2016):
        ' dT = 573/178 = 3.2191. Tprog -15 - 3.2191 = -18.2; January 0.6 - 3.2191 = -2.619 °C, whose saturation
        ' pressure 610.5·exp(21.875·(-2.619)/262.881) = 491 Pa caps Bolzano's 500 Pa (RH 100 %); February
        ' 3.4 - 3.2191 = 0.2 °C keeps 540 Pa; Tmax 33.5 - 3.2191 = 30.3. DPR 412/93: 4113 GG, zone F.
        ' With Trento (194 m, 1/178, Tprog -12, January 1.3 °C 560 Pa) as reference: dT = 641/178 = 3.6011,
        ' Tprog -15.6, January -2.301 °C and 610.5·exp(21.875·(-2.301)/263.199) = 504 Pa.
        App.ui(Sub()
                   Dim f As frmClima = apriClima()
                   f.cboProv.SelectedItem = "BZ - Bolzano"
                   f.cboComune.SelectedItem = f.cboComune.Items.Cast(Of clsCboItem).First(Function(c) c.testo = "Brunico")
                   Assert.Equal("835", f.txtAlt.Text)
                   Assert.Equal("4113", f.lblGG.Text)
                   Assert.Equal("F", f.lblZona.Text)
                   Assert.Equal("-18.2", f.lblTprog.Text)
                   Assert.Equal({"-2.6", "491", "100"}, Enumerable.Range(0, 3).Select(Function(c) CStr(f.grdCli.Rows(0).Cells(c).Value)).ToArray)
                   Assert.Equal({"0.2", "540"}, Enumerable.Range(0, 2).Select(Function(c) CStr(f.grdCli.Rows(1).Cells(c).Value)).ToArray)
                   Assert.Equal("30.3", f.grdIrr.Rows(14).Cells(0).Value)
                   Assert.Equal({"BZ - Bolzano", "TN - Trento"}, voci(f.cboProv2))
                   f.cboProv2.SelectedItem = "TN - Trento"
                   Assert.Equal("835", f.txtAlt.Text)
                   Assert.Equal("-15.6", f.lblTprog.Text)
                   Assert.Equal({"-2.3", "504"}, Enumerable.Range(0, 2).Select(Function(c) CStr(f.grdCli.Rows(0).Cells(c).Value)).ToArray)
                   f.Hide()
               End Sub)
    End Sub
End Class
