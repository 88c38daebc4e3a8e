''' <summary>
''' Report dialog: the check boxes choose the parts frmRtfRep writes (bSelRel 1 to 8) and the
''' optional photo (fFoto); OK builds the report of the project or of one structure and shows it.
''' </summary>
Public Class frmSelRel
    ''' <summary>
    ''' 0 for the report of the whole project, otherwise the structure's 1-based index in
    ''' prog.pareti.
    ''' </summary>
    Public IDpar As Integer

    Public Sub New()
        InitializeComponent()
        modGraf.colForm(Me)
    End Sub

    Private Sub btnFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoto.Click
        If ofdFoto.ShowDialog(Me) = DialogResult.OK Then txtFoto.Text = ofdFoto.FileName
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Check box i sets bSelRel(i): 1 writes the part, 0 leaves it out.
        Dim chk() As CheckBox = {chkRel1, chkRel2, chkRel3, chkRel4, chkRel5, chkRel6, chkRel7, chkRel8}
        For i As Integer = 1 To 8
            frmRtfRep.bSelRel(i) = IIf(chk(i - 1).Checked, 1, 0)
        Next
        ' An empty path means no photo.
        frmRtfRep.fFoto = txtFoto.Text.Trim
        If IDpar = 0 Then
            frmRtfRep.creaDocProgetto()
        Else
            frmRtfRep.creaDocParete(prog.pareti(IDpar - 1))
        End If
        Close()
        frmRtfRep.Show()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub
End Class
