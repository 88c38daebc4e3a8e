' Shows, for one wall of the current project, a 24-hour table of outdoor temperature, irradiation,
' external surface temperature and attenuated temperature, and draws it in a chart. Whenever the
' form becomes visible, it rebuilds te from the wall chosen by IDpar and refills the grid through
' scriviTemp. Radio buttons, txtAlpha and chkIrr change te's fields, then redraw. bLoading blocks
' these handlers until Load has run.
Imports it.anit.base

Public Class frmTempest

    Dim bLoading As Boolean = True
    Dim theta_max As Double 'massima sovratemperatura tra clima ed esterno

    Dim te As clsTempEst
    Public IDpar As Integer


    ''' <summary>
    ''' Hiding the form also raises VisibleChanged, hence the early exit. A new te replaces the old
    ''' one, so alpha, orientation and bIrr set earlier are not carried over.
    ''' </summary>
    Private Sub frmTempest_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        If Not Visible Then Exit Sub
        ' IDpar is 1-based and pareti is 0-based, so IDpar = 1 reads pareti(0).
        te = New clsTempEst(prog.pareti(IDpar - 1))
        theta_max = 0
        scriviTemp()
    End Sub

    Private Sub frmTempest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        bLoading = False
    End Sub

    Public Sub New()
        InitializeComponent()
        Dim i As Integer
        With grdTE
            ' One row per hour, labelled 1 to 24, matching the hour index j used in scriviTemp.
            .Rows.Add(24)
            For i = 1 To 24 Step 1
                .Rows(i - 1).HeaderCell.Value = i.ToString
            Next
        End With
        colForm(Me)
        pnlNero.BackColor = Color.Black
        pnlRosso.BackColor = Color.Red
        pnlVerde.BackColor = Color.Green

        MdiParent = My.Forms.frmMainThermophon
    End Sub

    Private Sub rbtCol_CheckedChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
        Handles rbtColScuro.CheckedChanged, rbtColChiaro.CheckedChanged, rbtColMedio.CheckedChanged

        If bLoading Then Return
        ' The Tag value goes into txtAlpha, whose TextChanged handler updates te and redraws.
        txtAlpha.Text = CType(sender, RadioButton).Tag.ToString
    End Sub

    Private Sub txtAlpha_TextChanged(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
    Handles txtAlpha.TextChanged
        If bLoading Then Return
        ' Val returns 0 for empty or non-numeric text, so clearing the box sets alpha to 0.
        te.alpha = Val(anitUtil.VirgPunto(txtAlpha.Text))
        scriviTemp()
    End Sub

    Private Sub txtAlpha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlpha.KeyPress
        e.KeyChar = anitUtil.Reali(e.KeyChar)
    End Sub

    Private Sub rbtOrient_CheckedChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) _
        Handles rbtOrientS.CheckedChanged, rbtOrientSE.CheckedChanged, _
                rbtOrientSO.CheckedChanged, rbtOrientE.CheckedChanged, _
                rbtOrientO.CheckedChanged, rbtOrientN.CheckedChanged, _
                rbtOrientNE.CheckedChanged, rbtOrientNO.CheckedChanged, rbtOrientOrizz.CheckedChanged
        If bLoading Then Return
        ' The Tag holds the integer orientation index passed as the second index of irrOra.
        te.orient = CInt(CType(sender, RadioButton).Tag)
        scriviTemp()
    End Sub

    Private Sub scriviTemp()

        Dim j As Integer
        With grdTE
            ' Hour j fills row j-1.
            For j = 1 To 24 Step 1
                'temperatura esterna
                .Rows(j - 1).Cells(0).Value = prog.clima.tempOraEst(j).ToString("0.00")
                'irraggiamento
                .Rows(j - 1).Cells(1).Value = (te.bIrr * prog.clima.irrOra(j, te.orient)).ToString("0.0")
                'temperatura superficiale esterna
                .Rows(j - 1).Cells(2).Value = te(j).ToString("0.00")
                'temperatura attenuata
                .Rows(j - 1).Cells(3).Value = te.TsupInt(j).ToString("0.00")
            Next
        End With
        graficoTE(picTemp, te, "", 0, 0)
    End Sub

    Private Sub chkIrr_CheckedChanged(ByVal sender As Object, _
                                        ByVal e As System.EventArgs) _
    Handles chkIrr.CheckedChanged

        If bLoading Then Return

        ' A checked box sets bIrr to 0, so the irradiation column shows 0.0 whatever irrOra holds.
        If chkIrr.Checked Then te.bIrr = 0 Else te.bIrr = 1
        scriviTemp()
    End Sub

End Class
