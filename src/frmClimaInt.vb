Imports it.anit.base

''' <summary>
''' Screen bound to prog.condInt, the project's interior conditions, edited as frmFattTemp edits a
''' structure's own: each control writes its value there and the month grid is redrawn from it.
''' frmClima closes and disposes this form on Deactivate, so it reads prog.condInt whenever shown.
''' </summary>
Public Class frmClimaInt

    ''' <summary>
    ''' True until the first carica and while carica copies prog.condInt into the controls, so
    ''' the handlers (also raised by the designer's default texts) don't redraw the grid.
    ''' </summary>
    Dim bLoading As Boolean = True

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainThermophon
        Me.Size = frmMainThermophon.misuraInt()
        colForm(Me)

        anitForm.mesiGrd(Me.grdClimaInt, 0)

    End Sub

    Private Sub frmClimaInt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        ' Reloaded every time it is activated or shown again, as prog may have been replaced (Mono
        ' raises only VisibleChanged when a hidden MDI child is shown again).
        If Not Visible Then Exit Sub
        Call carica()
    End Sub

    ''' <summary>
    ''' Copies prog.condInt into the controls, shows the input frame of its calculation type and
    ''' then rebuilds the table.
    ''' </summary>
    Private Sub carica()
        bLoading = True
        With prog.condInt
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
            pnlNcost.Visible = (.nConst = 1)
            pnlNtemp.Visible = (.nConst <> 1)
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
            Select Case .tipoCalcSup
                Case 0
                    rbtDati0.Checked = True
                Case 1
                    rbtDati1.Checked = True
                Case 2
                    rbtDati2.Checked = True
            End Select
            fraConcVap.Visible = (.tipoCalcSup = 0)
            fraCostanti.Visible = (.tipoCalcSup = 1)
            fraProdVap.Visible = (.tipoCalcSup = 2)
        End With
        bLoading = False
        aggiorna()
    End Sub

    ''' <summary>
    ''' Writes the monthly conditions of prog.condInt into the grid (months 1-12 in rows 0-11; URe
    ''' and URi are fractions, shown as percentages) and marks the critical months as frmFattTemp
    ''' does. Once the critical months are found IndMese100 is nonzero, which unlocks "Elenco
    ''' strutture".
    ''' </summary>
    Private Sub aggiorna()
        prog.condInt.calcMesiCritici()
        With grdClimaInt
            For r As Integer = 1 To 12
                With .Rows(r - 1)
                    .Cells(0).Value = prog.condInt.Te(r).ToString("0.0")
                    .Cells(1).Value = prog.condInt.Pe(r).ToString("0.0")
                    .Cells(2).Value = (100 * prog.condInt.URe(r)).ToString("0.0")
                    .Cells(3).Value = prog.condInt.Ti(r).ToString("0.0")
                    .Cells(4).Value = prog.condInt.Pi(r).ToString("0.0")
                    .Cells(5).Value = (100 * prog.condInt.URi(r)).ToString("0.0")
                End With
            Next r

            For col As Integer = 0 To 5
                For row As Integer = 0 To 11
                    .Rows(row).Cells(col).Style.BackColor = applCol.colSfondo
                Next row
                If prog.condInt.IndMese100 > 0 Then
                    .Rows(prog.condInt.IndMese100 - 1).Cells(col).Style.BackColor = Color.LemonChiffon
                End If
                If prog.condInt.IndMese80 > 0 Then
                    .Rows(prog.condInt.IndMese80 - 1).Cells(col).Style.BackColor = Color.Yellow
                End If
            Next col
        End With
    End Sub

    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        rbtDati0.Checked = True
        rbtClasse3.Checked = True
    End Sub

    ''' <summary>
    ''' Only the checked button acts, and it leaves exactly one of the three input frames visible.
    ''' </summary>
    Private Sub rbtDati_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtDati2.CheckedChanged, rbtDati1.CheckedChanged, rbtDati0.CheckedChanged
        If bLoading Then Exit Sub

        Dim opt As RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If opt.Checked Then
            fraConcVap.Visible = (opt.Name = rbtDati0.Name)
            fraCostanti.Visible = (opt.Name = rbtDati1.Name)
            fraProdVap.Visible = (opt.Name = rbtDati2.Name)
            ' Tag "0" to "2" in the designer gives the calculation type.
            prog.condInt.tipoCalcSup = CByte(opt.Tag)
            aggiorna()
        End If
    End Sub

    Private Sub optRicAria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtNtemp.CheckedChanged, rbtNcost.CheckedChanged
        If bLoading Then Exit Sub

        Dim opt As RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If opt.Checked Then
            ' nConst 1 means a constant air change n. nConst 0 means n = a + bT.
            pnlNcost.Visible = (opt.Name = rbtNcost.Name)
            pnlNtemp.Visible = (opt.Name = rbtNtemp.Name)
            prog.condInt.nConst = CByte(opt.Tag)
            aggiorna()
        End If
    End Sub

    Private Sub rbtClasse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtClasse1.CheckedChanged, rbtClasse2.CheckedChanged, rbtClasse3.CheckedChanged, rbtClasse4.CheckedChanged, rbtClasse5.CheckedChanged
        If bLoading Then Exit Sub

        Dim opt As RadioButton = CType(sender, System.Windows.Forms.RadioButton)
        If opt.Checked Then
            ' Tag "1" to "5" in the designer gives the class number.
            prog.condInt.indClass = CByte(opt.Tag)
            aggiorna()
        End If
    End Sub

    Private Sub txtVolume_KeyPress(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVolume.KeyPress, txtTempInt.KeyPress, txtUmid.KeyPress, txtProdVap.KeyPress, txtRicAria.KeyPress, txtRicAria0.KeyPress, txtRicAria1.KeyPress
        ' Every numeric textbox on the form shares this key filter.
        e.KeyChar = anitUtil.Reali(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Each text box writes only its own field of prog.condInt, read through VirgPunto and Val (0
    ''' for empty text).
    ''' </summary>
    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTempInt.TextChanged, txtUmid.TextChanged, txtVolume.TextChanged, txtProdVap.TextChanged, txtRicAria.TextChanged, txtRicAria0.TextChanged, txtRicAria1.TextChanged
        If bLoading Then Exit Sub

        Dim v As Double = Val(anitUtil.VirgPunto(CType(sender, TextBox).Text))
        With prog.condInt
            If sender Is txtTempInt Then
                .Tint = v
            ElseIf sender Is txtUmid Then
                .PhiI = v
            ElseIf sender Is txtVolume Then
                .vol = v
            ElseIf sender Is txtProdVap Then
                .G = v
            ElseIf sender Is txtRicAria Then
                .ricAria = v
            ElseIf sender Is txtRicAria0 Then
                .ricAria0 = v
            Else
                .ricAria1 = v
            End If
        End With
        aggiorna()
    End Sub
End Class
