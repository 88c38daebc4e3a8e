' Shows a vapour-pressure analysis of one wall taken from prog.pareti, with a grid of saturation
' and actual pressures for each month and interface, a legend of the layers and Glaser charts. On
' activation or when it becomes visible, the form rebuilds the clsGlaser calculation, the legend,
' the grid and the charts. scriviPress fills the grid and ticks the month checkboxes on frmMesi,
' and those ticks write into the wall's bGrafMese flags. Clicking a grid row or choosing a month
' in cboMese redraws the Glaser chart for that month.
Imports it.anit.base
Public Class frmPress
    ''' <summary>
    ''' Stays True until Load runs, so grid clicks and chkSuddiv changes are ignored while the form
    ''' is being built.
    ''' </summary>
    Private bLoading As Boolean = True
    Private picLegendaStrati As Bitmap
    ''' <summary>
    ''' Month number from 1 to 12 selected by grid click or combo, passed to grafGlaser.
    ''' </summary>
    Public imese As Integer
    ''' <summary>
    ''' Recreated on every activation, so all handlers see the latest calculation.
    ''' </summary>
    Private VAP As clsGlaser
    ''' <summary>
    ''' 1-based: the wall used is prog.pareti(IDpar - 1).
    ''' </summary>
    Public IDpar As Integer
    Private Sub cmdAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCond.Click
        ' The form is only hidden, and the shared frmCond instance receives the same wall index
        ' before being shown.
        Hide()
        frmCond.IDpar = Me.IDpar
        frmCond.Show()
    End Sub
    Private Sub cmdIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Owner.Visible = True
        Me.Close()
    End Sub
    Sub scriviPress()
        ' intmesi is the position in the cycle that starts in October (0 = October), and mese is
        ' the calendar month (1 = January).
        Dim mese As Integer, intmesi As Integer
        Dim intprima As Integer
        Dim itf As clsInterfaccia
        Dim j As Integer
        With grdPress
            'visualizzazione delle pressioni nella prima e nella seconda riga di ogni ciclo
            For intmesi = 0 To 11
                ' Maps the cycle position to a calendar month: 0 gives 10 (October), 2 gives 12, 3
                ' gives 1 (January), 11 gives 9 (September).
                mese = IIf(intmesi < 3, intmesi + 10, intmesi - 2)
                itf = VAP.interfacce(0)
                ' Each month uses two grid rows: the even row holds saturation pressure (PressS)
                ' and the odd row actual pressure (Press), matching the grdLegenda rows.
                intprima = intmesi * 2
                For j = 1 To VAP.interfacce.Count
                    itf = VAP.interfacce(j - 1)
                    grdPress.Rows(intprima).Cells(j - 1).Value = itf.PressS(mese).ToString("0.0")
                    grdPress.Rows(intprima + 1).Cells(j - 1).Value = itf.Press(mese).ToString("0.0")
                Next j
                ' The month checkbox is cleared first and set again below only if some interface
                ' condenses or evaporates. Every change fires chkMese_CheckedChanged, which
                ' updates bGrafMese.
                CType(frmMesi.Controls.Item("chkMese" & mese), CheckBox).Checked = False
                intprima = intprima + 1
                'condesazione/evaporazone per interfaccia nel mese corrente
                For j = 2 To VAP.interfacce.Count
                    itf = VAP.interfacce(j - 1)
                    ' A positive Gc is shown as condensation (yellow) and a negative one as
                    ' evaporation (cyan), the same colours as the legend. Zero gives grey.
                    If itf.Gc(intmesi + 1) > 0 Then
                        .Rows(intprima).Cells(j - 1).Style.BackColor = Color.Yellow
                        CType(frmMesi.Controls.Item("chkMese" & mese), CheckBox).Checked = True
                    ElseIf itf.Gc(intmesi + 1) < 0 Then
                        .Rows(intprima).Cells(j - 1).Style.BackColor = Color.Cyan
                        CType(frmMesi.Controls.Item("chkMese" & mese), CheckBox).Checked = True
                    Else
                        .Rows(intprima).Cells(j - 1).Style.BackColor = Color.LightGray
                    End If
                Next j
            Next intmesi
        End With
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainThermophon
        Me.Size = frmMainThermophon.misuraInt()
        colForm(Me)
        ' The four legend rows explain the two pressure rows per month and the two cell colours
        ' used by scriviPress.
        With grdLegenda
            .Rows.Add(4)
            .Rows(0).Cells(0).Value = "Pressione saturazione[Pa]"
            .Rows(1).Cells(0).Value = "Pressione [Pa]"
            .Rows(2).Cells(0).Value = "Condensazione"
            .Rows(2).Cells(0).Style.BackColor = Color.Yellow
            .Rows(3).Cells(0).Value = "Evaporazione"
            .Rows(3).Cells(0).Style.BackColor = Color.Cyan
        End With
    End Sub
    ''' <summary>
    ''' Handles both Activated and VisibleChanged, so a full recalculation runs each time the form
    ''' is shown or focused. It returns at once when the form is being hidden.
    ''' </summary>
    Private Sub frmPress_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, Me.VisibleChanged
        If Not Visible Then Exit Sub
        Dim i As Integer, j As Integer, k As Integer
        Dim x As Integer
        Dim xStrato As Integer
        VAP = New clsGlaser(prog.pareti(IDpar - 1))
        ' The new calculation keeps the subdivision chosen with chkSuddiv.
        If Not chkSuddiv.Checked Then VAP.Rmax = 25000
        VAP.calcCond()
        'inizializzo la legenda
        If picLegendaStrati IsNot Nothing Then picLegendaStrati.Dispose()
        ' Each layer is 50 px wide with a 50 px margin on each side. For example, 3 layers give a
        ' 250 px bitmap, with layers starting at 50, 100 and 150 and the internal surface at 200.
        picLegendaStrati = New Bitmap(50 * (VAP.parete.materiali.Count + 2), 60)
        Dim f1 As System.Drawing.Font = Me.Font
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Me.picLegendaStrati)
        Dim p As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim pf As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim sfMez As System.Drawing.StringFormat = System.Drawing.StringFormat.GenericTypographic.Clone()
        sfMez.FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.NoClip
        sfMez.Alignment = StringAlignment.Center
        g.Clear(Color.LightGray)
        'strati
        For i = 1 To VAP.parete.materiali.Count
            pf.Color = modGraf.coloreCI(VAP.parete.materiali(i - 1).cat)
            xStrato = 50 + (i - 1) * 50
            g.FillRectangle(pf, xStrato, 10, 51, 31)
            g.DrawLine(p, xStrato, 10, xStrato, 40)
            g.DrawString(i & " - " & _
                         VAP.parete.materiali(i - 1).cat, _
                         f1, System.Drawing.Brushes.Black, xStrato + 25, 10 + (30 - f1.Height) / 2, sfMez)
            ' The last layer has no interface label after it, because "Sup.Int." is drawn at that
            ' position below.
            If i = VAP.parete.materiali.Count Then Exit For
            g.DrawString("Interf." & i, f1, System.Drawing.Brushes.Black, xStrato + 50, 42, sfMez)
        Next i
        g.DrawString("Sup.Est.", f1, System.Drawing.Brushes.Black, 50, 42, sfMez)
        g.DrawString("Sup.Int.", f1, System.Drawing.Brushes.Black, 50 + VAP.parete.materiali.Count * 50, 42, sfMez)
        g.DrawLine(p, 50 + VAP.parete.materiali.Count * 50, 10, 50 + VAP.parete.materiali.Count * 50, 40)
        g.Dispose()
        p.Dispose()
        pf.Dispose()
        sfMez.Dispose()
        'pressioni nei mesi nelle interfacce
        With grdPress
            .Columns.Clear()
            .Columns.Add("ColPressEst", "Press. Est.")
            .Columns(0).Frozen = True
            .Columns(0).ReadOnly = True
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            ' The outer Press. Est. and Press. Int. columns count as interfaces, so the grid has
            ' exactly interfacce.Count columns. This is the column range that scriviPress indexes.
            For k = 1 To VAP.interfacce.Count - 2
                .Columns.Add("ColInterf" & k, "Interf. " & k)
                .Columns(k).ReadOnly = True
                .Columns(k).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(k).SortMode = DataGridViewColumnSortMode.NotSortable
            Next k
            .Columns.Add("ColPressInt", "Press. Int.")
            .Columns(.Columns.Count - 1).ReadOnly = True
            .Columns(.Columns.Count - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(.Columns.Count - 1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Rows.Add(24)
            For j = 0 To 22 Step 2
                ' Labels only the even row of each pair. j = 0 gives (0 + 9) Mod 12 + 1 = 10, so
                ' the grid starts at October, matching scriviPress.
                .Rows(j).HeaderCell.Value = anitUtil.mese((j / 2 + 9) Mod 12 + 1)
            Next j
        End With
        With grdPress
            'assegnazione della larghezza delle colonne in funzione della larghezza del controllo
            x = CInt((.ClientSize.Width - .Columns(0).Width) / (.Columns.Count - 1))
            If x > 60 Then x = 60
            For j = 0 To .Columns.Count - 1
                .Columns(j).Width = x
            Next j
            'assegnazione della altezza delle righe in funzione della altezza del controllo
            x = CInt((.ClientSize.Height - .ColumnHeadersHeight) / 24)
            If x < .RowTemplate.Height Then x = .RowTemplate.Height
            For j = 0 To 23
                .Rows(j).Height = x
            Next
        End With
        ' The conditions button is only usable, and shown red, when the wall reports condensation
        ' (bCond).
        btnCond.Enabled = VAP.parete.bCond
        If VAP.parete.bCond Then
            btnCond.BackColor = Color.Red
        Else
            btnCond.BackColor = Color.Green
        End If
        Call scriviPress()
        grafGlaser(0, picPress, VAP, "", 0, 0)
        graficoCI(picInterf, VAP.parete, 10, 10, 10, 20, "", 0, 0, 1)
        grafInterf(picInterf, VAP, 10, 10, 10, 20)
    End Sub
    Private Sub frmPress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bLoading = False
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub grdPress_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPress.CellClick
        If e.RowIndex < 0 Then Exit Sub
        If bLoading = True Then Exit Sub
        ' Turns the row back into a calendar month. Row 0 (October) gives -2, which becomes 10.
        ' Row 6 gives 1 (January). Row 22 gives 9. Setting the combo index fires
        ' cboMese_SelectedIndexChanged, which redraws the chart.
        imese = e.RowIndex \ 2 - 2
        If imese < 1 Then imese += 12
        cboMese.SelectedIndex = imese - 1
    End Sub
    Private Sub btnAsciug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAsciug.Click
        Me.Hide()
        frmAsciug.IDpar = IDpar
        frmAsciug.Show()
    End Sub
    Private Sub grdPress_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPress.CellContentClick
    End Sub
    Private Sub cboMese_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMese.SelectedIndexChanged
        ' Index 0 is month 1, and that is passed to grafGlaser. Month 0 is used on activation.
        imese = cboMese.SelectedIndex + 1
        grafGlaser(imese, picPress, VAP, "", 0, 0)
    End Sub
    Private Sub Frame1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame1.Enter
    End Sub
    Private Sub chkSuddiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSuddiv.CheckedChanged
        If bLoading Then Exit Sub
        If chkSuddiv.Checked = True Then
            VAP.Rmax = 0.25
        Else
            VAP.Rmax = 25000
        End If
        ' Re-runs the whole activation routine, which rebuilds VAP and recalculates before
        ' redrawing.
        Call frmPress_Activated(Nothing, Nothing)
    End Sub

    Private Sub chkMese_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMese1.CheckedChanged, chkMese2.CheckedChanged, chkMese3.CheckedChanged, chkMese4.CheckedChanged, chkMese5.CheckedChanged, chkMese6.CheckedChanged, chkMese7.CheckedChanged, chkMese10.CheckedChanged, chkMese11.CheckedChanged, chkMese12.CheckedChanged, chkMese9.CheckedChanged, chkMese8.CheckedChanged
        ' VAP is Nothing until the first activation, so early checkbox events are ignored.
        If VAP Is Nothing Then Exit Sub
        Dim c As CheckBox = sender
        If c.Checked Then
            ' The checkbox Tag holds the month index into bGrafMese: 1 marks the month, 0 clears
            ' it.
            VAP.parete.bGrafMese(CInt(c.Tag)) = 1
        Else
            VAP.parete.bGrafMese(CInt(c.Tag)) = 0
        End If
    End Sub
End Class
