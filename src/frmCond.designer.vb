<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCond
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCond))
        Me.cmdIndietro = New System.Windows.Forms.Button
        Me.grdCond = New System.Windows.Forms.DataGridView
        Me.cmdLimiti = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.picCond = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.picInterf = New System.Windows.Forms.PictureBox
        Me.lblRis = New System.Windows.Forms.Label
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInterf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdIndietro
        '
        Me.cmdIndietro.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIndietro.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIndietro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIndietro.Location = New System.Drawing.Point(751, 579)
        Me.cmdIndietro.Name = "cmdIndietro"
        Me.cmdIndietro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIndietro.Size = New System.Drawing.Size(80, 40)
        Me.cmdIndietro.TabIndex = 29
        Me.cmdIndietro.Text = " &Indietro"
        Me.cmdIndietro.UseVisualStyleBackColor = True
        '
        'grdCond
        '
        Me.grdCond.AllowUserToAddRows = False
        Me.grdCond.AllowUserToDeleteRows = False
        Me.grdCond.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCond.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCond.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCond.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdCond.Location = New System.Drawing.Point(12, 12)
        Me.grdCond.MultiSelect = False
        Me.grdCond.Name = "grdCond"
        Me.grdCond.ReadOnly = True
        Me.grdCond.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdCond.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.grdCond.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdCond.Size = New System.Drawing.Size(1117, 390)
        Me.grdCond.TabIndex = 30
        '
        'cmdLimiti
        '
        Me.cmdLimiti.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimiti.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLimiti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimiti.Image = CType(resources.GetObject("cmdLimiti.Image"), System.Drawing.Image)
        Me.cmdLimiti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdLimiti.Location = New System.Drawing.Point(698, 626)
        Me.cmdLimiti.Name = "cmdLimiti"
        Me.cmdLimiti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLimiti.Size = New System.Drawing.Size(133, 41)
        Me.cmdLimiti.TabIndex = 31
        Me.cmdLimiti.Text = "Quantità limite di condensa"
        Me.cmdLimiti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLimiti.UseVisualStyleBackColor = True
        Me.cmdLimiti.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 415)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "CONDENSA ACCUMULATA [g/m²]"
        '
        'picCond
        '
        Me.picCond.BackColor = System.Drawing.Color.White
        Me.picCond.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCond.Location = New System.Drawing.Point(15, 433)
        Me.picCond.Name = "picCond"
        Me.picCond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCond.Size = New System.Drawing.Size(500, 200)
        Me.picCond.TabIndex = 33
        Me.picCond.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(751, 433)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "&Relazione"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 686)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Schema interfacce"
        '
        'picInterf
        '
        Me.picInterf.Location = New System.Drawing.Point(15, 702)
        Me.picInterf.Name = "picInterf"
        Me.picInterf.Size = New System.Drawing.Size(858, 58)
        Me.picInterf.TabIndex = 40
        Me.picInterf.TabStop = False
        '
        'lblRis
        '
        Me.lblRis.AutoSize = True
        Me.lblRis.BackColor = System.Drawing.SystemColors.Control
        Me.lblRis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRis.Location = New System.Drawing.Point(15, 654)
        Me.lblRis.Name = "lblRis"
        Me.lblRis.Size = New System.Drawing.Size(72, 18)
        Me.lblRis.TabIndex = 42
        Me.lblRis.Text = "Condensa"
        Me.lblRis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRis.Visible = False
        '
        'frmCond
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoSize = False
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1141, 926)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblRis)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.picInterf)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.picCond)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdLimiti)
        Me.Controls.Add(Me.grdCond)
        Me.Controls.Add(Me.cmdIndietro)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCond"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Condensa accumulata"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInterf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdIndietro As System.Windows.Forms.Button
    Friend WithEvents grdCond As System.Windows.Forms.DataGridView
    Public WithEvents cmdLimiti As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents picCond As System.Windows.Forms.PictureBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picInterf As System.Windows.Forms.PictureBox
    Friend WithEvents lblRis As System.Windows.Forms.Label
End Class
