' Edits the internal surface conditions of one wall (parete.condSup) and shows their monthly
' results in a 12-row grid. Activating or showing the form picks the wall, then carica copies
' condSup into the controls and calls aggiorna, which recomputes and redraws the grid and result
' labels. The change handlers write one control back into condSup and call aggiorna again.
' bLoading starts True and is cleared only after the first carica, so guarded handlers ignore the
' control changes that this first load fires. It is never set back to True, so later carica calls
' do fire them.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System


Public Class frmFattTemp

    ''' <summary>
    ''' True until the first activation finishes loading; the guarded handlers exit while it is set.
    ''' Not every handler checks it.
    ''' </summary>
    Dim bLoading As Boolean = True
    Public IDpar As Integer

    Dim parete As it.anit.base.clsParete

    ''' <summary>
    ''' Pushes condSup into the controls. Setting Checked, SelectedIndex or Text here raises the
    ''' matching change events, and the unguarded handlers run even during the first load.
    ''' </summary>
    Private Sub carica()
        With parete.condSup
            If .bDefault = 1 Then
                chkBdefault.Checked = True
            Else
                chkBdefault.Checked = False
            End If

            txtTempInt.Text = .Tint.ToString
            txtUmid.Text = .PhiI.ToString
            txtVolume.Text = .vol.ToString
            txtProdVap.Text = .G.ToString
            txtRicAria.Text = .ricAria.ToString
            txtRicAria0.Text = .ricAria0.ToString
            txtRicAria1.Text = .ricAria1.ToString

            If .nConst = 1 Then
                rbtNcost.Checked = True
            Else
                rbtNtemp.Checked = True
            End If
            ' Exactly one panel is shown: nConst = 1 shows pnlNcost, any other value shows
            ' pnlNtemp.
            pnlNcost.Visible = (.nConst = 1)
            pnlNtemp.Visible = (.nConst <> 1)
            Select Case .tipoCalcSup
                Case 0
                    rbtDati0.Checked = True
                    ' The class option is restored only when tipoCalcSup is 0; values outside 1 to
                    ' 5 leave every class button as it was.
                    Select Case .indClass
                        Case 1
                            rbtClasse1.Checked = True
                        Case 2
                            rbtClasse2.Checked = True
                        Case 3
                            rbtClasse3.Checked = True
                        Case 4
                            rbtClasse4.Checked = True
                        Case 5
                            rbtClasse5.Checked = True
                    End Select
                Case 1
                    rbtDati1.Checked = True
                Case 2
                    rbtDati2.Checked = True
            End Select
            If .bSupI = 1 Or .bSupE = 1 Then
                grpAmbConf.Visible = True
                Dim btr As Double = .btr
                ' tipoAmbNrisc is 1-based and the combo index is 0-based, so 1 selects index 0.
                cboAmbConf.SelectedIndex = .tipoAmbNrisc - 1
                txtBtr.Text = btr.ToString
            Else
                grpAmbConf.Visible = False
            End If
        End With
        aggiorna()
    End Sub
    Private Sub redimColumns()
        With grdFattTemp
            Dim w As Integer = CInt(.ClientSize.Width / 8)

            For i As Integer = 1 To 7
                .Columns(i).Width = w
            Next i
            .Columns(0).Width = .ClientSize.Width - w * 7 - 1 / 1000

            Dim h As Integer = CInt((.ClientSize.Height - .ColumnHeadersHeight) / 7)
            For i As Integer = 1 To 7
                .Rows(i).Height = h
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Recomputes through calcMesiCritici and fills row r-1 from the 1-based month arrays, so month
    ''' 1 goes into row 0 and month 12 into row 11.
    ''' </summary>
    Private Sub aggiorna()
        parete.condSup.calcMesiCritici()
        With grdFattTemp
            For r As Integer = 1 To 12
                With .Rows(r - 1)
                    .Cells(0).Value = parete.condSup.Te(r).ToString("0.0")
                    .Cells(1).Value = parete.condSup.Pe(r).ToString("0.0")
                    ' The stored value is scaled by 100, so 0.65 is shown as 65.0.
                    .Cells(2).Value = (100 * parete.condSup.URe(r)).ToString("0.0")
                    .Cells(3).Value = parete.condSup.Ti(r).ToString("0.0")
                    .Cells(4).Value = parete.condSup.Pi(r).ToString("0.0")
                    .Cells(5).Value = (100 * parete.condSup.URi(r)).ToString("0.0")
                    .Cells(6).Value = parete.condSup.pSat80(r).ToString("0.0")
                    .Cells(7).Value = parete.condSup.TsupMin80(r).ToString("0.0")
                    .Cells(8).Value = parete.condSup.TsupMin100(r).ToString("0.0")
                    .Cells(9).Value = parete.condSup.FattTemp80(r).ToString("0.000")
                    .Cells(10).Value = parete.condSup.FattTemp100(r).ToString("0.000")
                End With
            Next r

            ' Every cell is first reset to the normal background, then the two critical-month rows
            ' are tinted. Yellow is applied after LemonChiffon, so it wins when both indices name
            ' the same month. An index of 0 means no month, so nothing is tinted; for example,
            ' IndMese80 = 3 tints row 2.
            Dim col, row As Integer
            For col = 0 To 10
                For row = 0 To 11
                    .Rows(row).Cells(col).Style.BackColor = applCol.colSfondo
                Next row
                If parete.condSup.IndMese100 > 0 Then
                    .Rows(parete.condSup.IndMese100 - 1).Cells(col).Style.BackColor = Color.LemonChiffon
                End If
                If parete.condSup.IndMese80 > 0 Then
                    .Rows(parete.condSup.IndMese80 - 1).Cells(col).Style.BackColor = Color.Yellow
                End If
            Next col
        End With

        ' verCondSup runs after the grid is filled, and the labels below read the indices, minima
        ' and bMuffaSup as it leaves them.
        parete.verCondSup()

        lblMese100.Text = it.anit.base.anitUtil.mese(parete.condSup.IndMese100)
        lblMese80.Text = it.anit.base.anitUtil.mese(parete.condSup.IndMese80)

        ' "---" is shown when the minimum is negative or when no critical month exists.
        If parete.condSup.ResMin100 < 0 Or parete.condSup.IndMese100 = 0 Then
            lblRmin100.Text = "---"
        Else
            lblRmin100.Text = parete.condSup.ResMin100.ToString("#0.000")
        End If
        If parete.condSup.ResMin80 < 0 Or parete.condSup.IndMese80 = 0 Then
            lblRmin80.Text = "---"
        Else
            lblRmin80.Text = parete.condSup.ResMin80.ToString("#0.000")
        End If
        lblR.Text = (1 / parete.U).ToString("#0.000")
        ' The colour follows bMuffaSup alone: green for 0 and red for any other value.
        If parete.bMuffaSup = 0 Then
            lblRmin80.BackColor = Color.Green
        Else
            lblRmin80.BackColor = Color.Red
        End If
        lblRmin80.ForeColor = Color.White
    End Sub

    Private Sub frmFattTemp_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        If Not Visible Then Exit Sub
        ' IDpar is 1-based, so 1 selects prog.pareti item 0. Zero or an out-of-range value gives a
        ' new wall built on prog.clima, and the code here does not add it to prog.pareti.
        If IDpar > 0 And IDpar <= prog.pareti.Count Then
            parete = prog.pareti.Item(IDpar - 1)
        Else
            parete = New it.anit.base.clsParete(prog.clima)
        End If
        parete.bSupE = parete.bSupE
        parete.bSupI = parete.bSupI
        carica()
        bLoading = False
    End Sub

    ''' <summary>
    ''' Checking these two buttons fires their CheckedChanged handlers, which set tipoCalcSup to 0
    ''' and indClass from rbtClasse3's Tag.
    ''' </summary>
    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        rbtDati0.Checked = True
        rbtClasse3.Checked = True
    End Sub

    ''' <summary>
    ''' Handles only the button that became checked, because the one being unchecked also raises the
    ''' event. It shows the frame that matches the chosen mode and stores the mode as tipoCalcSup 0,
    ''' 1 or 2.
    ''' </summary>
    Private Sub rbtDati_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtDati2.CheckedChanged, rbtDati1.CheckedChanged, rbtDati0.CheckedChanged
        Dim opt As RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If opt.Checked Then
            With grdFattTemp
                For col As Integer = 2 To 8
                    For row As Integer = 1 To 7
                        .Rows(row).Cells(col).Value = ""
                    Next row
                Next col
            End With

            fraConcVap.Visible = (opt.Name = rbtDati0.Name)
            fraCostanti.Visible = (opt.Name = rbtDati1.Name)
            fraProdVap.Visible = (opt.Name = rbtDati2.Name)

            If opt.Name = rbtDati1.Name Then
                parete.condSup.tipoCalcSup = 1
                ' Choosing mode 1 reads the current temperature text again, because txtTempInt's
                ' handler may not have stored it while bLoading was set.
                parete.condSup.Tint = Val(it.anit.base.anitUtil.VirgPunto(txtTempInt.Text))
            ElseIf opt.Name = rbtDati0.Name Then
                parete.condSup.tipoCalcSup = 0
            Else
                parete.condSup.tipoCalcSup = 2
            End If
            With grdFattTemp
                Dim row As Integer
                ' Rows 1 to 3 show months 10 to 12 (row + 9) and rows 4 to 7 show months 1 to 4
                ' (row - 3). A month is shown only where prog.clima.risc is positive; for example,
                ' row 5 shows Ti(2).
                For row = 1 To 3
                    If prog.clima.risc(row + 9) > 0 Then
                        .Rows(row).Cells(2).Value = parete.condSup.Ti(row + 9).ToString("0.00")
                    End If
                Next row
                For row = 4 To 7
                    If prog.clima.risc(row - 3) > 0 Then
                        .Rows(row).Cells(2).Value = parete.condSup.Ti(row - 3).ToString("0.00")
                    End If
                Next row
            End With
            aggiorna()
        End If
    End Sub

    Private Sub optRicAria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtNtemp.CheckedChanged, rbtNcost.CheckedChanged

        If bLoading Then Exit Sub

        Dim opt As RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If opt.Checked Then
            ' nConst is 1 for the rbtNcost choice and 0 otherwise, matching the panel test in
            ' carica.
            If opt.Name = rbtNcost.Name Then
                pnlNcost.Visible = True
                pnlNtemp.Visible = False
                parete.condSup.nConst = 1
            Else
                pnlNcost.Visible = False
                pnlNtemp.Visible = True
                parete.condSup.nConst = 0
            End If
            aggiorna()
        End If

    End Sub

    Private Sub rbtClasse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtClasse1.CheckedChanged, rbtClasse2.CheckedChanged, rbtClasse3.CheckedChanged, rbtClasse4.CheckedChanged, rbtClasse5.CheckedChanged
        If bLoading Then Exit Sub

        Dim opt As RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If opt.Checked Then
            ' The class number comes from the button's Tag. CByte requires it to convert to a
            ' value from 0 to 255, otherwise it throws.
            parete.condSup.indClass = CByte(opt.Tag)
            aggiorna()
        End If
    End Sub

    Private Sub txtVolume_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVolume.KeyPress, txtTempInt.KeyPress, txtUmid.KeyPress, txtProdVap.KeyPress, txtRicAria.KeyPress, txtRicAria0.KeyPress, txtRicAria1.KeyPress
        ' Each keystroke in the seven numeric boxes is replaced by the character anitUtil.Reali
        ' returns.
        e.KeyChar = it.anit.base.anitUtil.Reali(e.KeyChar)
    End Sub

    Private Sub txtVolume_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVolume.TextChanged
        If bLoading Then Exit Sub

        ' Val accepts only '.' as the decimal separator and stops at the first character it cannot
        ' read. For example, "12abc" gives 12 and empty text gives 0.
        parete.condSup.vol = Val(it.anit.base.anitUtil.VirgPunto(txtVolume.Text))
        aggiorna()
    End Sub

    Private Sub txtUmid_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUmid.TextChanged
        If bLoading Then Exit Sub

        parete.condSup.PhiI = Val(it.anit.base.anitUtil.VirgPunto(txtUmid.Text))
        aggiorna()
    End Sub

    Private Sub txtTempInt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTempInt.TextChanged
        If bLoading Then Exit Sub

        parete.condSup.Tint = Val(it.anit.base.anitUtil.VirgPunto(txtTempInt.Text))

        With grdFattTemp
            Dim row As Integer
            For row = 1 To 3
                If prog.clima.risc(row + 9) > 0 Then
                    .Rows(row).Cells(2).Value = parete.condSup.Ti(row + 9).ToString("0.00")
                End If
            Next row
            For row = 4 To 7
                If prog.clima.risc(row - 3) > 0 Then
                    .Rows(row).Cells(2).Value = parete.condSup.Ti(row - 3).ToString("0.00")
                End If
            Next row
        End With
        aggiorna()
    End Sub

    ''' <summary>
    ''' The sender's Tag picks the field: "cost", "0" or "1". Any other tag stores nothing, but
    ''' aggiorna still runs. A box with no Tag makes ToString throw.
    ''' </summary>
    Private Sub txtRicAria_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRicAria.TextChanged, txtRicAria0.TextChanged, txtRicAria1.TextChanged
        If bLoading Then Exit Sub
        Dim txt As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim tag As String = txt.Tag.ToString
        If tag = "cost" Then
            parete.condSup.ricAria = Val(it.anit.base.anitUtil.VirgPunto(txtRicAria.Text))
        ElseIf tag = "0" Then
            parete.condSup.ricAria0 = Val(it.anit.base.anitUtil.VirgPunto(txtRicAria0.Text))
        ElseIf tag = "1" Then
            parete.condSup.ricAria1 = Val(it.anit.base.anitUtil.VirgPunto(txtRicAria1.Text))
        End If

        aggiorna()
    End Sub

    Private Sub txtProdVap_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtProdVap.TextChanged
        If bLoading Then Exit Sub

        parete.condSup.G = Val(it.anit.base.anitUtil.VirgPunto(txtProdVap.Text))
        aggiorna()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainThermophon
        colForm(Me)

        ' The three data frames are stacked at one position, so whichever rbtDati makes visible
        ' takes the same place.
        fraCostanti.Left = fraConcVap.Left
        fraProdVap.Left = fraConcVap.Left
        fraCostanti.Top = fraConcVap.Top
        fraProdVap.Top = fraConcVap.Top

        it.anit.base.anitForm.mesiGrd(Me.grdFattTemp, 0)

    End Sub

    ''' <summary>
    ''' Checking replaces condSup with a clone of prog.condInt. bSupI, bSupE and orient are saved
    ''' before the replacement and restored after it, then carica refreshes the controls and the
    ''' input frames are locked. Unchecking keeps the current values and only clears bDefault. There
    ''' is no bLoading guard, so this also runs when carica ticks the box during the first load.
    ''' </summary>
    Private Sub chkBdefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBdefault.CheckedChanged
        If chkBdefault.Checked Then
            parete.condSup.bDefault = 1
            Dim bLocI As Byte = parete.bSupI
            Dim bLocE As Byte = parete.bSupE
            Dim lOrient As Integer = parete.orient
            parete.condSup = prog.condInt.clone
            parete.condSup.bDefault = 1
            parete.bSupI = bLocI
            parete.bSupE = bLocE
            parete.orient = lOrient

            carica()
            fraDatiNoti.Enabled = False
            fraConcVap.Enabled = False
            fraProdVap.Enabled = False
            fraCostanti.Enabled = False
        Else
            parete.condSup.bDefault = 0
            fraDatiNoti.Enabled = True
            fraConcVap.Enabled = True
            fraProdVap.Enabled = True
            fraCostanti.Enabled = True
        End If

    End Sub

    Private Sub cboAmbConf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAmbConf.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected; otherwise index + 1 is stored back as the
        ' 1-based tipoAmbNrisc.
        If cboAmbConf.SelectedIndex < 0 Then Exit Sub
        parete.condSup.tipoAmbNrisc = CByte(cboAmbConf.SelectedIndex + 1)
        txtBtr.Text = parete.condSup.btr.ToString
        aggiorna()
    End Sub

    Private Sub frmFattTemp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' There is no bLoading guard, so every programmatic assignment to txtBtr, from carica or the
    ''' combo handler, also stores btr and recomputes.
    ''' </summary>
    Private Sub txtBtr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBtr.TextChanged
        parete.condSup.btr = Val(it.anit.base.anitUtil.VirgPunto(txtBtr.Text))
        aggiorna()
    End Sub
End Class
