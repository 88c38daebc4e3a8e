<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUlim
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblZona = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblU = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblUrif = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblUlim = New System.Windows.Forms.Label()
        Me.lblVerifica = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Verifica trasmittanze"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Struttura"
        '
        'lblDescr
        '
        Me.lblDescr.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDescr.Location = New System.Drawing.Point(330, 80)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(300, 20)
        Me.lblDescr.TabIndex = 2
        Me.lblDescr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Tipo di elemento"
        '
        'lblTipo
        '
        Me.lblTipo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTipo.Location = New System.Drawing.Point(330, 110)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(120, 20)
        Me.lblTipo.TabIndex = 4
        Me.lblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Zona climatica"
        '
        'lblZona
        '
        Me.lblZona.BackColor = System.Drawing.SystemColors.Control
        Me.lblZona.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZona.Location = New System.Drawing.Point(330, 140)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(50, 20)
        Me.lblZona.TabIndex = 6
        Me.lblZona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Trasmittanza [W/m²K]"
        '
        'lblU
        '
        Me.lblU.BackColor = System.Drawing.SystemColors.Control
        Me.lblU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblU.Location = New System.Drawing.Point(330, 170)
        Me.lblU.Name = "lblU"
        Me.lblU.Size = New System.Drawing.Size(80, 20)
        Me.lblU.TabIndex = 8
        Me.lblU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 204)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Trasmittanza di riferimento [W/m²K]"
        '
        'lblUrif
        '
        Me.lblUrif.BackColor = System.Drawing.SystemColors.Control
        Me.lblUrif.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUrif.Location = New System.Drawing.Point(330, 200)
        Me.lblUrif.Name = "lblUrif"
        Me.lblUrif.Size = New System.Drawing.Size(80, 20)
        Me.lblUrif.TabIndex = 10
        Me.lblUrif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 234)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(250, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Trasmittanza limite per edifici esistenti [W/m²K]"
        '
        'lblUlim
        '
        Me.lblUlim.BackColor = System.Drawing.SystemColors.Control
        Me.lblUlim.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlim.Location = New System.Drawing.Point(330, 230)
        Me.lblUlim.Name = "lblUlim"
        Me.lblUlim.Size = New System.Drawing.Size(80, 20)
        Me.lblUlim.TabIndex = 12
        Me.lblUlim.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVerifica
        '
        Me.lblVerifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifica.Location = New System.Drawing.Point(30, 270)
        Me.lblVerifica.Name = "lblVerifica"
        Me.lblVerifica.Size = New System.Drawing.Size(380, 30)
        Me.lblVerifica.TabIndex = 13
        Me.lblVerifica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUlim
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1070, 722)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTipo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblZona)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblU)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblUrif)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblUlim)
        Me.Controls.Add(Me.lblVerifica)
        Me.Name = "frmUlim"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verifica trasmittanze"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblZona As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblU As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblUrif As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblUlim As System.Windows.Forms.Label
    Friend WithEvents lblVerifica As System.Windows.Forms.Label
End Class
