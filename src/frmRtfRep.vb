' Builds a thermal and moisture report for wall structures as a MigraDoc document from the shared
' `prog` data, serialises it to DDL and shows it in a DocumentPreview hosted in pnlView, where the
' user can page, zoom, print or export it to RTF or PDF. creaDocProgetto writes a project summary
' section plus one section per structure, and creaDocParete writes a single structure; both set
' styles first, add all sections, and add footers last, because the footer helper only reaches
' sections that already exist. scriviParete chooses which blocks to write from the bSelRel flags,
' so those must be set before either creator runs. Charts are saved as JPEG files in the temp
' directory and referenced by path, so they must stay on disk until the preview and any export
' have rendered. pagTot caches the page count and is used to clamp the page box.
Imports System.Math
Imports System.IO
Imports MigraDoc
Imports MigraDocCore.DocumentObjectModel
Imports MigraDocCore.DocumentObjectModel.IO
Imports MigraDoc.RtfRendering
Imports MigraDocCore.DocumentObjectModel.Tables
Imports MigraDocCore.Rendering
Imports MigraDoc.Rendering.Forms
Imports MigraDoc.Rendering.Printing
Imports PdfSharpCore

Imports it.anit.base
Imports it.anit.base.anitUtil
Imports it.anit.base.anitRif

Public Class frmRtfRep
    ' --- relazione grafica
    Public view As New DocumentPreview
    ''' <summary>
    ''' Total page count, read by jumping the preview to its last page after loading;
    ''' txtPag_TextChanged clamps typed page numbers to 1..pagTot.
    ''' </summary>
    Dim pagTot As Integer
    ''' <summary>
    ''' Image path placed centred above the layer table in scriviStrati; the empty string skips the
    ''' picture.
    ''' </summary>
    Public fFoto As String = ""
    ''' <summary>
    ''' Block switches indexed 0..9; scriviParete reads indexes 1 to 8, and only the value 1 turns a
    ''' block on.
    ''' </summary>
    Public bSelRel(9) As Byte
    ''' <summary>
    ''' Puts one two-column footer table (fixed text on the left, page number on the right) into
    ''' every section; a separate clone goes into each footer so no table instance is shared between
    ''' sections or slots.
    ''' </summary>
    Private Sub DefinisciPieDiPagina(ByVal doc As Document)
        Dim p As Paragraph = New Paragraph
        ' The page field is filled with the current page number when the document is rendered.
        p.AddPageField()

        'Tabella per la scritta con il numero di pagina
        Dim tab As Table = New Table
        Dim i As Integer
        ' Two 8.5 cm columns make 17 cm, the same width as the header tables.
        For i = 1 To 2
            tab.AddColumn("8.5cm")
        Next i
        Dim rig As Row = tab.AddRow
        rig.Borders.Color = Color.FromCmyk(1.48, 1, 0, 21.18)
        ' All borders are zeroed first so that setting only the top width leaves a single rule
        ' above the footer text.
        rig.Borders.Width = 0
        rig.Borders.Top.Width = 1
        Dim cel As Cell = rig.Cells(1)
        cel.Format.Alignment = ParagraphAlignment.Right
        cel.Add(p)
        cel = rig.Cells(0)
        cel.AddParagraph("Calcoli eseguiti con il software THERMOPHON")
        'Si scrive lo stesso piè di pagina per ogni sezione del documento
        For Each sec As Section In doc.Sections
            ' With odd/even headers and footers enabled, even pages take the EvenPage footer, so
            ' both the Primary and EvenPage slots must be filled or even pages would have no
            ' footer.
            sec.PageSetup.OddAndEvenPagesHeaderFooter = True
            sec.Footers.Primary.Format.Alignment = ParagraphAlignment.Center
            sec.Footers.Primary.Add(tab.Clone)
            sec.Footers.EvenPage.Add(tab.Clone)
        Next sec

    End Sub

    ''' <summary>
    ''' Builds two header variants, a full-width logo table and a logo plus address table, and puts
    ''' the second in the first section and the first in all others, in both the Primary and
    ''' EvenPage slots.
    ''' </summary>
    Private Sub DefinisciIntestazione(ByVal doc As Document)
        'la stessa intestazione si fa per tutte le pagine tranne la prima

        Dim tab As New Table
        tab.AddColumn("17cm")
        Dim r As Row = tab.AddRow()
        r.Shading.Color = Colors.White
        ' The logo is loaded from the Resources folder under the application path when the
        ' document is rendered.
        r.Cells(0).AddImage(anitIO.percorsoAppl & "\Resources\KI_PMS.jpg")
        r.Cells(0).AddParagraph("")
        r.Cells(0).Borders.Bottom.Width = 1

        Dim tab1 As New Table
        tab1.AddColumn("8.5cm")
        tab1.AddColumn("8.5cm")
        r = tab1.AddRow()
        r.Shading.Color = Colors.White
        r.Cells(0).AddImage(anitIO.percorsoAppl & "\Resources\KI_PMS.jpg")
        r.Cells(1).Format.Alignment = ParagraphAlignment.Right
        Dim p As Paragraph
        p = r.Cells(1).AddParagraph("Azienda Esempio S.p.A.")
        p.Format.Font.Bold = True
        r.Cells(1).AddParagraph("")
        r.Cells(1).AddParagraph("Sede Italia")
        r.Cells(1).AddParagraph("Via Esempio 1 - Zona Industriale")
        r.Cells(1).AddParagraph("00000 Città Esempio")
        r.Cells(1).AddParagraph("Tel. +39 000 0000000")
        r.Cells(1).AddParagraph("Fax +39 000 0000001")
        p = r.Cells(1).AddParagraph("www.azienda-esempio.example")
        p.Format.Font.Bold = True
        r.Cells(1).AddParagraph("")

        r.Cells(0).Borders.Bottom.Width = 1
        r.Cells(1).Borders.Bottom.Width = 1

        'Si scrive intestazione per ogni sezione del documento
        For Each sec As Section In doc.Sections
            sec.PageSetup.OddAndEvenPagesHeaderFooter = True
            ' The test compares the section object itself, so the address header appears on every
            ' page of the first section, not only its first page.
            If sec Is doc.Sections.Item(0) Then ' --- solo la prima pagina intestazione diversa
                sec.Headers.Primary.Add(tab1.Clone)
                sec.Headers.EvenPage.Add(tab1.Clone)
            Else
                sec.Headers.Primary.Add(tab.Clone)
                sec.Headers.EvenPage.Add(tab.Clone)
            End If
        Next sec

    End Sub

    ''' <summary>
    ''' Sets page margins and the fonts and spacing of Normal, Heading1, Heading2 and Heading3; the
    ''' other writers pick these styles by name through AddParagraph(text, "HeadingN").
    ''' </summary>
    Private Sub DefinisciStili(ByVal doc As Document)
        'Definizione dei margini sinistro e superiore della grafica
        doc.DefaultPageSetup.LeftMargin = "2cm"
        doc.DefaultPageSetup.TopMargin = "3cm"

        'Stile normale
        Dim style As Style = doc.Styles("Normal")
        style.Font.Name = "Arial"
        style.Font.Size = 10
        style.Font.Color = Colors.Black
        style.ParagraphFormat.Alignment = ParagraphAlignment.Justify

        'Stili per i titoli
        'Titolo principale
        style = doc.Styles("Heading1")
        style.Font.Name = "Arial"
        style.Font.Size = 14
        style.Font.Bold = True
        style.ParagraphFormat.SpaceAfter = 10
        style.ParagraphFormat.SpaceBefore = 10
        style.ParagraphFormat.Alignment = ParagraphAlignment.Center

        style = doc.Styles("Heading2")
        style.Font.Name = "Arial"
        style.Font.Size = 12
        style.Font.Bold = True
        style.ParagraphFormat.SpaceBefore = 8
        style.ParagraphFormat.SpaceAfter = 8

        style = doc.Styles("Heading3")
        style.Font.Name = "Arial"
        style.Font.Size = 10
        style.Font.Bold = True
        style.ParagraphFormat.SpaceBefore = 2
        style.ParagraphFormat.SpaceAfter = 2
        style.ParagraphFormat.Alignment = ParagraphAlignment.Left

        'Stile per i piè di pagina
        style = doc.Styles("Footer")

        'Tabulazione
        style.ParagraphFormat.AddTabStop("8cm", TabAlignment.Center)

    End Sub
    ''' <summary>
    ''' InitializeComponent must run first so that pnlView exists before the preview is sized to it
    ''' and added to it.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' MigraDocCore reads image files through ImageSourceImpl, and PdfSharpCore finds Arial and
        ' Symbol through the font resolver.
        MigraDocCore.DocumentObjectModel.MigraDoc.DocumentObjectModel.Shapes.ImageSource.ImageSourceImpl = New FileImageSource
        PdfSharpCore.Fonts.GlobalFontSettings.FontResolver = LinuxFontResolver.istanza
        ' Come processo form mdi figlio
        Me.MdiParent = frmMainThermophon

        '--- Delego la costruzione della vista alla classe DocumentPreview 
        view.Height = Me.pnlView.Height
        ' Anchoring on all four sides makes the preview resize along with the panel.
        view.Width = Me.pnlView.Width
        view.Anchor = AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.pnlView.Controls.Add(view)

    End Sub


    ''' <summary>
    ''' Writes the project title as Heading1, then a two-column label/value table filled from
    ''' prog.anagr.
    ''' </summary>
    Private Sub scriviAnagr(ByRef sec As Section)
        ' --- Nome progetto
        sec.AddParagraph("Progetto: " & prog.descr, "Heading1")
        ' --- porto a capo 
        sec.AddParagraph("")
        Dim rig As Row
        Dim tabella As Table = sec.AddTable
        tabella.AddColumn("4cm")
        tabella.AddColumn("12cm")
        ' Bolding column 0 styles every label without formatting each cell.
        tabella.Columns(0).Format.Font.Bold = True
        With prog.anagr
            rig = tabella.AddRow
            rig.Cells(0).AddParagraph("Committente")
            rig.Cells(1).AddParagraph(.committente)
            rig = tabella.AddRow
            rig.Cells(0).AddParagraph("Indirizzo")
            rig.Cells(1).AddParagraph(.indirizzo)
            rig = tabella.AddRow
            rig.Cells(0).AddParagraph("Telefono")
            rig.Cells(1).AddParagraph(.telefono)
            rig = tabella.AddRow
            rig.Cells(0).AddParagraph("E-mail")
            rig.Cells(1).AddParagraph(.email)
            rig = tabella.AddRow
            rig.Cells(0).AddParagraph("Calcolo eseguito da")
            rig.Cells(1).AddParagraph(.esecutore)
            rig = tabella.AddRow
            ' Top alignment keeps the label on the first line when the comment text wraps over
            ' several lines.
            rig.VerticalAlignment = VerticalAlignment.Top
            rig.Cells(0).AddParagraph("Commento")
            rig.Cells(1).AddParagraph(.commento)
        End With
        ' --- aggiungo una linea vuota
        sec.AddParagraph("")
    End Sub

    ''' <summary>
    ''' Writes the municipality and province code as a Heading3 line between blank lines.
    ''' </summary>
    Private Sub scriviLoc(ByRef sec As Section)
        ' --- aggiungo una linea vuota
        sec.AddParagraph("")
        ' --- apro sezione  
        sec.AddParagraph("Località: " & prog.clima.comune & " (" & prog.clima.sigla & ")", "Heading3")
        ' --- aggiungo una linea vuota
        sec.AddParagraph("")
    End Sub

    ''' <summary>
    ''' Summary table with one row per structure: index, description, U and Yie values, plus check
    ''' icons for surface mould and interstitial condensation.
    ''' </summary>
    Private Sub scriviTabPareti(ByRef sec As Section)
        ' --- aggiungo una linea vuota
        sec.AddParagraph("")
        Dim rig As Row
        Dim ind As Integer, i As Integer
        Dim tabella As Table = sec.AddTable
        tabella.Borders.Width = 1
        tabella.AddColumn("1cm")
        tabella.AddColumn("6cm")
        ' Column layout is 0 = index (1 cm), 1 = description (6 cm), 2 and 3 = the two
        ' transmittances (3 cm each), then two pairs of 0.6 cm + 1.4 cm columns (4-5 for mould,
        ' 6-7 for condensation).
        For i = 1 To 2
            tabella.AddColumn("3cm")
        Next i

        For i = 1 To 2
            tabella.AddColumn("0.6cm")
            tabella.AddColumn("1.4cm")
        Next i
        tabella.Columns(2).Format.Alignment = ParagraphAlignment.Right
        tabella.Columns(3).Format.Alignment = ParagraphAlignment.Right
        ' Removing the inner border between columns 4-5 and 6-7 makes each pair look like a single
        ' cell, with the icon sitting in the wider right column.
        tabella.Columns(4).Borders.Right.Width = 0
        tabella.Columns(5).Borders.Left.Width = 0
        tabella.Columns(6).Borders.Right.Width = 0
        tabella.Columns(7).Borders.Left.Width = 0

        rig = tabella.AddRow
        rig.Shading.Color = Colors.LightGray
        rig.Format.Alignment = ParagraphAlignment.Left
        rig.VerticalAlignment = VerticalAlignment.Center
        rig.Cells(1).AddParagraph("Descrizione")
        rig.Cells(2).AddParagraph("Trasmittanza stazionaria [W/m²K]")
        rig.Cells(3).AddParagraph("Trasmittanza periodica [W/m²K]")
        ' The header cells 4 and 6 each merge right across their pair so the heading spans the
        ' icon column.
        rig.Cells(6).MergeRight = 1
        rig.Cells(6).AddParagraph("Rischio condensa interstiziale")
        rig.Cells(4).MergeRight = 1
        rig.Cells(4).AddParagraph("Rischio muffa superficiale")

        ' Numbering starts at 1 and follows the same order as the per-structure sections in
        ' creaDocProgetto, so row n matches "Struttura n".
        ind = 0
        For Each par In prog.pareti
            ind += 1
            rig = tabella.AddRow
            rig.VerticalAlignment = VerticalAlignment.Center
            rig.Cells(0).AddParagraph(ind.ToString)
            With par
                rig.Cells(1).AddParagraph(.descr)
                rig.Cells(2).AddParagraph(.U.ToString("0.000"))
                rig.Cells(3).AddParagraph(.Yie.ToString("0.000"))
                ' Condensation passes when bCond is False; mould passes when bMuffaSup equals 0,
                ' and any other value shows the failure icon.
                If Not .bCond Then
                    rig.Cells(7).AddImage(anitIO.percorsoAppl & "\Resources\verif.jpg")
                Else
                    rig.Cells(7).AddImage(anitIO.percorsoAppl & "\Resources\Nverif.jpg")
                End If
                If .bMuffaSup = 0 Then
                    rig.Cells(5).AddImage(anitIO.percorsoAppl & "\Resources\verif.jpg")
                Else
                    rig.Cells(5).AddImage(anitIO.percorsoAppl & "\Resources\Nverif.jpg")
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Builds the full project report: styles, a first section with the summary, then one section
    ''' per structure numbered from 1, then footers once every section exists, and finally the DDL
    ''' sent to the preview.
    ''' </summary>
    Public Sub creaDocProgetto()

        Dim i As Integer
        Dim doc As New Document
        ' --- uso colori cmyk
        doc.UseCmykColor = True

        '--- Definizione degli stili
        DefinisciStili(doc)

        ' --- Titolo principale -----
        Dim sez As Section = doc.AddSection
        scriviAnagr(sez)
        scriviLoc(sez)
        scriviTabPareti(sez)

        i = 0
        For Each par In prog.pareti
            i += 1
            ' Each structure gets its own section, so each starts on a new page and its temp chart
            ' files are named with its number.
            sez = doc.AddSection
            scriviParete(sez, par, i)
        Next
        ' --- piè di pagina
        DefinisciPieDiPagina(doc)

        ' The preview is given DDL text, not the Document object; it renders its own copy, and
        ' btnRTF and btnPDF export that copy through view.Document.
        view.Ddl = DdlWriter.WriteToString(doc)
        view.Zoom = Zoom.BestFit
        ' Jumping to the last page is how the total page count is obtained; the preview is then
        ' returned to page 1.
        view.LastPage()
        pagTot = view.Page
        lblPagTot.Text = "/ " & pagTot
        view.FirstPage()
        ' Setting txtPag.Text raises txtPag_TextChanged, which sets view.Page again to the same
        ' value.
        txtPag.Text = view.Page.ToString
    End Sub


    ''' <summary>
    ''' Same pipeline as creaDocProgetto for a single structure in one section; index 0 gives an
    ''' unnumbered title and temp file names ending in 0.
    ''' </summary>
    Public Sub creaDocParete(ByRef parete As clsParete)

        Dim doc As New Document
        ' --- uso colori cmyk
        doc.UseCmykColor = True

        '--- Definizione degli stili
        DefinisciStili(doc)

        ' --- Titolo struttura -----
        Dim sez As Section = doc.AddSection
        scriviParete(sez, parete, 0)
        ' --- piè di pagina
        DefinisciPieDiPagina(doc)

        view.Ddl = DdlWriter.WriteToString(doc)
        view.Zoom = Zoom.BestFit
        view.LastPage()
        pagTot = view.Page
        lblPagTot.Text = "/ " & pagTot
        view.FirstPage()
        txtPag.Text = view.Page.ToString
    End Sub

    ''' <summary>
    ''' Writes one structure's section; the blocks always appear in this order (layers,
    ''' transmittance, conditions, mould, Glaser, drying, inertia), and each depends only on its own
    ''' bSelRel flag.
    ''' </summary>
    Private Sub scriviParete(ByRef sec As Section, ByRef parete As clsParete, ByVal ind As Integer)
        ' --- Descrizione parete
        ' ind = 0 marks a single-wall report and leaves the number out of the title.
        If ind > 0 Then
            sec.AddParagraph("Struttura " & ind & ": " & parete.descr, "Heading1")
        Else
            sec.AddParagraph("Struttura: " & parete.descr, "Heading1")
        End If

        ' --- stratigrafia
        If bSelRel(1) = 1 Then
            sec.AddParagraph("")
            scriviStrati(sec, parete, ind)
        End If

        ' --- trasmittanza
        If bSelRel(2) = 1 Then
            sec.AddParagraph()
            scriviTrasm(sec, parete)
        End If
        ' --- temperatura minima interfaccia
        If bSelRel(6) = 1 Then
            sec.AddParagraph()
        End If
        ' --- condizioni esterne e interne
        If bSelRel(3) = 1 Then
            sec.AddParagraph()
            scriviCondIntEst(sec, parete)
        End If

        ' --- verifica rischio muffa superficiale
        If bSelRel(4) = 1 Then
            sec.AddParagraph()
            scriviCondSup(sec, parete)
        End If

        ' --- verifica diagramma Glaser
        If bSelRel(5) = 1 Then
            sec.AddParagraph()
            ' The Glaser and drying blocks each build their own clsGlaser from the structure and
            ' run a different calculation (calcCond or calcTempoAsciug) before writing, so the two
            ' results never share state.
            Dim VAP As New clsGlaser(parete)
            VAP.calcCond()
            scriviCondInt(sec, VAP, ind)
        End If

        ' --- Tempo di asciugatura
        If bSelRel(7) = 1 AndAlso parete.indBagnato > 0 Then
            sec.AddParagraph()
            Dim VAP As New clsGlaser(parete)
            VAP.calcTempoAsciug()
            scriviAsciug(sec, VAP, ind)
        End If
        ' --- verifica attanuazione e sfasamento
        If bSelRel(8) = 1 Then
            Dim te As clsTempEst
            sec.AddParagraph()
            te = New clsTempEst(parete)
            scriviTempest(sec, te, ind)
        End If

    End Sub


    ''' <summary>
    ''' Writes the monthly vapour flux and accumulated condensate for interfaces with condensation,
    ''' four interfaces per table; bAsciug = 1 adds one row per later year of a drying run.
    ''' </summary>
    Private Sub scriviTabCond(ByRef sezione As Section, ByRef VAP As clsGlaser, ByVal bAsciug As Byte)
        ' --- tabella andamento mensile della condensa
        Dim tab As Table
        Dim rig As Row
        Dim cel As Cell
        Dim i As Integer, j As Integer, nc1 As Integer
        ' Counting starts at index 1 and stops at Count - 1, so interfaces 0 and Count are never
        ' counted.
        Dim nrInt As Integer = 0 ' --- numero di interfacce in cui si ha condensa
        For i = 1 To VAP.interfacce.Count - 1
            If VAP.interfacce(i).bCond Then nrInt += 1
        Next i

        ' --- Numero di tabelle suddivise per 4 colonne di interfacce (Flusso + condensa)
        Dim nrTab As Integer = Fix(nrInt / 4)
        If nrTab * 4 < nrInt Then
            nrTab += 1
        End If

        For j = 1 To nrTab
            'Tabella per la relazione
            tab = sezione.AddTable
            tab.Borders.Width = 1
            ' Each interface adds a flux column (1.9 cm) and a condensate column (2 cm) after the
            ' 2.4 cm month column, so interface k of a table uses cells 2k-1 and 2k.
            tab.AddColumn("2.4cm")
            Dim lim4 As Integer
            If j < nrTab Then
                lim4 = 4
            Else
                lim4 = nrInt - 4 * (nrTab - 1)
            End If

            For i = 1 To lim4
                tab.AddColumn("1.9cm")
                tab.AddColumn("2cm")

            Next i

            For Each col As Column In tab.Columns
                col.Format.Alignment = ParagraphAlignment.Right
            Next
            tab.Columns(0).Format.Alignment = ParagraphAlignment.Left

            'Rigo per il numero dell'interfaccia
            rig = tab.AddRow
            rig.Format.Alignment = ParagraphAlignment.Center
            rig.Shading.Color = Colors.LightGray
            ' nc1 keeps its value across tables while ii records where this table's scan starts;
            ' the header loop advances nc1 until it has found lim4 condensing interfaces, and the
            ' month rows then rescan ii..nc1, so every row fills the same column pairs in the same
            ' order.
            Dim i1 As Integer = 0
            Dim ii As Integer = nc1 + 1
            Do While i1 < lim4
                nc1 += 1
                If VAP.interfacce(nc1).bCond = True Then
                    i1 += 1
                    cel = rig.Cells(2 * i1 - 1)
                    ' Merging right makes the interface heading span both its flux and its
                    ' condensate columns.
                    cel.MergeRight = 1
                    cel.AddParagraph("Interfaccia " & nc1)
                End If
            Loop
            'Rigo con le intestazioni delle colonne
            rig = tab.AddRow
            rig.Format.Alignment = ParagraphAlignment.Left
            rig.Shading.Color = Colors.LightGray
            cel = rig.Cells(0)
            cel.AddParagraph("Mese")
            For i = 1 To lim4
                cel = rig.Cells(2 * i - 1)
                cel.AddParagraph("Flusso di vapore [g/m²s]")
                cel = rig.Cells(2 * i)
                cel.AddParagraph("Condensa accumulata [g/m²]")
            Next i

            'Ripetizione per 12 mesi
            Dim mese As Integer
            For mese = 1 To 12
                rig = tab.AddRow
                cel = rig.Cells(0)
                cel.Shading.Color = Colors.LightGray

                ' Rows run October to September: mese 1..3 are labelled months 10..12 and mese
                ' 4..12 are labelled 1..9. Data is indexed by row position, so the row labelled
                ' January (mese = 4) shows Gc(4) and Ma(4).
                Dim indMese As Integer = IIf(mese <= 3, mese + 9, mese - 3)
                cel.AddParagraph(anitUtil.mese(indMese))

                i1 = 0

                For i = ii To nc1
                    If VAP.interfacce(i).bCond = True Then
                        i1 += 1
                        cel = rig.Cells(2 * i1 - 1)
                        cel.Format.Alignment = ParagraphAlignment.Right
                        ' Flux shading: positive values are light yellow, negative values light
                        ' cyan, and exactly zero stays unshaded.
                        If VAP.interfacce(i).Gc(mese) <> 0 Then
                            If VAP.interfacce(i).Gc(mese) > 0 Then
                                cel.Shading.Color = Colors.LightYellow
                            Else
                                cel.Shading.Color = Colors.LightCyan
                            End If
                        End If
                        cel.AddParagraph((1000 * VAP.interfacce(i).Gc(mese)).ToString("0.0"))
                        cel = rig.Cells(2 * i1)
                        ' Accumulation above 0.5 is red and any other positive value is yellow;
                        ' since the display is scaled by 1000, 0.0006 prints as "0.6" in yellow
                        ' and 0.6 prints as "600.0" in red.
                        If VAP.interfacce(i).Ma(mese) > 0.5 Then
                            cel.Shading.Color = Colors.Red
                        ElseIf VAP.interfacce(i).Ma(mese) > 0 Then
                            cel.Shading.Color = Colors.LightYellow
                        End If

                        cel.AddParagraph((1000 * VAP.interfacce(i).Ma(mese)).ToString("0.0"))
                    End If
                Next
            Next mese
            ' Drying rows: nrMesi = 0 means 10 years, otherwise whole years Fix(nrMesi / 12). For
            ' nrMesi = 30 this gives 2, so one row "settembre 2" reading index 24 is added; below
            ' 24 months no extra rows appear.
            If bAsciug = 1 Then
                Dim nrAnniAsc As Integer
                If VAP.nrMesi = 0 Then
                    nrAnniAsc = 10
                Else
                    nrAnniAsc = Fix(VAP.nrMesi / 12)
                End If
                ' Here mese counts years, and mese * 12 selects the last month of that year, a
                ' September like the last monthly row.
                For mese = 2 To nrAnniAsc
                    rig = tab.AddRow
                    cel = rig.Cells(0)
                    cel.Shading.Color = Colors.LightGray
                    cel.AddParagraph("settembre " & mese)
                    i1 = 0
                    For i = ii To nc1
                        If VAP.interfacce(i).bCond = True Then
                            i1 += 1
                            cel = rig.Cells(2 * i1 - 1)
                            cel.Format.Alignment = ParagraphAlignment.Right
                            If VAP.interfacce(i).Gc(mese * 12) <> 0 Then
                                If VAP.interfacce(i).Gc(mese * 12) > 0 Then
                                    cel.Shading.Color = Colors.LightYellow
                                Else
                                    cel.Shading.Color = Colors.LightCyan
                                End If
                            End If
                            ' As in the monthly rows, values are scaled by 1000 to the grams of the
                            ' headers; the colour tests use the unscaled value.
                            cel.AddParagraph((1000 * VAP.interfacce(i).Gc(mese * 12)).ToString("0.0"))
                            cel = rig.Cells(2 * i1)
                            If VAP.interfacce(i).Ma(mese * 12) > 0.5 Then
                                cel.Shading.Color = Colors.Red
                            ElseIf VAP.interfacce(i).Ma(mese * 12) > 0 Then
                                cel.Shading.Color = Colors.LightYellow
                            End If
                            cel.AddParagraph((1000 * VAP.interfacce(i).Ma(mese * 12)).ToString("0.0"))
                        End If
                    Next i

                Next mese
            End If
            ' A paragraph between consecutive tables keeps them from running together.
            sezione.AddParagraph()
        Next j

    End Sub


    ''' <summary>
    ''' Writes the Glaser charts for the months flagged in bGrafMese, then either the condensation
    ''' diagram, table and chart with a failed verdict, or a passed verdict when the structure has
    ''' no condensation.
    ''' </summary>
    Private Sub scriviCondInt(ByRef sezione As Section, ByRef VAP As clsGlaser, ByVal ind As Integer)
        Dim mese As Integer
        Dim parg As Paragraph
        Dim pic As PictureBox

        sezione.AddParagraph("Verifica della condensa interstiziale", "Heading2")
        sezione.AddParagraph()
        Dim pathtmp As String
        ' Chart files are named by month and structure index because the document is rendered only
        ' after every section is built; a shared name would let a later structure overwrite an
        ' earlier one's chart.
        pathtmp = My.Computer.FileSystem.SpecialDirectories.Temp


        ' --- verifica Glaser
        For mese = 10 To 12

            If VAP.parete.bGrafMese(mese) = 1 Then
                pic = Nothing
                ' With a Nothing picture, grafGlaser draws at 500 x 250 and saves straight to the
                ' given path, which the next lines then reference.
                grafGlaser(mese, pic, VAP, pathtmp & "\press" & mese & "-" & ind & ".jpg", 500, 250)
                parg = sezione.AddParagraph(UCase(anitUtil.mese(mese)))
                parg.AddLineBreak()
                parg.AddImage(pathtmp & "\press" & mese & "-" & ind & ".jpg")
                parg.Format.Alignment = ParagraphAlignment.Center
                parg.Format.Font.Bold = True
                sezione.AddParagraph()
            End If
        Next mese
        For mese = 1 To 9
            If VAP.parete.bGrafMese(mese) = 1 Then
                pic = Nothing
                grafGlaser(mese, pic, VAP, pathtmp & "\press" & mese & "-" & ind & ".jpg", 500, 250)
                parg = sezione.AddParagraph(UCase(anitUtil.mese(mese)))
                parg.AddLineBreak()
                parg.AddImage(pathtmp & "\press" & mese & "-" & ind & ".jpg")
                parg.Format.Alignment = ParagraphAlignment.Center
                parg.Format.Font.Bold = True
                sezione.AddParagraph()
            End If
        Next mese

        ' --- andamento condensa
        If VAP.parete.bCond Then
            sezione.AddParagraph("Condensa accumulata", "Heading3")
            sezione.AddParagraph()
            ' graficoCI draws the layer diagram on picInterf and grafInterf then draws the
            ' interfaces over it; the combined image is saved to a per-structure file.
            graficoCI(picInterf, VAP.parete, 10, 10, 10, 20, "", 0, 0, 1)
            grafInterf(picInterf, VAP, 10, 10, 10, 20)
            picInterf.Image.Save(Path.GetFullPath(pathtmp & "\interfacce" & ind & ".jpg"), Imaging.ImageFormat.Jpeg)
            parg = sezione.AddParagraph()
            parg.Format.Alignment = ParagraphAlignment.Center
            parg.AddImage(pathtmp & "\interfacce" & ind & ".jpg")
            sezione.AddParagraph()

            ' --- disegno tabella condensa

            scriviTabCond(sezione, VAP, 0)
            sezione.AddParagraph()

            pic = Nothing
            graficoCond(pic, VAP, pathtmp & "\cond" & ind & ".jpg", 500, 250)

            parg = sezione.AddParagraph()
            parg.Format.Alignment = ParagraphAlignment.Center
            parg.AddImage(pathtmp & "\cond" & ind & ".jpg")
            sezione.AddParagraph()
            parg = sezione.AddParagraph()
            parg.Format.Alignment = ParagraphAlignment.Center
            parg.Format.Font.Bold = True
            parg.Format.Shading.Color = Colors.Red
            parg.Format.Font.Color = Colors.White
            parg.AddText("Verifica non superata")
        Else
            sezione.AddParagraph()
            parg = sezione.AddParagraph()
            parg.Format.Alignment = ParagraphAlignment.Center
            parg.Format.Shading.Color = Colors.LightGreen
            parg.Format.Font.Bold = True
            parg.AddText("Verifica superata")
        End If
    End Sub

    ''' <summary>
    ''' Writes the drying-time block: the wet layer, the layer diagram with interfaces and the wet
    ''' layer marked, the table with yearly rows, the drying chart and a verdict based on nrMesi.
    ''' </summary>
    Private Sub scriviAsciug(ByRef sezione As Section, ByRef VAP As clsGlaser, ByVal ind As Integer)
        ' --- Grafico e tabella asciugatura
        Dim pathtmp As String
        Dim parg As Paragraph

        pathtmp = My.Computer.FileSystem.SpecialDirectories.Temp
        If VAP.parete.indBagnato > 0 Then

            sezione.AddParagraph("Tempo di asciugatura", "Heading2")
            sezione.AddParagraph()

            sezione.AddParagraph("Strato bagnato:")

            ' indBagnato is a 1-based layer number while materiali is 0-based, hence the - 1.
            sezione.AddParagraph(VAP.parete.indBagnato & " - " & VAP.parete.materiali(VAP.parete.indBagnato - 1).descr)
            sezione.AddParagraph()
            graficoCI(picInterf, VAP.parete, 10, 10, 10, 20, "", 0, 0, 1)
            grafInterf(picInterf, VAP, 10, 10, 10, 20)
            grafBagnato(picInterf, VAP.parete, 10, 10, 10, 20)
            picInterf.Image.Save(Path.GetFullPath(pathtmp & "\interfAsciug" & ind & ".jpg"), Imaging.ImageFormat.Jpeg)
            sezione.AddImage((pathtmp & "\interfAsciug" & ind & ".jpg"))
            sezione.AddParagraph()
            ' grafCond redraws frmAsciug.picCond from this structure's drying run, and that
            ' picture is what gets saved after the table.
            frmAsciug.grafCond(VAP)
            ' bAsciug = 1 adds the yearly September rows after the twelve monthly ones.
            scriviTabCond(sezione, VAP, 1)

            frmAsciug.picCond.Image.Save(Path.GetFullPath(pathtmp & "\asciug" & ind & ".jpg"), Imaging.ImageFormat.Jpeg)
            parg = sezione.AddParagraph()
            parg.Format.Alignment = ParagraphAlignment.Center
            parg.AddImage(pathtmp & "\asciug" & ind & ".jpg")
            sezione.AddParagraph()
            parg = sezione.AddParagraph()
            parg.Format.Alignment = ParagraphAlignment.Center
            parg.Format.Font.Bold = True
            ' nrMesi = 0 is reported as more than ten years, the same case in which scriviTabCond
            ' writes ten years of rows.
            If VAP.nrMesi = 0 Then
                parg.Format.Shading.Color = Colors.Red
                parg.Format.Font.Color = Colors.White
                parg.AddText("Tempo di asciugatura maggiore di 10 anni")
            Else
                parg.Format.Shading.Color = Colors.LightGreen
                parg.AddText("Tempo di asciugatura: " & VAP.nrMesi & " mesi")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Monthly table of outdoor and indoor temperature, vapour pressure and relative humidity,
    ''' running October to September.
    ''' </summary>
    Private Sub scriviCondIntEst(ByRef sezione As Section, ByRef par As clsParete)
        sezione.AddParagraph("Condizioni esterne e interne", "Heading2")

        ' --- tabella dati termoigrometrici
        Dim i As Integer
        Dim tab As Table
        Dim rig As Row
        Dim cel As Cell

        ' --- tabella condizioni esterne e interne
        tab = sezione.AddTable
        tab.Borders.Width = 1
        tab.AddColumn("2cm")
        For i = 1 To 6
            tab.AddColumn("2.5cm")
        Next i
        tab.Columns(0).Shading.Color = Colors.LightGray
        rig = tab.AddRow
        rig.Shading.Color = Colors.LightGray
        rig.VerticalAlignment = VerticalAlignment.Center
        cel = rig.Cells(0)
        cel.AddParagraph("Mese")
        cel = rig.Cells(1)
        cel.AddParagraph("Temperatura esterna [°C]")
        cel = rig.Cells(2)
        cel.AddParagraph("Pressione esterna [Pa]")
        cel = rig.Cells(3)
        cel.AddParagraph("Umidità relativa esterna [%]")
        cel = rig.Cells(4)
        cel.AddParagraph("Temperatura interna [°C]")
        cel = rig.Cells(5)
        cel.AddParagraph("Pressione interna [Pa]")
        cel = rig.Cells(6)
        cel.AddParagraph("Umidità relativa interna [%]")

        ' Unlike scriviTabCond, these arrays are indexed by calendar month: row i = 1 reads index
        ' 10 (October), and later rows use i - 3 for January to September.
        For i = 1 To 3
            rig = tab.AddRow

            cel = rig.Cells(0)
            cel.Shading.Color = Colors.LightGray
            cel.AddParagraph(anitUtil.mese(i + 9))
            cel = rig.Cells(1)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Te(i + 9).ToString("0.0"))
            cel = rig.Cells(2)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Pe(i + 9).ToString("0"))
            cel = rig.Cells(3)
            cel.Format.Alignment = ParagraphAlignment.Right
            ' Relative humidity is held as a fraction and printed as a percentage: 0.654 prints as
            ' "65.4"; pressures print with no decimals.
            cel.AddParagraph((100 * par.condSup.URe(i + 9)).ToString("0.0"))
            cel = rig.Cells(4)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Ti(i + 9).ToString("0.0"))
            cel = rig.Cells(5)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Pi(i + 9).ToString("0"))
            cel = rig.Cells(6)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph((100 * par.condSup.URi(i + 9)).ToString("0.0"))
        Next i
        For i = 4 To 12
            rig = tab.AddRow

            cel = rig.Cells(0)
            cel.Shading.Color = Colors.LightGray
            cel.AddParagraph(anitUtil.mese(i - 3))
            cel = rig.Cells(1)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Te(i - 3).ToString("0.0"))
            cel = rig.Cells(2)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Pe(i - 3).ToString("0"))
            cel = rig.Cells(3)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph((100 * par.condSup.URe(i - 3)).ToString("0.0"))
            cel = rig.Cells(4)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Ti(i - 3).ToString("0.0"))
            cel = rig.Cells(5)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph(par.condSup.Pi(i - 3).ToString("0"))
            cel = rig.Cells(6)
            cel.Format.Alignment = ParagraphAlignment.Right
            cel.AddParagraph((100 * par.condSup.URi(i - 3)).ToString("0.0"))
        Next i
        sezione.AddParagraph()

    End Sub
    ''' <summary>
    ''' Writes the surface mould check: a table of critical months, a summary of critical month,
    ''' temperature factor and minimum resistances, and a verdict for mould only.
    ''' </summary>
    Private Sub scriviCondSup(ByRef sezione As Section, ByRef par As clsParete)
        Dim tabella As Table
        Dim rig As Row
        Dim i As Integer
        sezione.AddParagraph("Verifica del rischio di formazione di muffe superficiali", "Heading2")
        sezione.AddParagraph()
        sezione.AddParagraph("Fattore di temperatura", "Heading3")

        ' --- tabella situazioni critiche 

        tabella = sezione.AddTable
        tabella.Borders.Width = 1
        tabella.AddColumn("2cm")
        For i = 1 To 4
            tabella.AddColumn("2.5cm")
        Next i
        rig = tabella.AddRow
        rig.Shading.Color = Colors.LightGray
        rig.Format.Alignment = ParagraphAlignment.Center
        ' The first header row merges cells 1-2 and 3-4 so each heading spans the temperature and
        ' factor columns of its group.
        rig.Cells(1).MergeRight = 1
        rig.Cells(1).AddParagraph("Rischio condensa")
        rig.Cells(3).MergeRight = 1
        rig.Cells(3).AddParagraph("Rischio formazione muffe")
        rig = tabella.AddRow
        rig.Shading.Color = Colors.LightGray
        rig.VerticalAlignment = VerticalAlignment.Center
        rig.Cells(0).AddParagraph("Mese")
        rig.Cells(1).AddParagraph("Temperatura minima superficiale [°C]")
        rig.Cells(2).AddParagraph("Fattore di temperatura")
        rig.Cells(3).AddParagraph("Temperatura minima superficiale [°C]")
        rig.Cells(4).AddParagraph("Fattore di temperatura")
        ' Only months with prog.clima.risc > 0 get a row, checked from October to December and
        ' then January to April; months 5 to 9 are never listed.
        For i = 1 To 3
            If prog.clima.risc(i + 9) > 0 Then
                rig = tabella.AddRow
                rig.Cells(0).Shading.Color = Colors.LightGray
                ' The rows for the months named by IndMese100 and IndMese80 are highlighted in
                ' their own column pairs.
                If i + 9 = par.condSup.IndMese100 Then
                    rig.Cells(1).Shading.Color = Colors.LightYellow
                    rig.Cells(2).Shading.Color = Colors.LightYellow
                End If
                If i + 9 = par.condSup.IndMese80 Then
                    rig.Cells(3).Shading.Color = Colors.LightYellow
                    rig.Cells(4).Shading.Color = Colors.LightYellow
                End If
                rig.Cells(0).AddParagraph(anitUtil.mese(i + 9))
                rig.Cells(1).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(1).AddParagraph(par.condSup.TsupMin100(i + 9).ToString("0.0"))
                rig.Cells(2).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(2).AddParagraph(par.condSup.FattTemp100(i + 9).ToString("0.000"))
                rig.Cells(3).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(3).AddParagraph(par.condSup.TsupMin80(i + 9).ToString("0.0"))
                rig.Cells(4).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(4).AddParagraph(par.condSup.FattTemp80(i + 9).ToString("0.000"))
            End If
        Next i
        For i = 4 To 7
            If prog.clima.risc(i - 3) > 0 Then
                rig = tabella.AddRow
                rig.Cells(0).Shading.Color = Colors.LightGray
                If i - 3 = par.condSup.IndMese100 Then
                    rig.Cells(1).Shading.Color = Colors.LightYellow
                    rig.Cells(2).Shading.Color = Colors.LightYellow
                End If
                If i - 3 = par.condSup.IndMese80 Then
                    rig.Cells(3).Shading.Color = Colors.LightYellow
                    rig.Cells(4).Shading.Color = Colors.LightYellow
                End If

                rig.Cells(0).AddParagraph(anitUtil.mese(i - 3))
                rig.Cells(1).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(1).AddParagraph(par.condSup.TsupMin100(i - 3).ToString("0.0"))
                rig.Cells(2).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(2).AddParagraph(par.condSup.FattTemp100(i - 3).ToString("0.000"))
                rig.Cells(3).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(3).AddParagraph(par.condSup.TsupMin80(i - 3).ToString("0.0"))
                rig.Cells(4).Format.Alignment = ParagraphAlignment.Right
                rig.Cells(4).AddParagraph(par.condSup.FattTemp80(i - 3).ToString("0.000"))
            End If
        Next i

        sezione.AddParagraph()
        tabella = sezione.AddTable
        tabella.Format.Alignment = ParagraphAlignment.Center
        tabella.AddColumn("4.5cm")
        tabella.AddColumn("3.75cm")
        tabella.AddColumn("3.75cm")

        tabella.Columns(0).Format.Alignment = ParagraphAlignment.Left
        rig = tabella.AddRow
        rig.Format.Font.Bold = True
        rig.Cells(1).AddParagraph("Rischio condensa")
        rig.Cells(2).AddParagraph("Rischio formazione muffe")
        rig = tabella.AddRow
        rig.Cells(0).Format.Font.Bold = True
        rig.Cells(0).AddParagraph("Mese critico")
        ' A critical-month index of 0 or less leaves the cell empty.
        If par.condSup.IndMese100 > 0 Then
            rig.Cells(1).AddParagraph(anitUtil.mese(par.condSup.IndMese100))
        End If
        If par.condSup.IndMese80 > 0 Then
            rig.Cells(2).AddParagraph(anitUtil.mese(par.condSup.IndMese80))
        End If
        rig = tabella.AddRow
        rig.Cells(0).Format.Font.Bold = True
        rig.Cells(0).AddParagraph("Fattore di temperatura")
        rig.Cells(1).AddParagraph(par.condSup.fRsiMax100.ToString("0.000"))
        rig.Cells(2).AddParagraph(par.condSup.fRsiMax80.ToString("0.000"))

        rig = tabella.AddRow
        rig.VerticalAlignment = VerticalAlignment.Center
        rig.Cells(0).Format.Font.Bold = True
        rig.Cells(0).AddParagraph("Resistenza minima accettabile")
        ' Minimum resistances of 0 or less print as "---" instead of a value.
        If par.condSup.ResMin100 > 0 Then
            rig.Cells(1).AddParagraph(par.condSup.ResMin100.ToString("0.00") & " m²K/W")
        Else
            rig.Cells(1).AddParagraph("---")
        End If
        If par.condSup.ResMin80 > 0 Then
            rig.Cells(2).AddParagraph(par.condSup.ResMin80.ToString("0.00") & " m²K/W")
        Else
            rig.Cells(2).AddParagraph("---")
        End If

        rig = tabella.AddRow
        rig.Cells(0).Format.Font.Bold = True
        rig.Cells(0).AddParagraph("Resistenza dell'elemento")
        rig.Cells(1).MergeRight = 1
        rig.Cells(1).Format.Alignment = ParagraphAlignment.Center
        ' Element resistance is 1 / U: U = 0.25 prints as "4.00 m²K/W"; the cell merges across
        ' both result columns.
        rig.Cells(1).AddParagraph((1 / par.U).ToString("0.00") & " m²K/W")
        rig = tabella.AddRow
        rig.Cells(1).Format.Font.Bold = True
        rig.Cells(2).Format.Font.Bold = True
        ' Only the mould column gets a verdict, the structure's own (clsCondSup.verifica): it fails
        ' when ResMin80 exceeds the element resistance 1 / U, is negative or is not a number.
        If par.bMuffaSup = 1 Then
            rig.Cells(2).Format.Shading.Color = Colors.Red
            rig.Cells(2).Format.Font.Color = Colors.White
            rig.Cells(2).AddParagraph("Verifica non superata")
        Else
            rig.Cells(2).Format.Shading.Color = Colors.LightGreen
            rig.Cells(2).AddParagraph("Verifica superata")
        End If
    End Sub

    ''' <summary>
    ''' Writes the inertia results (attenuation, time lag, orientation, absorption) and a chart with
    ''' a legend placed beside it.
    ''' </summary>
    Private Sub scriviTempest(ByRef sezione As Section, ByRef te As clsTempEst, ByVal ind As Integer)
        Dim pathtmp As String
        Dim row As Row
        Dim tabella As Table
        sezione.AddParagraph("Verifica inerziale", "Heading2")
        sezione.AddParagraph()
        tabella = sezione.AddTable
        tabella.AddColumn("6cm")
        tabella.AddColumn("4cm")
        row = tabella.AddRow
        row.Cells(0).AddParagraph("Attenuazione")
        row.Cells(1).AddParagraph(te.fa.ToString("0.00"))
        row = tabella.AddRow
        row.Cells(0).AddParagraph("Sfasamento")
        ' The time lag phi is fractional hours, split into whole hours and minutes: 9.75 prints as
        ' "9h 45'".
        row.Cells(1).AddParagraph(Fix(te.phi) & "h " & (60 * (te.phi - Fix(te.phi))).ToString("0") & "'")
        row = tabella.AddRow
        row.Cells(0).AddParagraph("Orientamento")
        Dim orient As String = ""
        ' Orientation codes 0 to 8 map to names; any other value leaves the cell empty.
        Select Case te.orient
            Case 0
                orient = "Orizzontale"
            Case 1
                orient = "Sud"
            Case 2
                orient = "Sud-Est"
            Case 3
                orient = "Est"
            Case 4
                orient = "Nord-Est"
            Case 5
                orient = "Nord"
            Case 6
                orient = "Nord-Ovest"
            Case 7
                orient = "Ovest"
            Case 8
                orient = "Sud-Ovest"
        End Select
        row.Cells(1).AddParagraph(orient)
        row = tabella.AddRow
        row.Cells(0).AddParagraph("Fattore di assorbimento solare")
        row.Cells(1).AddParagraph(te.alpha.ToString())

        sezione.AddParagraph()
        tabella = sezione.AddTable
        tabella.AddColumn("11cm")
        tabella.AddColumn("4cm")
        row = tabella.AddRow
        row.Height = "1.5cm"
        ' The chart cell merges down over the four rows, 1.5 + 1.5 + 1.5 + 2 = 6.5 cm in total,
        ' while the right column holds three legend labels.
        row.Cells(0).MergeDown = 3
        pathtmp = My.Computer.FileSystem.SpecialDirectories.Temp & "\te" & ind & ".jpg"
        ' graficoTE with a Nothing picture saves a 400 x 250 image to the per-structure path that
        ' is added just after it.
        graficoTE(Nothing, te, pathtmp, 400, 250)
        row.Cells(0).AddImage(pathtmp)
        row.Cells(1).VerticalAlignment = VerticalAlignment.Bottom
        row.Cells(1).AddParagraph("Temperatura dell'aria esterna")
        ' Each legend label is underlined in a different colour (black, red, green) and serves as
        ' the key for the chart.
        row.Cells(1).Borders.Bottom.Width = 2
        row.Cells(1).Borders.Bottom.Color = Colors.Black
        row = tabella.AddRow
        row.Height = "1.5cm"
        row.Cells(1).VerticalAlignment = VerticalAlignment.Bottom
        row.Cells(1).AddParagraph("Temperatura superficiale esterna")
        row.Cells(1).Borders.Bottom.Width = 2
        row.Cells(1).Borders.Bottom.Color = Colors.Red
        row = tabella.AddRow
        row.Height = "1.5cm"
        row.Cells(1).VerticalAlignment = VerticalAlignment.Bottom
        row.Cells(1).AddParagraph("Temperatura attenuata")
        row.Cells(1).Borders.Bottom.Width = 2
        row.Cells(1).Borders.Bottom.Color = Colors.Green
        ' The last, empty row only adds height so the merged chart cell has room.
        row = tabella.AddRow
        row.Height = "2cm"

    End Sub

    ''' <summary>
    ''' Writes the location data, the winter transmittance check against the reference and limit
    ''' tables, and, for the qualifying surfaces, the summer check based on irradiance, surface mass
    ''' and periodic transmittance.
    ''' </summary>
    Private Sub scriviTrasm(ByRef sezione As Section, ByRef parete As clsParete)
        '--- parete invernale/estiva
        Dim tabella As Table
        Dim rig As Row
        Dim cel As Cell

        sezione.AddParagraph("Verifica trasmittanza", "Heading2")
        sezione.AddParagraph()

        ' defUrif and defUlim fill the Urif and Ulim tables read below, so they must run before
        ' the lookups.
        defUrif(prog.clima.zc)
        defUlim(prog.clima.zc, prog.clima.regione)

        tabella = sezione.AddTable
        tabella.AddColumn("3cm")
        tabella.AddColumn("10cm")

        rig = tabella.AddRow
        cel = rig.Cells(0)
        cel.Format.Font.Bold = True
        cel.AddParagraph("Provincia")
        cel = rig.Cells(1)
        cel.AddParagraph(prog.clima.prov)
        If prog.clima.comune <> "" Then
            rig = tabella.AddRow
            cel = rig.Cells(0)
            cel.Format.Font.Bold = True
            cel.AddParagraph("Comune")
            cel = rig.Cells(1)
            cel.AddParagraph(prog.clima.comune)
        End If

        rig = tabella.AddRow
        cel = rig.Cells(0)
        cel.Format.Font.Bold = True
        cel.AddParagraph("Gradi giorno")
        cel = rig.Cells(1)
        cel.AddParagraph(prog.clima.GG.ToString)
        rig = tabella.AddRow
        cel = rig.Cells(0)
        cel.Format.Font.Bold = True
        cel.AddParagraph("Zona")
        cel = rig.Cells(1)
        cel.AddParagraph(prog.clima.zc)

        sezione.AddParagraph()

        Dim uinv As Double
        tabella = sezione.AddTable
        tabella.AddColumn("5cm")
        tabella.AddColumn("5cm")
        rig = tabella.AddRow

        cel = rig.Cells(0)
        cel.MergeRight = 1
        cel.Format.Font.Bold = True
        cel.AddParagraph("Verifica invernale")
        rig = tabella.AddRow
        cel = rig.Cells(0)
        cel.AddParagraph("Trasmittanza")
        cel = rig.Cells(1)

        ' Ground-contact surfaces (Controterra or Interrato) are checked using the
        ' structure-to-ground U for their orientation instead of the structure's own U.
        If parete.bSupE = SupEsposta.Controterra Or parete.bSupE = SupEsposta.Interrato Then
            uinv = parete.condSup.controTerra.U(parete.orient)
        Else
            uinv = parete.U
        End If
        cel.AddParagraph((uinv).ToString("0.000") & " W/m²K")

        Dim bZona As Integer
        ' bZona picks the first index of Urif and Ulim; it is 1 for the region tested first, and
        ' for the second region it also depends on the current year.
        If prog.clima.regione = "LOMBARDIA" Or (prog.clima.regione = "EMILIA" And Now.Year > 2016) Then bZona = 1 Else bZona = 0

        Dim uinvrif, uinvlim As Double ' --- valore riferimento in ingresso
        ' The second index is 0 for Orient.Orizz, 2 for orientation -1, and 1 for every other
        ' orientation; both lookups follow the same rule.
        Select Case parete.orient
            Case Orient.Orizz
                uinvrif = Urif(bZona, 0)
            Case -1
                uinvrif = Urif(bZona, 2)
            Case Else
                uinvrif = Urif(bZona, 1)

        End Select

        Select Case parete.orient
            Case Orient.Orizz
                uinvlim = Ulim(bZona, 0)
            Case -1
                uinvlim = Ulim(bZona, 2)
            Case Else
                uinvlim = Ulim(bZona, 1)

        End Select
        rig = tabella.AddRow
        cel = rig.Cells(0)
        cel.AddParagraph("Trasmittanza di riferimento")
        cel = rig.Cells(1)
        cel.AddParagraph(uinvrif & " W/m²K")
        rig = tabella.AddRow
        cel = rig.Cells(0)
        cel.AddParagraph("Trasmittanza limite per edifici esistenti")
        cel = rig.Cells(1)
        cel.AddParagraph(uinvlim & " W/m²K")
        rig = tabella.AddRow
        cel = rig.Cells(0)
        cel.MergeRight = 1
        cel.Format.Font.Bold = True
        ' Only the limit value is tested, and the test is strict: a U exactly equal to the limit
        ' fails. The reference value is shown but not checked.
        If uinv < uinvlim Then
            cel.AddParagraph("Verifica superata")
            cel.Format.Shading.Color = Colors.LightGreen
        Else
            cel.AddParagraph("Verifica non superata")
            cel.Format.Font.Color = Colors.White
            cel.Format.Shading.Color = Colors.Red
        End If

        sezione.AddParagraph()

        ' The summer block is skipped for orientation -1 and for any exposure below
        ' SupEsposta.EstCopertura.
        If Not (parete.orient = -1 Or parete.bSupE < SupEsposta.EstCopertura) Then
            tabella = sezione.AddTable
            tabella.AddColumn("5cm")
            tabella.AddColumn("5cm")
            rig = tabella.AddRow
            cel = rig.Cells(0)
            cel.MergeRight = 1
            cel.Format.Font.Bold = True
            cel.AddParagraph("Verifica estiva")

            ' --- irradianza media del mese di massima insolazione
            rig = tabella.AddRow
            cel = rig.Cells(0)
            cel.AddParagraph("Irradianza media del mese di massima insolazione")
            ' Irradiance of exactly 290 falls into the branch that requires the check, even though
            ' that branch's label reads "> 290".
            If prog.clima.Ims < 290 Then
                cel = rig.Cells(1)
                cel.AddParagraph(prog.clima.Ims.ToString("0.0") & " W/m² < 290 W/m²")

                rig = tabella.AddRow
                cel = rig.Cells(0)
                cel.MergeRight = 1
                cel.Shading.Color = Colors.LightGray
                cel.Format.Font.Bold = True
                cel.AddParagraph("Verifica inerziale non richiesta")
            Else
                cel = rig.Cells(1)
                cel.AddParagraph(prog.clima.Ims.ToString("0.0") & " W/m² > 290 W/m²")
                rig = tabella.AddRow
                cel = rig.Cells(0)
                cel.MergeRight = 1
                cel.Format.Font.Italic = True
                cel.Format.Font.Bold = True
                cel.AddParagraph("Verifica inerziale richiesta")
                ' For orientations above 0, a surface mass above 230 kg/m² skips the periodic
                ' check, and otherwise Yie must be strictly below 0.1; the remaining orientations
                ' skip the mass test and use a 0.18 limit.
                If parete.orient > 0 Then
                    ' --- massa superficiale
                    rig = tabella.AddRow
                    cel = rig.Cells(0)
                    cel.AddParagraph("Massa superficiale esclusi intonaci")
                    If parete.massaSupInt > 230 Then
                        cel = rig.Cells(1)
                        cel.AddParagraph(parete.massaSupInt.ToString("0.0") & " kg/m² > 230 kg/m²")
                        rig = tabella.AddRow
                        cel = rig.Cells(0)
                        cel.MergeRight = 1
                        cel.Shading.Color = Colors.LightGray
                        cel.Format.Font.Bold = True
                        cel.AddParagraph("Verifica trasmittanza periodica non richiesta")
                    Else
                        cel = rig.Cells(1)
                        cel.AddParagraph(parete.massaSupInt.ToString("0.0") & " kg/m² < 230 kg/m²")
                        rig = tabella.AddRow
                        cel = rig.Cells(0)
                        cel.MergeRight = 1
                        cel.Format.Font.Italic = True
                        cel.Format.Font.Bold = True
                        cel.AddParagraph("Verifica trasmittanza periodica necessaria")

                        ' --- trasmittanza periodica
                        rig = tabella.AddRow
                        cel = rig.Cells(0)
                        cel.AddParagraph("Trasmittanza periodica")
                        cel = rig.Cells(1)
                        cel.AddParagraph(parete.Yie.ToString("0.000") & " W/m²K")
                        Dim YieLim As Double = 0.1
                        rig = tabella.AddRow
                        cel = rig.Cells(0)
                        cel.AddParagraph("Trasmittanza periodica limite")
                        cel = rig.Cells(1)
                        cel.AddParagraph(YieLim & " W/m²K")
                        rig = tabella.AddRow
                        cel = rig.Cells(0)
                        cel.MergeRight = 1
                        cel.Format.Font.Bold = True

                        If parete.Yie < YieLim Then
                            cel.AddParagraph("Verifica superata")
                            cel.Format.Font.Bold = True
                            cel.Format.Shading.Color = Colors.LightGreen
                        Else
                            cel.AddParagraph("Verifica non superata")
                            cel.Format.Font.Color = Colors.White
                            cel.Format.Shading.Color = Colors.Red
                        End If
                    End If

                Else
                    ' --- trasmittanza periodica
                    rig = tabella.AddRow
                    cel = rig.Cells(0)
                    cel.AddParagraph("Trasmittanza periodica")
                    cel = rig.Cells(1)
                    cel.AddParagraph(parete.Yie.ToString("0.000") & " W/m²K")
                    Dim YieLim As Double = 0.18
                    rig = tabella.AddRow
                    cel = rig.Cells(0)
                    cel.AddParagraph("Trasmittanza periodica limite")
                    cel = rig.Cells(1)
                    cel.AddParagraph(YieLim & " W/m²K")
                    rig = tabella.AddRow
                    cel = rig.Cells(0)
                    cel.MergeRight = 1
                    cel.Format.Font.Bold = True
                    If parete.Yie < YieLim Then
                        cel.AddParagraph("Verifica superata")
                        cel.Format.Shading.Color = Colors.LightGreen
                    Else
                        cel.AddParagraph("Verifica non superata")
                        cel.Format.Font.Color = Colors.White
                        cel.Format.Shading.Color = Colors.Red
                    End If
                End If

            End If
        End If
        sezione.AddParagraph()
    End Sub


    ''' <summary>
    ''' Writes the structure description: an optional photo, the layer diagram beside the layer
    ''' list, the table of material properties, the symbol legend, and the stationary and dynamic
    ''' parameters.
    ''' </summary>
    Private Sub scriviStrati(ByRef sezione As Section, ByRef parete As clsParete, ByVal ind As Integer, Optional ByRef terra As clsControTerra = Nothing)
        Dim parg As Paragraph

        sezione.AddParagraph("Descrizione struttura", "Heading2")
        If fFoto <> "" Then
            Dim parF As Paragraph = sezione.AddParagraph()
            With parF
                .Format.Alignment = ParagraphAlignment.Center
                .AddImage(fFoto)
            End With
            sezione.AddParagraph("")
        End If
        Dim rig As Row

        'disegno tabella strati
        Dim mat As clsMateriale
        Dim tabella As New Table
        tabella.AddColumn(Unit.FromCentimeter(6.5))
        tabella.AddColumn(Unit.FromCentimeter(1))
        tabella.AddColumn(Unit.FromCentimeter(1.5))
        tabella.AddColumn(Unit.FromCentimeter(4))
        tabella.AddColumn(Unit.FromCentimeter(4))
        tabella.Rows.VerticalAlignment = VerticalAlignment.Center
        ' The layer table is sized to 12 rows, and the diagram cell merges down 11 rows so it
        ' covers all of them.
        Dim dimCol As Integer = 12

        rig = tabella.AddRow
        rig.Cells(0).MergeDown = dimCol - 1
        Dim strGraf As String
        strGraf = My.Computer.FileSystem.SpecialDirectories.Temp & "\graf" & ind & ".jpg"
        ' graficoCI saves the layer diagram as a 200 x 200 image to the per-structure temp path
        ' added just after it.
        graficoCI(Nothing, parete, 10, 20, 10, 20, strGraf, 200, 200, 100)
        rig.Cells(0).AddImage(strGraf)
        Dim indInit As Integer = 0
        ' Layers are centred vertically: with 4 layers indInit = Fix(8 / 2) = 4, so 3 blank rows
        ' follow the first row, the layers fill rows 5 to 8, and the trailing loop adds rows 9 to
        ' 12. With 12 or more layers no padding rows are added.
        If parete.materiali.Count < dimCol Then

            indInit = Fix((dimCol - parete.materiali.Count) / 2)
            For i = 1 To indInit - 1
                tabella.AddRow()
            Next
        End If

        For i = 1 To parete.materiali.Count

            rig = tabella.AddRow
            rig.Cells(1).Borders.Width = 1
            rig.Cells(1).AddParagraph(i.ToString)
            rig.Cells(2).Borders.Width = 1
            rig.Cells(2).AddParagraph(parete.materiali(i - 1).cat)
            ' A layer without a group description merges its description across cells 3 and 4; a
            ' grouped layer puts the group text in cell 3 and its own description in cell 4.
            If parete.materiali(i - 1).descrMulti = "" Then
                rig.Cells(3).MergeRight = 1
                rig.Cells(3).Borders.Width = 1
                rig.Cells(3).AddParagraph(parete.materiali(i - 1).descr)
            Else
                Dim strDescMulti As String = parete.materiali(i - 1).descrMulti
                rig.Cells(3).Borders.Width = 1
                rig.Cells(3).AddParagraph(parete.materiali(i - 1).descrMulti)
                rig.Cells(4).Borders.Width = 1
                rig.Cells(4).AddParagraph(parete.materiali(i - 1).descr)

                Dim j As Integer = 1
                ' Following layers with the same descrMulti get their own rows, and cell 3 of the
                ' first row merges down over them.
                Do While i + j <= parete.materiali.Count AndAlso parete.materiali(i - 1 + j).descrMulti = strDescMulti
                    tabella.AddRow()
                    Dim rg As Row = tabella.Rows(tabella.Rows.Count - 1)
                    rg.Cells(1).Borders.Width = 1
                    rg.Cells(1).AddParagraph((i + j).ToString)
                    rg.Cells(2).Borders.Width = 1
                    rg.Cells(2).AddParagraph(parete.materiali(i - 1 + j).cat)
                    rg.Cells(4).Borders.Width = 1
                    rg.Cells(4).AddParagraph(parete.materiali(i - 1 + j).descr)
                    j += 1
                    If i + j > parete.materiali.Count Then Exit Do
                Loop
                rig.Cells(3).MergeDown = j - 1
                ' Advancing i skips the grouped layers: if layers 2, 3 and 4 share a group, j ends
                ' at 3, cell 3 merges down 2 rows, i becomes 4, and the For step moves on to 5.
                i += j - 1
            End If
        Next
        For i = indInit + parete.materiali.Count + 1 To dimCol
            tabella.AddRow()
        Next

        sezione.Add(tabella)

        sezione.AddParagraph()

        parg = sezione.AddParagraph("")
        parg.AddLineBreak()
        parg.AddLineBreak()
        tabella = New Table
        tabella.Borders.Width = 1
        tabella.AddColumn("1cm")
        For i = 1 To 9
            tabella.AddColumn("1.8cm")
        Next i

        Dim col As Column
        col = tabella.Columns(0)
        col.Format.Alignment = ParagraphAlignment.Center
        For i = 1 To 9
            col = tabella.Columns(i)
            col.Format.Alignment = ParagraphAlignment.Right
        Next i
        rig = tabella.AddRow
        rig.Shading.Color = Colors.LightGray
        rig.VerticalAlignment = VerticalAlignment.Center
        rig.Format.Alignment = ParagraphAlignment.Center
        ' Each header cell puts the symbol and its unit on two lines; ρ, λ and μ are written as r,
        ' l and m in the Symbol font.
        parg = rig.Cells(1).AddParagraph("s")
        parg.AddLineBreak()
        parg.AddText("[m]")

        parg = rig.Cells(2).AddParagraph
        Dim fonteGrec As Font
        fonteGrec = New Font
        fonteGrec.Name = "Symbol"
        parg.AddFormattedText("r", fonteGrec)
        parg.AddLineBreak()
        parg.AddText("[kg/m³]")

        parg = rig.Cells(3).AddParagraph
        fonteGrec = New Font
        fonteGrec.Name = "Symbol"
        parg.AddFormattedText("l", fonteGrec)
        parg.AddLineBreak()
        parg.AddText("[W/mK]")

        parg = rig.Cells(4).AddParagraph("c")
        parg.AddLineBreak()
        parg.AddText("[J/kgK]")


        parg = rig.Cells(5).AddParagraph
        fonteGrec = New Font
        fonteGrec.Name = "Symbol"
        parg.AddFormattedText("m", fonteGrec)
        parg.AddLineBreak()
        parg.AddText(" [-]")

        parg = rig.Cells(6).AddParagraph("M")
        Dim font As New Font
        font.Subscript = True
        parg.AddFormattedText("s", font)
        parg.AddLineBreak()
        parg.AddText("[kg/m²]")

        parg = rig.Cells(7).AddParagraph("R")
        parg.AddLineBreak()
        parg.AddText("[m²K/W]")

        parg = rig.Cells(8).AddParagraph("S")
        parg.AddFormattedText("D", font)
        parg.AddLineBreak()
        parg.AddText("[m]")

        parg = rig.Cells(9).AddParagraph
        parg.AddText("a")
        parg.AddLineBreak()
        parg.AddText("[m²/Ms]")

        ' The surface resistances sit in the R column, Rse in the row above the layers and Rsi in
        ' the row below, so the column reads from outside to inside.
        rig = tabella.AddRow
        rig.Cells(7).AddParagraph(parete.Rse.ToString("0.00"))

        For i = 1 To parete.materiali.Count
            mat = parete.materiali(i - 1)

            rig = tabella.AddRow
            rig.Cells(0).AddParagraph(i.ToString)
            rig.Cells(1).AddParagraph(mat.spess.ToString("0.000"))
            rig.Cells(2).AddParagraph(mat.rho.ToString("0.0"))
            rig.Cells(3).AddParagraph(mat.lambda.ToString("0.000"))
            rig.Cells(4).AddParagraph(mat.C.ToString("0.0"))
            ' A mu of -1 is printed as "var" instead of a number.
            If mat.mu = -1 Then
                rig.Cells(5).AddParagraph("var")
            Else
                rig.Cells(5).AddParagraph(mat.mu.ToString("0.0"))
            End If
            rig.Cells(6).AddParagraph(mat.massaSup.ToString("0.0"))
            rig.Cells(7).AddParagraph(mat.Res.ToString("0.00"))
            rig.Cells(8).AddParagraph(mat.spEq.ToString("0.00"))
            ' Diffusivity is multiplied by 1e6 to match the m²/Ms unit: 1.2e-7 prints as "0.120".
            rig.Cells(9).AddParagraph((1000000 * mat.diff).ToString("0.000"))
        Next i
        rig = tabella.AddRow
        rig.Cells(7).AddParagraph(parete.Rsi.ToString("0.00"))
        sezione.Add(tabella)
        sezione.AddParagraph()
        tabella = New Table
        tabella.AddColumn("1cm")
        tabella.AddColumn("8cm")
        rig = tabella.AddRow
        rig.Cells(0).MergeRight = 1
        rig.Cells(0).Format.Font.Bold = True
        rig.Cells(0).AddParagraph("Elenco simboli")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("s")
        rig.Cells(1).AddParagraph("Spessore")
        rig = tabella.AddRow
        parg = rig.Cells(0).AddParagraph
        ' fonteGrec here is the last Symbol font created for the header, reused so the legend
        ' shows the same Greek letters.
        parg.AddFormattedText("r", fonteGrec)
        rig.Cells(1).AddParagraph("Densità")
        rig = tabella.AddRow
        parg = rig.Cells(0).AddParagraph
        parg.AddFormattedText("l", fonteGrec)
        rig.Cells(1).AddParagraph("Conduttività")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("c")
        rig.Cells(1).AddParagraph("Calore specifico")
        rig = tabella.AddRow
        parg = rig.Cells(0).AddParagraph
        parg.AddFormattedText("m", fonteGrec)
        rig.Cells(1).AddParagraph("Fattore di resistenza al vapore")
        rig = tabella.AddRow
        parg = rig.Cells(0).AddParagraph("M")
        parg.AddFormattedText("s", font)
        rig.Cells(1).AddParagraph("Massa superficiale")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("R")
        rig.Cells(1).AddParagraph("Resistenza termica")
        rig = tabella.AddRow
        parg = rig.Cells(0).AddParagraph("S")
        parg.AddFormattedText("D", font)
        rig.Cells(1).AddParagraph("Spessore equivalente d'aria")
        rig = tabella.AddRow
        parg = rig.Cells(0).AddParagraph
        parg.AddText("a")
        rig.Cells(1).AddParagraph("Diffusività")

        sezione.Add(tabella)
        sezione.AddParagraph()


        tabella = New Table
        tabella.AddColumn(Unit.FromCentimeter(4.5))
        For i = 1 To 4
            tabella.AddColumn(Unit.FromCentimeter(1.5))
        Next i

        tabella.Rows.VerticalAlignment = VerticalAlignment.Center
        Dim colonna As Column
        colonna = tabella.Columns(1)
        colonna.Format.Alignment = ParagraphAlignment.Right
        colonna = tabella.Columns(3)
        colonna.Format.Alignment = ParagraphAlignment.Right

        rig = tabella.AddRow
        rig.Cells(0).Format.Font.Bold = True
        ' The title row merges all five columns; the label cells below merge the first three
        ' columns, leaving value and unit in cells 3 and 4.
        rig.Cells(0).MergeRight = 4
        rig.Cells(0).AddParagraph("Parametri stazionari")
        rig = tabella.AddRow()
        rig.Cells(0).MergeRight = 2
        rig.Cells(0).AddParagraph("Spessore totale")
        rig.Cells(3).AddParagraph(parete.spess.ToString("0.000"))
        rig.Cells(4).AddParagraph("m")

        rig = tabella.AddRow
        rig.Cells(0).MergeRight = 2
        rig.Cells(0).AddParagraph("Massa superficiale")
        rig.Cells(3).AddParagraph(parete.massaSup.ToString("0.0"))
        rig.Cells(4).AddParagraph("kg/m²")

        rig = tabella.AddRow
        rig.Cells(0).MergeRight = 2
        rig.Cells(0).AddParagraph("Massa superficiale esclusi intonaci")
        rig.Cells(3).AddParagraph(parete.massaSupInt.ToString("0.0"))
        rig.Cells(4).AddParagraph("kg/m²")

        rig = tabella.AddRow
        rig.Cells(0).MergeRight = 2
        rig.Cells(0).AddParagraph("Resistenza")
        ' Resistance is computed as 1 / U, the same value the mould summary prints.
        rig.Cells(3).AddParagraph((1 / parete.U).ToString("0.00"))
        rig.Cells(4).AddParagraph("m²K/W")

        rig = tabella.AddRow
        rig.Cells(0).MergeRight = 2
        rig.Cells(0).AddParagraph("Trasmittanza U")
        rig.Cells(3).AddParagraph(parete.U.ToString("0.00"))
        rig.Cells(4).AddParagraph("W/m²K")

        If parete.bSupE = SupEsposta.Controterra Or parete.bSupE = SupEsposta.Interrato Then
            rig = tabella.AddRow
            rig.Cells(0).MergeRight = 2
            rig.Cells(0).AddParagraph("Trasmittanza struttura-terreno")
            rig.Cells(3).AddParagraph(parete.condSup.controTerra.U(parete.orient).ToString("0.00"))
            rig.Cells(4).AddParagraph("W/m²K")
        End If
        ' An empty row separates the stationary parameters from the dynamic ones.
        tabella.AddRow()

        ' The dynamic rows put winter values and units in cells 1-2 and summer values and units in
        ' cells 3-4.
        rig = tabella.AddRow
        rig.Format.Font.Bold = True
        rig.Cells(0).AddParagraph("Parametri dinamici")
        rig.Cells(1).MergeRight = 1
        rig.Cells(1).AddParagraph("Valori invernali")
        rig.Cells(3).Format.Alignment = ParagraphAlignment.Left
        rig.Cells(3).MergeRight = 1
        rig.Cells(3).AddParagraph("Valori estivi")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("Trasmittanza periodica Yie")
        rig.Cells(1).AddParagraph(parete.Yie.ToString("0.00"))
        rig.Cells(2).AddParagraph("W/m²K")
        rig.Cells(3).AddParagraph(parete.YieEst.ToString("0.00"))
        rig.Cells(4).AddParagraph("W/m²K")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("Fattore di attenuazione")
        rig.Cells(1).AddParagraph(parete.f.ToString("0.00"))
        rig.Cells(3).AddParagraph(parete.Fest.ToString("0.00"))

        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("Sfasamento")
        rig.Cells(1).AddParagraph(Fix(parete.phi) & "h " & (60 * (parete.phi - Fix(parete.phi))).ToString("0") & "'")
        rig.Cells(3).AddParagraph(Fix(parete.phiEst) & "h " & (60 * (parete.phiEst - Fix(parete.phiEst))).ToString("0") & "'")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("Capacità interna")
        rig.Cells(1).AddParagraph(parete.chiInt.ToString("0.0"))
        rig.Cells(2).AddParagraph("kJ/m²K")
        rig.Cells(3).AddParagraph(parete.chiIntEst.ToString("0.0"))
        rig.Cells(4).AddParagraph("kJ/m²K")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("Capacità esterna")
        rig.Cells(1).AddParagraph(parete.chiEst.ToString("0.0"))
        rig.Cells(2).AddParagraph("kJ/m²K")
        rig.Cells(3).AddParagraph(parete.chiEstEst.ToString("0.0"))
        rig.Cells(4).AddParagraph("kJ/m²K")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("Ammettenza interna")
        rig.Cells(1).AddParagraph(parete.Yii.ToString("0.00"))
        rig.Cells(2).AddParagraph("W/m²K")
        rig.Cells(3).AddParagraph(parete.YiiEst.ToString("0.00"))
        rig.Cells(4).AddParagraph("W/m²K")
        rig = tabella.AddRow
        rig.Cells(0).AddParagraph("Ammettenza esterna")
        rig.Cells(1).AddParagraph(parete.Yee.ToString("0.00"))
        rig.Cells(2).AddParagraph("W/m²K")
        rig.Cells(3).AddParagraph(parete.YeeEst.ToString("0.00"))
        rig.Cells(4).AddParagraph("W/m²K")
        sezione.Add(tabella)

    End Sub

    ''' <summary>
    ''' Exports the document held by the preview to RTF; cancelling the dialog leaves FileName empty
    ''' and nothing is written.
    ''' </summary>
    Private Sub btnRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRTF.Click
        ' --- Export RTF 
        Dim stFile As String
        Dim renderer As RtfDocumentRenderer
        Dim fd As New SaveFileDialog
        fd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        fd.Filter = "File Word (*.rtf)|*.rtf"
        fd.ShowDialog(Me)
        stFile = fd.FileName
        If stFile = "" Then Exit Sub
        renderer = New RtfDocumentRenderer
        renderer.Render(view.Document, stFile, "")
    End Sub

    ''' <summary>
    ''' Renders the preview's document to PDF, saves it to the chosen file and tries to open it with
    ''' the associated program; cancelling writes nothing.
    ''' </summary>
    Private Sub btnPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDF.Click
        Dim stFile As String
        Dim renderer As PdfDocumentRenderer
        Dim fd As New SaveFileDialog
        fd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        fd.Filter = "File PDF (*.pdf)|*.pdf"
        fd.ShowDialog(Me)
        stFile = fd.FileName
        If stFile = "" Then Exit Sub
        renderer = New PdfDocumentRenderer(False)
        renderer.Document = view.Document
        renderer.RenderDocument()
        ' Save the document...
        renderer.PdfDocument.Save(stFile)
        ' If no program can be started, the Win32Exception is swallowed and the saved file is
        ' kept.
        Try : Process.Start(stFile) : Catch ex As System.ComponentModel.Win32Exception : End Try ' Mono opens no associated program (Win32Exception)
    End Sub

    ''' <summary>
    ''' Prints through the preview's existing renderer; if the preview has not rendered anything
    ''' yet, the button does nothing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim renderer As DocumentRenderer
        renderer = view.Renderer
        If Not renderer Is Nothing Then
            Dim printDoc As New MigraDocPrintDocument
            Dim pd As New PrintDialog
            ' Cancel in the print dialog prints nothing.
            If pd.ShowDialog() <> DialogResult.OK Then Exit Sub
            printDoc.PrinterSettings = pd.PrinterSettings

            ' When the dialog's range is Selection, only the page shown in the preview is printed.
            If pd.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.Selection Then
                printDoc.SelectedPage = view.Page
            End If


            printDoc.Renderer = renderer
            printDoc.Print()
        End If
    End Sub

    ''' <summary>
    ''' Each navigation button moves the preview, then copies its page back to txtPag, which raises
    ''' TextChanged and sets the same page again.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        view.FirstPage()
        txtPag.Text = view.Page.ToString
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        view.PrevPage()
        txtPag.Text = view.Page.ToString
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        view.NextPage()
        txtPag.Text = view.Page.ToString
    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        view.LastPage()
        txtPag.Text = view.Page.ToString
    End Sub

    Private Sub txtPag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPag.KeyPress
        ' The typed character is replaced by whatever interi returns for it, so the box only
        ' receives what that filter lets through.
        e.KeyChar = interi(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Non-numeric text, including an empty box, is ignored. Out-of-range values are clamped: with
    ''' pagTot = 5, typing 9 sets the text to "5", which raises this handler again to show page 5
    ''' before the outer call also sets page 5; 0 becomes "1" the same way.
    ''' </summary>
    Private Sub txtPag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPag.TextChanged
        If Not IsNumeric(txtPag.Text) Then Exit Sub
        If CInt(txtPag.Text) < 1 Then txtPag.Text = "1"
        If CInt(txtPag.Text) > pagTot Then txtPag.Text = pagTot.ToString
        view.Page = CInt(txtPag.Text)
    End Sub


    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' The form is closed and then disposed explicitly.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The two zoom buttons switch between fitting the page width (BestFit) and showing the whole
    ''' page (FullPage).
    ''' </summary>
    Private Sub btnZoomPiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomPiu.Click
        view.Zoom = Zoom.BestFit
    End Sub

    Private Sub btnZoomMeno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomMeno.Click
        view.Zoom = Zoom.FullPage
    End Sub

    Private Sub frmRtfRep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
