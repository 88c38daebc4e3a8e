' Shows how a chosen wet layer of a wall dries out over time. Each time the form becomes visible
' it builds a fresh clsGlaser from the selected wall and redraws the charts with no wet layer set.
' Picking a layer in cboStrati stores it in indBagnato, runs calcTempoAsciug, fills grdCond
' through scriviCond and redraws both pictures. bLoading keeps the combo handler inactive until
' Load has run.
Option Strict On
Option Explicit On

Imports it.anit.base

Public Class frmAsciug
    Private bLoading As Boolean = True
    Private VAP As clsGlaser
    Public IDpar As Integer

    ''' <summary>
    ''' Handles both Activated and VisibleChanged, so it can run more than once per showing. A new
    ''' clsGlaser is built every time, which discards any earlier drying calculation.
    ''' </summary>
    Private Sub frmAsciug_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, Me.VisibleChanged
        If Not Visible Then Exit Sub
        With Me
            ' IDpar is 1-based, hence the -1 when indexing prog.pareti.
            .VAP = New clsGlaser(prog.pareti.Item(Me.IDpar - 1))
        End With
        With Me.cboStrati.Items
            .Clear()
            ' Entries are numbered from 1, so SelectedIndex + 1 in the combo handler equals the
            ' number the user sees.
            For i As Integer = 1 To Me.VAP.parete.materiali.Count
                .Add(i & " - " & Me.VAP.parete.materiali.Item(i - 1).descr)
            Next i
        End With
        With Me.grdCond
            Dim Col As Integer
            ' Removes columns from the last one down to index 1, so removal never shifts an index
            ' still to be visited. Only the hidden first column built in New survives.
            For Col = .Columns.Count To 2 Step -1
                .Columns.RemoveAt(Col - 1)
            Next Col
        End With
        ' Resets the wet layer to 0 and hides the result label, so the form starts with nothing
        ' selected.
        Me.VAP.parete.indBagnato = 0
        Me.lblTempo.Visible = False
        Call grafCond()
        modGraf.graficoCI(Me.picInterf, Me.VAP.parete, 10, 10, 10, 20, "", 0, 0, 1)
        Call modGraf.grafInterf(Me.picInterf, Me.VAP, 10, 10, 10, 20)

    End Sub

    ''' <summary>
    ''' Clearing the flag here enables cboStrati_SelectedIndexChanged.
    ''' </summary>
    Private Sub frmAsciug_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Me.bLoading = False
        '
    End Sub

    ''' <summary>
    ''' Builds the fixed layout once: the MDI parent, the size from the main form, the hidden first
    ''' grid column and twelve month rows.
    ''' </summary>
    Public Sub New()
        '
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        Call colForm(Me)

        ' ******************************************************************************** 
        ' ********************************************************************************
        ' Imposta parent MDI 
        ' ********************************************************************************
        ' ******************************************************************************** 
        Me.MdiParent = frmMainThermophon
        ' ******************************************************************************** 
        ' ********************************************************************************
        ' Imposta dimensioni 
        ' ********************************************************************************
        ' ******************************************************************************** 
        Me.Size = frmMainThermophon.misuraInt()
        Me.lblTempo.MinimumSize = New Size(0, 20)

        With Me.grdCond

            ' ******************************************************************************** 
            ' ********************************************************************************
            ' Crea struttura colonne grdCond
            ' ********************************************************************************
            ' ******************************************************************************** 

            .Columns.Add("Mesi", "")
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(0).Frozen = True
            .Columns(0).ReadOnly = True
            .Columns(0).Width = 60
            .Columns(0).Visible = False

            ' ******************************************************************************** 
            ' ********************************************************************************
            ' Crea struttura righe grdCond
            ' ********************************************************************************
            ' ******************************************************************************** 

            .Rows.Add(12)
            Dim I As Integer
            Dim K As Integer
            ' K runs 10, 11, 12, 1, 2, ..., 9 for I = 0..11. For example, I = 0 gives 10 and I = 3
            ' gives 1. The rows therefore list months starting from the tenth.
            For I = 0 To 11
                ' mese corrente
                K = CInt(IIf(I < 3, I + 10, I - 2))
                .Rows(I).HeaderCell.Value = anitUtil.mese(K)
            Next I
        End With

    End Sub


    ''' <summary>
    ''' Draws into a new bitmap sized to picCond and then swaps it in. Passing v replaces VAP before
    ''' drawing; with no argument the current calculation is reused.
    ''' </summary>
    Friend Sub grafCond(Optional ByVal v As clsGlaser = Nothing)
        If v IsNot Nothing Then VAP = v

        '********************************************************************************
        ' Disegna il grafico delle condense accumulate
        '********************************************************************************

        Dim Pen1 As Pen
        Dim Brush1 As Brush
        Dim NrInterf As Integer

        Dim Immagine As Bitmap, GraphicsImage As Graphics
        With Me.picCond
            Immagine = New Bitmap(.ClientSize.Width, Me.picCond.ClientSize.Height)
        End With
        GraphicsImage = Graphics.FromImage(Immagine)
        Brush1 = New SolidBrush(Me.BackColor)       ' colore di sfondo della finestra parent
        Pen1 = New Pen(Color.Black, 0.3F)

        ' Proporzione del font
        Dim FontSize As Single
        FontSize = 7.5F

        ' formato di stampa delle scritte
        Dim SF1 As StringFormat
        SF1 = CType(StringFormat.GenericDefault.Clone, StringFormat)

        Dim MyFont As Font
        MyFont = New Font("MS Sans Serif", FontSize, FontStyle.Regular)

        Dim L As Integer ' lunghezza della scala dei mesi
        Dim H As Integer ' altezza della scala delle condense
        Dim Left As Integer
        Dim Top As Integer
        Dim YLegenda As Integer
        Dim CoordY As Double
        Dim CoordYP As Single
        Dim X, XP, Y, YP As Single
        Dim UnitaX As Single ' unità per mese
        Dim UnitaY As Single ' unità di condensa

        L = 300
        H = 150
        Left = 30
        Top = 30

        YLegenda = Top
        ' CoordY is the top of the vertical scale. MaMax is rounded to one decimal, raised in 0.1
        ' steps until it is not below MaMax, then floored at 1. For example, MaMax = 1.23 rounds
        ' to 1.2, rises to 1.3, and the scale labels read 260, 520, 780, 1040 and 1300.
        CoordY = Math.Round(Me.VAP.MaMax, 1) 'Zoom grafico in base al valore massimo di condensa
        Do While CoordY < Me.VAP.MaMax
            CoordY += 0.1
        Loop
        If CoordY < 1 Then CoordY = 1

        GraphicsImage.FillRectangle(Brush1, 0, 0, Me.picCond.ClientSize.Width, Me.picCond.ClientSize.Height)
        GraphicsImage.FillRectangle(Brushes.White, Left, Top, L, H)
        GraphicsImage.DrawRectangle(Pen1, Left, Top, L, H)
        ' The plot height is split into five bands. The labels show 1000 times the Ma values.
        UnitaY = CSng(H / 5)

        ' nrMesi = 0 is treated as 120 months, ten years. The combo handler reports that case as a
        ' drying time over ten years.
        If Me.VAP.nrMesi = 0 Then
            UnitaX = CSng(L / 120) ' 10 anni di passi mensili
        Else
            UnitaX = CSng(L / Me.VAP.nrMesi)
        End If
        SF1.Alignment = StringAlignment.Far
        If CoordY > 0 Then
            For I As Integer = 1 To 4
                CoordYP = Top + H - UnitaY * I
                GraphicsImage.DrawLine(Pens.Blue, Left, CoordYP, Left + L, CoordYP)
                GraphicsImage.DrawString(((1000 * I) * CoordY / 5).ToString("0"), MyFont, Brushes.Black, Left, CSng(CoordYP - MyFont.Height / 2), SF1)
            Next I

            GraphicsImage.DrawString((1000 * CoordY).ToString("0"), MyFont, Brushes.Black, Left, CSng(Top - MyFont.Height / 2), SF1)

            SF1.Alignment = StringAlignment.Center

            Dim NrMesi As Integer
            NrMesi = Me.VAP.nrMesi
            If NrMesi = 0 Then NrMesi = 120

            ' Below 24 months, every month gets a gridline and label. Otherwise a tick is drawn
            ' every 12 units for years 1 to 10, but only while I * 12 <= NrMesi. For example,
            ' NrMesi = 30 draws ticks for years 1 and 2 only.
            If NrMesi < 24 Then
                GraphicsImage.DrawString("Mesi", MyFont, Brushes.Black, Left, Top + H, SF1)

                For I As Integer = 1 To NrMesi
                    XP = Left + UnitaX * I
                    GraphicsImage.DrawLine(Pens.Blue, XP, Top, XP, Top + H)
                    GraphicsImage.DrawString(I.ToString, MyFont, Brushes.Black, XP, Top + H, SF1)
                Next I
            Else
                GraphicsImage.DrawString("Anni", MyFont, Brushes.Black, Left, Top + H, SF1)
                For I As Integer = 1 To 10
                    XP = Left + 12 * UnitaX * I
                    If I * 12 <= NrMesi Then
                        GraphicsImage.DrawLine(Pens.Blue, XP, Top, XP, Top + H)
                        GraphicsImage.DrawString(I.ToString, MyFont, Brushes.Black, XP, Top + H, SF1)
                    End If
                Next I
            End If
            SF1.Alignment = StringAlignment.Near

            '
            ' disegna le linee
            '
            For I As Integer = 2 To Me.VAP.interfacce.Count - 1
                Pen1.Width = 2.0!
                Dim IT As clsInterfaccia = Me.VAP.interfacce.Item(I - 1)

                If IT.bCond = True Then
                    NrInterf += 1

                    Dim R As Integer = 0
                    Dim G As Integer = 0
                    Dim B As Integer = 0

                    ' The condensing-interface counter gives the colour bits: red from the 4s bit,
                    ' green from the 2s bit, blue from the 1s bit. So 1 is blue, 2 green, 3 cyan,
                    ' 5 magenta and 6 yellow. From 7 on all three stay 0, giving black.
                    If NrInterf < 7 Then
                        R = NrInterf \ 4
                        Dim RG As Integer = NrInterf - 4 * R
                        G = RG \ 2
                        B = RG - 2 * G
                    End If

                    ' YLegenda is the vertical position of the legend entry, one text line plus 4
                    ' pixels below the previous one.
                    YLegenda += MyFont.Height + 4
                    X = Left
                    ' Maps Ma to pixels as Top + H - Ma * H / CoordY. The loop below reads Ma(0)
                    ' through Ma(NrMesi), so Ma must hold NrMesi + 1 values.
                    Y = CInt(Top + H - IT.Ma(0) * H / CoordY)

                    Pen1.Color = Color.FromArgb(R * 255, G * 255, B * 255)

                    ' The previous brush is disposed before a new one in the line colour replaces
                    ' it. This matters because a brush is created for every condensing interface.
                    Brush1.Dispose()
                    Brush1 = New SolidBrush(Pen1.Color)
                    GraphicsImage.DrawString("Interfaccia " & (I - 1), MyFont, Brush1, Left + L + 61, YLegenda - MyFont.GetHeight / 2, SF1)
                    GraphicsImage.DrawLine(Pen1, Left + L + 30, YLegenda, Left + L + 60, YLegenda)

                    For J As Integer = 1 To NrMesi
                        XP = X + UnitaX
                        YP = CInt(Top + H - IT.Ma(J) * H / CoordY)
                        GraphicsImage.DrawLine(Pen1, X, Y, XP, YP)
                        X = XP
                        Y = YP
                    Next J

                End If
            Next I
            '
            ' Condensa ammissibile
            '
            If Me.VAP.MaMax >= 0.5 Then
                Pen1.Width = 2.0!
                Pen1.Color = Color.Red

                Y = CInt(Top + H - 0.5 * H / CoordY)
                GraphicsImage.DrawLine(Pen1, Left, Y, Left + L, Y)
                Pen1.Width = 2.0!

                GraphicsImage.DrawString("500", MyFont, Brushes.Red, Left + L + 4, CSng(Y - MyFont.Height / 2), SF1)
            End If
        End If

        GraphicsImage.Flush()
        ' The old image is disposed before the new bitmap is assigned, so repeated redraws do not
        ' keep earlier bitmaps alive.
        If Me.picCond.Image IsNot Nothing Then Me.picCond.Image.Dispose()
        Me.picCond.Image = Immagine
        GraphicsImage.Flush()
        GraphicsImage.Dispose()
        Pen1.Dispose()
        Brush1.Dispose()
        MyFont.Dispose()

        '--------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Order matters here. indBagnato must be set before calcTempoAsciug, and the calculation must
    ''' finish before the grid and charts read its results. CByte throws OverflowException if the
    ''' selection number exceeds 255.
    ''' </summary>
    Private Sub cboStrati_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStrati.SelectedIndexChanged
        If Not Me.bLoading Then
            If Me.cboStrati.SelectedIndex >= 0 Then
                Me.VAP.parete.indBagnato = CByte(Me.cboStrati.SelectedIndex + 1)
                Me.VAP.calcTempoAsciug()
                Call scriviCond(Me.grdCond, Me.VAP, True)
                Me.lblTempo.Visible = True
                ' nrMesi = 0 means the layer did not dry within the ten-year horizon, shown in
                ' red. Any other value is the drying time in months, shown in green.
                If Me.VAP.nrMesi = 0 Then
                    Me.lblTempo.Text = "Tempo di asciugatura maggiore di 10 anni"
                    Me.lblTempo.BackColor = Color.Red
                Else
                    Me.lblTempo.Text = "Tempo di asciugatura: " & Me.VAP.nrMesi & " mesi"
                    Me.lblTempo.BackColor = Color.LightGreen
                End If
                Call grafCond()
                modGraf.graficoCI(Me.picInterf, Me.VAP.parete, 10, 10, 10, 20, "", 0, 0, 1)
                Call modGraf.grafInterf(Me.picInterf, Me.VAP, 10, 10, 10, 20)
                ' Unlike the activation handler, this path also draws the wet layer over the
                ' interface picture.
                Call modGraf.grafBagnato(Me.picInterf, Me.VAP.parete, 10, 10, 10, 20)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides this form instead of closing it, so the instance persists and the next VisibleChanged
    ''' rebuilds its data.
    ''' </summary>
    Private Sub cmdIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIndietro.Click
        Me.Hide()
        frmPress.Show()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub picInterf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInterf.Click

    End Sub
End Class
