<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelRel
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpParti = New System.Windows.Forms.GroupBox()
        Me.chkRel1 = New System.Windows.Forms.CheckBox()
        Me.chkRel2 = New System.Windows.Forms.CheckBox()
        Me.chkRel3 = New System.Windows.Forms.CheckBox()
        Me.chkRel4 = New System.Windows.Forms.CheckBox()
        Me.chkRel5 = New System.Windows.Forms.CheckBox()
        Me.chkRel6 = New System.Windows.Forms.CheckBox()
        Me.chkRel7 = New System.Windows.Forms.CheckBox()
        Me.chkRel8 = New System.Windows.Forms.CheckBox()
        Me.grpFoto = New System.Windows.Forms.GroupBox()
        Me.txtFoto = New System.Windows.Forms.TextBox()
        Me.btnFoto = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.ofdFoto = New System.Windows.Forms.OpenFileDialog()
        Me.grpParti.SuspendLayout()
        Me.grpFoto.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpParti
        Me.grpParti.Controls.Add(Me.chkRel1)
        Me.grpParti.Controls.Add(Me.chkRel2)
        Me.grpParti.Controls.Add(Me.chkRel3)
        Me.grpParti.Controls.Add(Me.chkRel4)
        Me.grpParti.Controls.Add(Me.chkRel5)
        Me.grpParti.Controls.Add(Me.chkRel6)
        Me.grpParti.Controls.Add(Me.chkRel7)
        Me.grpParti.Controls.Add(Me.chkRel8)
        Me.grpParti.Location = New System.Drawing.Point(12, 12)
        Me.grpParti.Name = "grpParti"
        Me.grpParti.Size = New System.Drawing.Size(300, 230)
        Me.grpParti.TabIndex = 0
        Me.grpParti.TabStop = False
        Me.grpParti.Text = "Parti della relazione"
        '
        'chkRel1
        '
        Me.chkRel1.AutoSize = True
        Me.chkRel1.Checked = True
        Me.chkRel1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel1.Location = New System.Drawing.Point(15, 22)
        Me.chkRel1.Name = "chkRel1"
        Me.chkRel1.Size = New System.Drawing.Size(250, 17)
        Me.chkRel1.TabIndex = 0
        Me.chkRel1.Text = "Stratigrafia"
        Me.chkRel1.UseVisualStyleBackColor = True
        '
        'chkRel2
        '
        Me.chkRel2.AutoSize = True
        Me.chkRel2.Checked = True
        Me.chkRel2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel2.Location = New System.Drawing.Point(15, 47)
        Me.chkRel2.Name = "chkRel2"
        Me.chkRel2.Size = New System.Drawing.Size(250, 17)
        Me.chkRel2.TabIndex = 1
        Me.chkRel2.Text = "Trasmittanza"
        Me.chkRel2.UseVisualStyleBackColor = True
        '
        'chkRel3
        '
        Me.chkRel3.AutoSize = True
        Me.chkRel3.Checked = True
        Me.chkRel3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel3.Location = New System.Drawing.Point(15, 72)
        Me.chkRel3.Name = "chkRel3"
        Me.chkRel3.Size = New System.Drawing.Size(250, 17)
        Me.chkRel3.TabIndex = 2
        Me.chkRel3.Text = "Condizioni esterne e interne"
        Me.chkRel3.UseVisualStyleBackColor = True
        '
        'chkRel4
        '
        Me.chkRel4.AutoSize = True
        Me.chkRel4.Checked = True
        Me.chkRel4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel4.Location = New System.Drawing.Point(15, 97)
        Me.chkRel4.Name = "chkRel4"
        Me.chkRel4.Size = New System.Drawing.Size(250, 17)
        Me.chkRel4.TabIndex = 3
        Me.chkRel4.Text = "Rischio muffa"
        Me.chkRel4.UseVisualStyleBackColor = True
        '
        'chkRel5
        '
        Me.chkRel5.AutoSize = True
        Me.chkRel5.Checked = True
        Me.chkRel5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel5.Location = New System.Drawing.Point(15, 122)
        Me.chkRel5.Name = "chkRel5"
        Me.chkRel5.Size = New System.Drawing.Size(250, 17)
        Me.chkRel5.TabIndex = 4
        Me.chkRel5.Text = "Condensa interstiziale (Glaser)"
        Me.chkRel5.UseVisualStyleBackColor = True
        '
        'chkRel6
        '
        Me.chkRel6.AutoSize = True
        Me.chkRel6.Checked = True
        Me.chkRel6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel6.Location = New System.Drawing.Point(15, 147)
        Me.chkRel6.Name = "chkRel6"
        Me.chkRel6.Size = New System.Drawing.Size(250, 17)
        Me.chkRel6.TabIndex = 5
        Me.chkRel6.Text = "Temperatura minima interfaccia"
        Me.chkRel6.UseVisualStyleBackColor = True
        '
        'chkRel7
        '
        Me.chkRel7.AutoSize = True
        Me.chkRel7.Checked = True
        Me.chkRel7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel7.Location = New System.Drawing.Point(15, 172)
        Me.chkRel7.Name = "chkRel7"
        Me.chkRel7.Size = New System.Drawing.Size(250, 17)
        Me.chkRel7.TabIndex = 6
        Me.chkRel7.Text = "Tempo di asciugatura"
        Me.chkRel7.UseVisualStyleBackColor = True
        '
        'chkRel8
        '
        Me.chkRel8.AutoSize = True
        Me.chkRel8.Checked = True
        Me.chkRel8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRel8.Location = New System.Drawing.Point(15, 197)
        Me.chkRel8.Name = "chkRel8"
        Me.chkRel8.Size = New System.Drawing.Size(250, 17)
        Me.chkRel8.TabIndex = 7
        Me.chkRel8.Text = "Verifica estiva (inerzia)"
        Me.chkRel8.UseVisualStyleBackColor = True
        '
        'grpFoto
        '
        Me.grpFoto.Controls.Add(Me.txtFoto)
        Me.grpFoto.Controls.Add(Me.btnFoto)
        Me.grpFoto.Location = New System.Drawing.Point(12, 250)
        Me.grpFoto.Name = "grpFoto"
        Me.grpFoto.Size = New System.Drawing.Size(300, 60)
        Me.grpFoto.TabIndex = 1
        Me.grpFoto.TabStop = False
        Me.grpFoto.Text = "Foto della struttura (facoltativa)"
        '
        'txtFoto
        '
        Me.txtFoto.Location = New System.Drawing.Point(15, 25)
        Me.txtFoto.Name = "txtFoto"
        Me.txtFoto.Size = New System.Drawing.Size(190, 20)
        Me.txtFoto.TabIndex = 0
        '
        'btnFoto
        '
        Me.btnFoto.Location = New System.Drawing.Point(211, 23)
        Me.btnFoto.Name = "btnFoto"
        Me.btnFoto.Size = New System.Drawing.Size(75, 23)
        Me.btnFoto.TabIndex = 1
        Me.btnFoto.Text = "Sfoglia..."
        Me.btnFoto.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(52, 320)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(192, 320)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 40)
        Me.btnAnnulla.TabIndex = 3
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'ofdFoto
        '
        Me.ofdFoto.Filter = "Immagini (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        Me.ofdFoto.Title = "Foto della struttura"
        '
        'frmSelRel
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(324, 372)
        Me.Controls.Add(Me.grpParti)
        Me.Controls.Add(Me.grpFoto)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelRel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relazione di calcolo"
        Me.grpParti.ResumeLayout(False)
        Me.grpParti.PerformLayout()
        Me.grpFoto.ResumeLayout(False)
        Me.grpFoto.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpParti As System.Windows.Forms.GroupBox
    Friend WithEvents chkRel1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRel2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRel3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRel4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRel5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRel6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRel7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRel8 As System.Windows.Forms.CheckBox
    Friend WithEvents grpFoto As System.Windows.Forms.GroupBox
    Friend WithEvents txtFoto As System.Windows.Forms.TextBox
    Friend WithEvents btnFoto As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents ofdFoto As System.Windows.Forms.OpenFileDialog
End Class
