<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProg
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblCommittente = New System.Windows.Forms.Label()
        Me.txtCommittente = New System.Windows.Forms.TextBox()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New System.Windows.Forms.TextBox()
        Me.lblTelefono = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblEsecutore = New System.Windows.Forms.Label()
        Me.txtEsecutore = New System.Windows.Forms.TextBox()
        Me.lblCommento = New System.Windows.Forms.Label()
        Me.txtCommento = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(195, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Dati del progetto"
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(30, 83)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(130, 13)
        Me.lblDescr.TabIndex = 1
        Me.lblDescr.Text = "Descrizione del progetto"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(190, 80)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(500, 20)
        Me.txtDescr.TabIndex = 2
        '
        'lblCommittente
        '
        Me.lblCommittente.AutoSize = True
        Me.lblCommittente.Location = New System.Drawing.Point(30, 115)
        Me.lblCommittente.Name = "lblCommittente"
        Me.lblCommittente.Size = New System.Drawing.Size(130, 13)
        Me.lblCommittente.TabIndex = 3
        Me.lblCommittente.Text = "Committente"
        '
        'txtCommittente
        '
        Me.txtCommittente.Location = New System.Drawing.Point(190, 112)
        Me.txtCommittente.Name = "txtCommittente"
        Me.txtCommittente.Size = New System.Drawing.Size(500, 20)
        Me.txtCommittente.TabIndex = 4
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.AutoSize = True
        Me.lblIndirizzo.Location = New System.Drawing.Point(30, 147)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(130, 13)
        Me.lblIndirizzo.TabIndex = 5
        Me.lblIndirizzo.Text = "Indirizzo"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Location = New System.Drawing.Point(190, 144)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Size = New System.Drawing.Size(500, 20)
        Me.txtIndirizzo.TabIndex = 6
        '
        'lblTelefono
        '
        Me.lblTelefono.AutoSize = True
        Me.lblTelefono.Location = New System.Drawing.Point(30, 179)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(130, 13)
        Me.lblTelefono.TabIndex = 7
        Me.lblTelefono.Text = "Telefono"
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(190, 176)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Size = New System.Drawing.Size(500, 20)
        Me.txtTelefono.TabIndex = 8
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(30, 211)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(130, 13)
        Me.lblEmail.TabIndex = 9
        Me.lblEmail.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(190, 208)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(500, 20)
        Me.txtEmail.TabIndex = 10
        '
        'lblEsecutore
        '
        Me.lblEsecutore.AutoSize = True
        Me.lblEsecutore.Location = New System.Drawing.Point(30, 243)
        Me.lblEsecutore.Name = "lblEsecutore"
        Me.lblEsecutore.Size = New System.Drawing.Size(130, 13)
        Me.lblEsecutore.TabIndex = 11
        Me.lblEsecutore.Text = "Calcolo eseguito da"
        '
        'txtEsecutore
        '
        Me.txtEsecutore.Location = New System.Drawing.Point(190, 240)
        Me.txtEsecutore.Name = "txtEsecutore"
        Me.txtEsecutore.Size = New System.Drawing.Size(500, 20)
        Me.txtEsecutore.TabIndex = 12
        '
        'lblCommento
        '
        Me.lblCommento.AutoSize = True
        Me.lblCommento.Location = New System.Drawing.Point(30, 275)
        Me.lblCommento.Name = "lblCommento"
        Me.lblCommento.Size = New System.Drawing.Size(130, 13)
        Me.lblCommento.TabIndex = 13
        Me.lblCommento.Text = "Commento"
        '
        'txtCommento
        '
        Me.txtCommento.Location = New System.Drawing.Point(190, 272)
        Me.txtCommento.Multiline = True
        Me.txtCommento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCommento.Name = "txtCommento"
        Me.txtCommento.Size = New System.Drawing.Size(500, 100)
        Me.txtCommento.TabIndex = 14
        '
        'frmProg
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1070, 722)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.lblCommittente)
        Me.Controls.Add(Me.txtCommittente)
        Me.Controls.Add(Me.lblIndirizzo)
        Me.Controls.Add(Me.txtIndirizzo)
        Me.Controls.Add(Me.lblTelefono)
        Me.Controls.Add(Me.txtTelefono)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEsecutore)
        Me.Controls.Add(Me.txtEsecutore)
        Me.Controls.Add(Me.lblCommento)
        Me.Controls.Add(Me.txtCommento)
        Me.Name = "frmProg"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dati del progetto"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblCommittente As System.Windows.Forms.Label
    Friend WithEvents txtCommittente As System.Windows.Forms.TextBox
    Friend WithEvents lblIndirizzo As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As System.Windows.Forms.TextBox
    Friend WithEvents lblTelefono As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEsecutore As System.Windows.Forms.Label
    Friend WithEvents txtEsecutore As System.Windows.Forms.TextBox
    Friend WithEvents lblCommento As System.Windows.Forms.Label
    Friend WithEvents txtCommento As System.Windows.Forms.TextBox
End Class
