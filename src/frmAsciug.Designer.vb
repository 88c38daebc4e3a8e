<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAsciug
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAsciug))
        Me.cboStrati = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.picCond = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.grdCond = New System.Windows.Forms.DataGridView
        Me.lblTempo = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.picInterf = New System.Windows.Forms.PictureBox
        Me.cmdIndietro = New System.Windows.Forms.Button
        CType(Me.picCond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInterf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboStrati
        '
        Me.cboStrati.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStrati.FormattingEnabled = True
        Me.cboStrati.Location = New System.Drawing.Point(12, 44)
        Me.cboStrati.Name = "cboStrati"
        Me.cboStrati.Size = New System.Drawing.Size(300, 21)
        Me.cboStrati.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Strato bagnato"
        '
        'picCond
        '
        Me.picCond.BackColor = System.Drawing.Color.White
        Me.picCond.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCond.Location = New System.Drawing.Point(15, 506)
        Me.picCond.Name = "picCond"
        Me.picCond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCond.Size = New System.Drawing.Size(521, 200)
        Me.picCond.TabIndex = 36
        Me.picCond.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 494)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "CONDENSA ACCUMULATA [g/m²]"
        '
        'grdCond
        '
        Me.grdCond.AllowUserToAddRows = False
        Me.grdCond.AllowUserToDeleteRows = False
        Me.grdCond.AllowUserToResizeColumns = False
        Me.grdCond.AllowUserToResizeRows = False
        Me.grdCond.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCond.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCond.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCond.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdCond.Location = New System.Drawing.Point(12, 85)
        Me.grdCond.MultiSelect = False
        Me.grdCond.Name = "grdCond"
        Me.grdCond.ReadOnly = True
        Me.grdCond.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdCond.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdCond.Size = New System.Drawing.Size(943, 351)
        Me.grdCond.TabIndex = 34
        '
        'lblTempo
        '
        Me.lblTempo.AutoSize = True
        Me.lblTempo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTempo.Location = New System.Drawing.Point(15, 457)
        Me.lblTempo.Name = "lblTempo"
        Me.lblTempo.Size = New System.Drawing.Size(117, 15)
        Me.lblTempo.TabIndex = 37
        Me.lblTempo.Text = "Tempo di asciugatura: "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 718)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Schema interfacce"
        '
        'picInterf
        '
        Me.picInterf.Location = New System.Drawing.Point(15, 734)
        Me.picInterf.Name = "picInterf"
        Me.picInterf.Size = New System.Drawing.Size(858, 58)
        Me.picInterf.TabIndex = 38
        Me.picInterf.TabStop = False
        '
        'cmdIndietro
        '
        Me.cmdIndietro.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIndietro.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIndietro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIndietro.Location = New System.Drawing.Point(793, 666)
        Me.cmdIndietro.Name = "cmdIndietro"
        Me.cmdIndietro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIndietro.Size = New System.Drawing.Size(80, 40)
        Me.cmdIndietro.TabIndex = 40
        Me.cmdIndietro.Text = " &Indietro"
        Me.cmdIndietro.UseVisualStyleBackColor = True
        '
        'frmAsciug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(967, 852)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdIndietro)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.picInterf)
        Me.Controls.Add(Me.lblTempo)
        Me.Controls.Add(Me.picCond)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdCond)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboStrati)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAsciug"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tempo di asciugatura"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picCond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInterf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboStrati As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents picCond As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdCond As System.Windows.Forms.DataGridView
    Friend WithEvents lblTempo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picInterf As System.Windows.Forms.PictureBox
    Public WithEvents cmdIndietro As System.Windows.Forms.Button
End Class
