Imports it.anit.base

''' <summary>
''' Screen bound to prog.descr and prog.anagr: it is refilled from prog on every activation and
''' each text box writes its value back as it changes.
''' </summary>
Public Class frmProg

    ''' <summary>
    ''' True while carica fills the text boxes, so the TextChanged handler does not write the
    ''' half-filled boxes back into prog.
    ''' </summary>
    Dim bLoading As Boolean

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainThermophon
        Me.Size = frmMainThermophon.misuraInt()
        colForm(Me)

    End Sub

    Private Sub frmProg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        ' prog is replaced by Nuovo and Apri while this form stays alive hidden, so the boxes are
        ' refilled every time it is activated or shown again (Mono raises only VisibleChanged when
        ' a hidden MDI child is shown again).
        If Not Visible Then Exit Sub
        Call carica()
    End Sub

    Private Sub carica()
        bLoading = True
        txtDescr.Text = prog.descr
        With prog.anagr
            txtCommittente.Text = .committente
            txtIndirizzo.Text = .indirizzo
            txtTelefono.Text = .telefono
            txtEmail.Text = .email
            txtEsecutore.Text = .esecutore
            txtCommento.Text = .commento
        End With
        bLoading = False
    End Sub

    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescr.TextChanged, txtCommittente.TextChanged, txtIndirizzo.TextChanged, txtTelefono.TextChanged, txtEmail.TextChanged, txtEsecutore.TextChanged, txtCommento.TextChanged
        If bLoading Then Exit Sub

        prog.descr = txtDescr.Text
        With prog.anagr
            .committente = txtCommittente.Text
            .indirizzo = txtIndirizzo.Text
            .telefono = txtTelefono.Text
            .email = txtEmail.Text
            .esecutore = txtEsecutore.Text
            .commento = txtCommento.Text
        End With
    End Sub
End Class
