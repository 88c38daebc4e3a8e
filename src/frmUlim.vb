Imports it.anit.base

''' <summary>
''' Transmittance check of one structure against the reference and limit values of the climate
''' zone (DM 26/06/15), chosen as the report's scriviTrasm chooses them.
''' </summary>
Public Class frmUlim

    ''' <summary>1-based position of the structure in prog.pareti, as the tree's node Tag.</summary>
    Public IDpar As Integer

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainThermophon
        Me.Size = frmMainThermophon.misuraInt()
        colForm(Me)

    End Sub

    Private Sub frmUlim_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        ' The instance is reused with a new IDpar, so the check is redone every time it is
        ' activated or shown again (Mono raises only VisibleChanged when a hidden MDI child is
        ' shown again).
        If Not Visible Then Exit Sub
        Call aggiorna()
    End Sub

    Private Sub aggiorna()
        Dim parete As clsParete = prog.pareti(IDpar - 1)
        Dim uinv, uinvrif, uinvlim As Double
        Dim bZona, col As Integer

        ' Urif and Ulim are filled for the zone before the lookups below.
        defUrif(prog.clima.zc)
        defUlim(prog.clima.zc, prog.clima.regione)

        ' For ground-contact structures (bSupE 2 or 3) the ground U for this orient is checked.
        If parete.bSupE = SupEsposta.Controterra Or parete.bSupE = SupEsposta.Interrato Then
            uinv = parete.condSup.controTerra.U(parete.orient)
        Else
            uinv = parete.U
        End If

        ' The row of Urif and Ulim, as in the report: the EMILIA case depends on the current year.
        If prog.clima.regione = "LOMBARDIA" Or (prog.clima.regione = "EMILIA" And Now.Year > 2016) Then bZona = 1 Else bZona = 0

        ' The column follows orient: 0 Coperture, -1 Pavimenti, any other value Pareti.
        Select Case parete.orient
            Case Orient.Orizz
                col = 0
                lblTipo.Text = "Coperture"
            Case -1
                col = 2
                lblTipo.Text = "Pavimenti"
            Case Else
                col = 1
                lblTipo.Text = "Pareti"
        End Select
        uinvrif = Urif(bZona, col)
        uinvlim = Ulim(bZona, col)

        lblDescr.Text = parete.descr
        lblZona.Text = prog.clima.zc
        lblU.Text = uinv.ToString("0.000")
        lblUrif.Text = uinvrif.ToString("0.00")
        lblUlim.Text = uinvlim.ToString("0.00")

        ' The comparison is strict, so a U equal to the limit fails.
        If uinv < uinvlim Then
            lblVerifica.Text = "Verifica superata"
            lblVerifica.BackColor = Color.LightGreen
            lblVerifica.ForeColor = Color.Black
        Else
            lblVerifica.Text = "Verifica non superata"
            lblVerifica.BackColor = Color.Red
            lblVerifica.ForeColor = Color.White
        End If
    End Sub
End Class
