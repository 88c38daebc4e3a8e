' This form edits the ground-contact data of one wall and shows the computed results as the data
' changes. Showing the form picks the wall and its controTerra object, and carica copies that
' object's values into the controls. Each TextChanged handler reads its control with Val after
' VirgPunto, writes the value back into ct and calls scriviRis to refresh B, dt and U. The
' ventilation inputs refresh lblHv instead, and lblHv's own TextChanged handler then calls
' scriviRis.
Imports it.anit.base
Imports it.anit.base.anitUtil

Public Class frmControTerra
    ''' <summary>
    ''' One-based index into prog.pareti: with five walls, IDpar = 3 selects prog.pareti(2), while 0
    ''' or any value above the count gives a new clsParete built from prog.clima.
    ''' </summary>
    Public IDpar As Integer

    Private parete As clsParete
    Private ct As clsControTerra


    ''' <summary>
    ''' Reloads every time the form becomes visible or active; the hidden case exits so that
    ''' VisibleChanged on close does not reload.
    ''' </summary>
    Private Sub frmControTerra_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        If Not Visible Then Exit Sub
        If IDpar <= prog.pareti.Count And IDpar > 0 Then
            parete = prog.pareti(IDpar - 1)
        Else
            parete = New clsParete(prog.clima)
        End If

        ct = parete.condSup.controTerra

        carica()

    End Sub

    ''' <summary>
    ''' All panels are hidden first, so a bSupE other than the two handled values leaves the pnlPav,
    ''' pnlMuro and grpAer panels hidden. Setting each control's text fires its handler, which
    ''' stores the same value back into ct.
    ''' </summary>
    Private Sub carica()
        pnlPav.Visible = False
        pnlMuro.Visible = False
        grpAer.Visible = False
        imgTerra.Image = My.Resources.controterra
        Select Case parete.bSupE
            Case SupEsposta.Controterra
                ' An orient value of 1 is treated as a vertical wall, and any other value as a
                ' floor.
                If parete.orient = 1 Then
                    pnlMuro.Visible = True
                    lblTrasmTerra.Text = "Trasmittanza sistema parete-terreno"
                    Me.Text = "Parete controterra"
                Else
                    pnlPav.Visible = True
                    lblTrasmTerra.Text = "Trasmittanza sistema solaio-terreno"
                    Me.Text = "Solaio controterra"
                End If
            Case SupEsposta.Interrato
                pnlPav.Visible = True
                grpAer.Visible = True
                lblTrasmTerra.Text = "Trasmittanza sistema solaio-vespaio aerato"
                Me.Text = "Solaio su vespaio aerato"
                imgTerra.Image = My.Resources.vespaio
        End Select

        With ct
            ' The stored lambda is kept before the combo is set, because the combo handler
            ' replaces it with the soil type's value; the next line puts it back.
            Dim lam As Double = .lambda
            ' tipoTerr is one-based; a tipoTerr of 0 gives index -1, which the combo handler
            ' ignores.
            cboTerra.SelectedIndex = .tipoTerr - 1
            txtLambdaTerra.Text = lam.ToString
            txtArea.Text = .area.ToString
            txtP.Text = .P.ToString
            txtZ.Text = .z.ToString
            ' Both boxes show z and both write ct.z through txtZ_TextChanged, so the last one
            ' edited wins.
            txtZpav.Text = .z.ToString
            txtW.Text = .spess.ToString
            txtUpav.Text = .Upav.ToString

            ' A speed of 0 falls back to the climate's vVentM, which txtV_TextChanged then stores
            ' into ct.vVent.
            If .vVent = 0 Then
                txtV.Text = prog.clima.vVentM.ToString
            Else
                txtV.Text = .vVent.ToString
            End If

            txtEps.Text = .eps.ToString
            ' fw is saved for the same reason as lambda: checking a radio button rewrites txtFw
            ' from the screening type.
            Dim d As Double = .fw
            Select Case .tipoScherm
                Case 1
                    rbtSchermPro.Checked = True
                Case 2
                    rbtSchermMed.Checked = True
                Case 3
                    rbtSchermEsp.Checked = True
            End Select
            txtFw.Text = d.ToString

        End With
    End Sub

    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        colForm(Me)

    End Sub

    Private Sub scriviRis()
        With ct
            lblB.Text = .B.ToString("0.00")
            lblDt.Text = .dt.ToString("0.00")
            ' The transmittance depends on orientation, so it is read with the wall's orient.
            lblUterra.Text = .U(parete.orient).ToString("0.000")
        End With
    End Sub

    Private Sub cboTerra_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTerra.SelectedIndexChanged
        If cboTerra.SelectedIndex < 0 Then Exit Sub
        With ct
            .tipoTerr = cboTerra.SelectedIndex + 1
            txtLambdaTerra.Text = .lambda.ToString

        End With
        scriviRis()
    End Sub

    Private Sub txtLambdaTerra_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLambdaTerra.TextChanged
        ' Val gives 0 for text it cannot read, so an empty box stores 0.
        ct.lambda = Val(VirgPunto(txtLambdaTerra.Text))

        scriviRis()
    End Sub

    Private Sub txtArea_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArea.TextChanged
        ct.area = Val(VirgPunto(txtArea.Text))

        scriviRis()
    End Sub


    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArea.KeyPress, txtZ.KeyPress, txtP.KeyPress, txtW.KeyPress, txtLambdaTerra.KeyPress, txtZpav.KeyPress, txtUpav.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtP.TextChanged
        ct.P = Val(VirgPunto(txtP.Text))
        scriviRis()
    End Sub

    Private Sub txtZ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZ.TextChanged, txtZpav.TextChanged
        Dim txt As TextBox = CType(sender, TextBox)
        ct.z = Val(VirgPunto(txt.Text))
        scriviRis()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmControTerra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub txtVent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEps.KeyPress, txtV.KeyPress, txtFw.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtV.TextChanged
        ct.vVent = Val(VirgPunto(txtV.Text))
        ' Only Hv is shown here; the change to lblHv then refreshes the other results through
        ' lblHv_TextChanged.
        lblHv.Text = ct.Hv.ToString
    End Sub

    Private Sub txtEps_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEps.TextChanged
        ct.eps = Val(VirgPunto(txtEps.Text))
        lblHv.Text = ct.Hv.ToString
    End Sub

    Private Sub rbtScherm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtSchermEsp.CheckedChanged, rbtSchermMed.CheckedChanged, rbtSchermPro.CheckedChanged
        Dim rbt As RadioButton = sender
        If rbt.Checked Then
            ' The button's Tag holds the screening type, matching the values 1 to 3 that carica
            ' maps to the buttons.
            ct.tipoScherm = rbt.Tag
            txtFw.Text = ct.fw.ToString
        End If
    End Sub

    Private Sub txtFw_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFw.TextChanged
        ct.fw = Val(VirgPunto(txtFw.Text))
        lblHv.Text = ct.Hv.ToString
    End Sub

    ''' <summary>
    ''' Connects the ventilation inputs, which only update lblHv, to the main result refresh.
    ''' </summary>
    Private Sub lblHv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHv.TextChanged
        scriviRis()
    End Sub

    Private Sub txtUpav_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUpav.TextChanged
        ct.Upav = Val(VirgPunto(txtUpav.Text))
        scriviRis()
    End Sub

    Private Sub txtW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtW.TextChanged
        ct.spess = Val(VirgPunto(txtW.Text))
        scriviRis()
    End Sub
End Class
