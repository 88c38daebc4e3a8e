Imports it.anit.base
Imports Thermophon

''' <summary>
''' The report as a user makes it: the parts chosen in frmSelRel, the preview of
''' frmRtfRep and its PDF and RTF files, read back with poppler's pdftotext.
''' </summary>
Public Class RelazioneTest
    ''' <summary>The text of a PDF file, pages ended by form feeds.</summary>
    Private Shared Function testoPdf(ByVal file As String) As String
        Dim psi As New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(psi)
            Dim testo As String = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            Return testo
        End Using
    End Function

    <Fact>
    Public Sub RelazioneDelProgettoInPdfERtfEDellaStruttura()
        ' The wall of VerificheTest.pareteConGuaina: U = 1/(0.04 + 0.004/0.17 + 0.08/0.035 + 0.015/0.7 + 0.13)
        ' = 1/2.500672 = 0.39989, "0.400"; it condenses from November to May (worked there), so frmPress ticks
        ' those months and the Glaser part charts each under its name in capitals.
        Dim mesi As String() = {"NOVEMBRE", "DICEMBRE", "GENNAIO", "FEBBRAIO", "MARZO", "APRILE", "MAGGIO"}
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath, "relazione" & Now.Ticks)
        IO.Directory.CreateDirectory(dir)
        App.ui(Sub()
                   Dim nd As TreeNode = VerificheTest.pareteConGuaina()
                   Thermophon.My.MyProject.Forms.frmParete.txtDescr.Text = "Parete con guaina"
                   VerificheTest.verifica(nd, "Condensa interstiziale")
                   VerificheTest.verifica(nd, "Tempo di asciugatura")
                   Thermophon.My.MyProject.Forms.frmAsciug.cboStrati.SelectedIndex = 1
                   App.quando(Of frmSelRel)(Sub(s) s.btnOK.PerformClick())
                   App.clic(App.main.trvProg.Nodes(0).Nodes("ndRel"))
                   Assert.Empty(App.azioni)
                   Dim r As frmRtfRep = Thermophon.My.MyProject.Forms.frmRtfRep
                   Dim pagine As Integer = CInt(r.lblPagTot.Text.Substring(2))

                   App.fileDialogo = IO.Path.Combine(dir, "progetto.pdf")
                   r.btnPDF.PerformClick()
                   Dim pdf As String = testoPdf(IO.Path.Combine(dir, "progetto.pdf"))
                   Assert.Equal(pagine, pdf.Count(Function(c) c = vbFormFeed))
                   App.fileDialogo = IO.Path.Combine(dir, "progetto.rtf")
                   r.btnRTF.PerformClick()
                   Dim rtf As String = IO.File.ReadAllText(IO.Path.Combine(dir, "progetto.rtf"))
                   Assert.StartsWith("{\rtf1", rtf)
                   For Each testo As String In {"Struttura 1: Parete con guaina", "0.400", "Verifica non superata", "Tempo di asciugatura"}.Concat(mesi)
                       Assert.Contains(testo, pdf)
                       Assert.Contains(testo, rtf)
                   Next
                   Assert.DoesNotContain("LUGLIO", pdf)

                   ' The structure's own "Relazione": the structure alone, without the project summary.
                   App.quando(Of frmSelRel)(Sub(s) s.btnOK.PerformClick())
                   VerificheTest.verifica(nd, "Relazione")
                   Assert.Empty(App.azioni)
                   Assert.InRange(CInt(r.lblPagTot.Text.Substring(2)), 1, pagine - 1)
                   App.fileDialogo = IO.Path.Combine(dir, "parete.rtf")
                   r.btnRTF.PerformClick()
                   rtf = IO.File.ReadAllText(IO.Path.Combine(dir, "parete.rtf"))
                   Assert.Contains("Struttura: Parete con guaina", rtf)
                   Assert.DoesNotContain("Progetto:", rtf)
                   r.btnChiudi.PerformClick()

                   ' Its last layer now a layer of a product, listed under the product's name; a plaster of μ 200
                   ' keeps the wet insulation from drying within 10 years, so the drying table gets a row a year,
                   ' in the grams of its headers like the months.
                   modPan.prog.pareti(0).materiali(2).descrMulti = "Rasante e intonaco"
                   modPan.prog.pareti(0).materiali(2).mu = 200
                   App.quando(Of frmSelRel)(Sub(s) s.btnOK.PerformClick())
                   VerificheTest.verifica(nd, "Relazione")
                   Assert.Empty(App.azioni)
                   r = Thermophon.My.MyProject.Forms.frmRtfRep
                   App.fileDialogo = IO.Path.Combine(dir, "parete.pdf")
                   r.btnPDF.PerformClick()
                   pdf = testoPdf(IO.Path.Combine(dir, "parete.pdf"))
                   Assert.Contains("Rasante e intonaco", pdf)
                   Assert.Matches("settembre 10 +-?\d+\.\d +\d+\.\d\s", pdf)
                   r.btnChiudi.PerformClick()
               End Sub)
        IO.Directory.Delete(dir, True)
    End Sub
End Class
