<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPress
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.picLeg = New System.Windows.Forms.PictureBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cboMese = New System.Windows.Forms.ComboBox
        Me.picPress = New System.Windows.Forms.PictureBox
        Me.frmMesi = New System.Windows.Forms.GroupBox
        Me.chkMese12 = New System.Windows.Forms.CheckBox
        Me.chkMese10 = New System.Windows.Forms.CheckBox
        Me.chkMese9 = New System.Windows.Forms.CheckBox
        Me.chkMese8 = New System.Windows.Forms.CheckBox
        Me.chkMese7 = New System.Windows.Forms.CheckBox
        Me.chkMese6 = New System.Windows.Forms.CheckBox
        Me.chkMese5 = New System.Windows.Forms.CheckBox
        Me.chkMese4 = New System.Windows.Forms.CheckBox
        Me.chkMese3 = New System.Windows.Forms.CheckBox
        Me.chkMese2 = New System.Windows.Forms.CheckBox
        Me.chkMese1 = New System.Windows.Forms.CheckBox
        Me.chkMese11 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCond = New System.Windows.Forms.Button
        Me.grdPress = New System.Windows.Forms.DataGridView
        Me.grdLegenda = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAsciug = New System.Windows.Forms.Button
        Me.picInterf = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkSuddiv = New System.Windows.Forms.CheckBox
        CType(Me.picLeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.picPress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMesi.SuspendLayout()
        CType(Me.grdPress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLegenda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInterf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picLeg
        '
        Me.picLeg.BackColor = System.Drawing.Color.White
        Me.picLeg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLeg.Cursor = System.Windows.Forms.Cursors.Default
        Me.picLeg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picLeg.Location = New System.Drawing.Point(344, 58)
        Me.picLeg.Name = "picLeg"
        Me.picLeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picLeg.Size = New System.Drawing.Size(92, 49)
        Me.picLeg.TabIndex = 24
        Me.picLeg.TabStop = False
        Me.picLeg.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.White
        Me.Frame1.Controls.Add(Me.cboMese)
        Me.Frame1.Controls.Add(Me.picPress)
        Me.Frame1.Controls.Add(Me.picLeg)
        Me.Frame1.Controls.Add(Me.frmMesi)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 409)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(745, 259)
        Me.Frame1.TabIndex = 25
        Me.Frame1.TabStop = False
        '
        'cboMese
        '
        Me.cboMese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMese.FormattingEnabled = True
        Me.cboMese.Items.AddRange(New Object() {"Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.cboMese.Location = New System.Drawing.Point(11, 33)
        Me.cboMese.Name = "cboMese"
        Me.cboMese.Size = New System.Drawing.Size(94, 21)
        Me.cboMese.TabIndex = 25
        '
        'picPress
        '
        Me.picPress.BackColor = System.Drawing.Color.White
        Me.picPress.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPress.Location = New System.Drawing.Point(114, 16)
        Me.picPress.Name = "picPress"
        Me.picPress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPress.Size = New System.Drawing.Size(491, 234)
        Me.picPress.TabIndex = 22
        Me.picPress.TabStop = False
        '
        'frmMesi
        '
        Me.frmMesi.BackColor = System.Drawing.Color.White
        Me.frmMesi.Controls.Add(Me.chkMese12)
        Me.frmMesi.Controls.Add(Me.chkMese10)
        Me.frmMesi.Controls.Add(Me.chkMese9)
        Me.frmMesi.Controls.Add(Me.chkMese8)
        Me.frmMesi.Controls.Add(Me.chkMese7)
        Me.frmMesi.Controls.Add(Me.chkMese6)
        Me.frmMesi.Controls.Add(Me.chkMese5)
        Me.frmMesi.Controls.Add(Me.chkMese4)
        Me.frmMesi.Controls.Add(Me.chkMese3)
        Me.frmMesi.Controls.Add(Me.chkMese2)
        Me.frmMesi.Controls.Add(Me.chkMese1)
        Me.frmMesi.Controls.Add(Me.chkMese11)
        Me.frmMesi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMesi.Location = New System.Drawing.Point(611, 16)
        Me.frmMesi.Name = "frmMesi"
        Me.frmMesi.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMesi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMesi.Size = New System.Drawing.Size(129, 234)
        Me.frmMesi.TabIndex = 9
        Me.frmMesi.TabStop = False
        Me.frmMesi.Text = "Inserisci nella relazione"
        '
        'chkMese12
        '
        Me.chkMese12.AutoSize = True
        Me.chkMese12.BackColor = System.Drawing.Color.White
        Me.chkMese12.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese12.Location = New System.Drawing.Point(24, 54)
        Me.chkMese12.Name = "chkMese12"
        Me.chkMese12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese12.Size = New System.Drawing.Size(69, 17)
        Me.chkMese12.TabIndex = 21
        Me.chkMese12.Tag = "12"
        Me.chkMese12.Text = "dicembre"
        Me.chkMese12.UseVisualStyleBackColor = False
        '
        'chkMese10
        '
        Me.chkMese10.AutoSize = True
        Me.chkMese10.BackColor = System.Drawing.Color.White
        Me.chkMese10.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese10.Location = New System.Drawing.Point(24, 19)
        Me.chkMese10.Name = "chkMese10"
        Me.chkMese10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese10.Size = New System.Drawing.Size(59, 17)
        Me.chkMese10.TabIndex = 19
        Me.chkMese10.Tag = "10"
        Me.chkMese10.Text = "ottobre"
        Me.chkMese10.UseVisualStyleBackColor = False
        '
        'chkMese9
        '
        Me.chkMese9.AutoSize = True
        Me.chkMese9.BackColor = System.Drawing.Color.White
        Me.chkMese9.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese9.Location = New System.Drawing.Point(24, 208)
        Me.chkMese9.Name = "chkMese9"
        Me.chkMese9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese9.Size = New System.Drawing.Size(72, 17)
        Me.chkMese9.TabIndex = 18
        Me.chkMese9.Tag = "9"
        Me.chkMese9.Text = "settembre"
        Me.chkMese9.UseVisualStyleBackColor = False
        '
        'chkMese8
        '
        Me.chkMese8.AutoSize = True
        Me.chkMese8.BackColor = System.Drawing.Color.White
        Me.chkMese8.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese8.Location = New System.Drawing.Point(24, 191)
        Me.chkMese8.Name = "chkMese8"
        Me.chkMese8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese8.Size = New System.Drawing.Size(58, 17)
        Me.chkMese8.TabIndex = 17
        Me.chkMese8.Tag = "8"
        Me.chkMese8.Text = "agosto"
        Me.chkMese8.UseVisualStyleBackColor = False
        '
        'chkMese7
        '
        Me.chkMese7.AutoSize = True
        Me.chkMese7.BackColor = System.Drawing.Color.White
        Me.chkMese7.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese7.Location = New System.Drawing.Point(24, 174)
        Me.chkMese7.Name = "chkMese7"
        Me.chkMese7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese7.Size = New System.Drawing.Size(50, 17)
        Me.chkMese7.TabIndex = 16
        Me.chkMese7.Tag = "7"
        Me.chkMese7.Text = "luglio"
        Me.chkMese7.UseVisualStyleBackColor = False
        '
        'chkMese6
        '
        Me.chkMese6.AutoSize = True
        Me.chkMese6.BackColor = System.Drawing.Color.White
        Me.chkMese6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese6.Location = New System.Drawing.Point(24, 157)
        Me.chkMese6.Name = "chkMese6"
        Me.chkMese6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese6.Size = New System.Drawing.Size(58, 17)
        Me.chkMese6.TabIndex = 15
        Me.chkMese6.Tag = "6"
        Me.chkMese6.Text = "giugno"
        Me.chkMese6.UseVisualStyleBackColor = False
        '
        'chkMese5
        '
        Me.chkMese5.AutoSize = True
        Me.chkMese5.BackColor = System.Drawing.Color.White
        Me.chkMese5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese5.Location = New System.Drawing.Point(24, 140)
        Me.chkMese5.Name = "chkMese5"
        Me.chkMese5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese5.Size = New System.Drawing.Size(60, 17)
        Me.chkMese5.TabIndex = 14
        Me.chkMese5.Tag = "5"
        Me.chkMese5.Text = "maggio"
        Me.chkMese5.UseVisualStyleBackColor = False
        '
        'chkMese4
        '
        Me.chkMese4.AutoSize = True
        Me.chkMese4.BackColor = System.Drawing.Color.White
        Me.chkMese4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese4.Location = New System.Drawing.Point(24, 123)
        Me.chkMese4.Name = "chkMese4"
        Me.chkMese4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese4.Size = New System.Drawing.Size(51, 17)
        Me.chkMese4.TabIndex = 13
        Me.chkMese4.Tag = "4"
        Me.chkMese4.Text = "aprile"
        Me.chkMese4.UseVisualStyleBackColor = False
        '
        'chkMese3
        '
        Me.chkMese3.AutoSize = True
        Me.chkMese3.BackColor = System.Drawing.Color.White
        Me.chkMese3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese3.Location = New System.Drawing.Point(24, 106)
        Me.chkMese3.Name = "chkMese3"
        Me.chkMese3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese3.Size = New System.Drawing.Size(54, 17)
        Me.chkMese3.TabIndex = 12
        Me.chkMese3.Tag = "3"
        Me.chkMese3.Text = "marzo"
        Me.chkMese3.UseVisualStyleBackColor = False
        '
        'chkMese2
        '
        Me.chkMese2.AutoSize = True
        Me.chkMese2.BackColor = System.Drawing.Color.White
        Me.chkMese2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese2.Location = New System.Drawing.Point(24, 89)
        Me.chkMese2.Name = "chkMese2"
        Me.chkMese2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese2.Size = New System.Drawing.Size(64, 17)
        Me.chkMese2.TabIndex = 11
        Me.chkMese2.Tag = "2"
        Me.chkMese2.Text = "febbraio"
        Me.chkMese2.UseVisualStyleBackColor = False
        '
        'chkMese1
        '
        Me.chkMese1.AutoSize = True
        Me.chkMese1.BackColor = System.Drawing.Color.White
        Me.chkMese1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese1.Location = New System.Drawing.Point(24, 72)
        Me.chkMese1.Name = "chkMese1"
        Me.chkMese1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese1.Size = New System.Drawing.Size(64, 17)
        Me.chkMese1.TabIndex = 10
        Me.chkMese1.Tag = "1"
        Me.chkMese1.Text = "gennaio"
        Me.chkMese1.UseVisualStyleBackColor = False
        '
        'chkMese11
        '
        Me.chkMese11.AutoSize = True
        Me.chkMese11.BackColor = System.Drawing.Color.White
        Me.chkMese11.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMese11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMese11.Location = New System.Drawing.Point(24, 37)
        Me.chkMese11.Name = "chkMese11"
        Me.chkMese11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMese11.Size = New System.Drawing.Size(73, 17)
        Me.chkMese11.TabIndex = 20
        Me.chkMese11.Tag = "11"
        Me.chkMese11.Text = "novembre"
        Me.chkMese11.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Grafico del mese di"
        '
        'btnCond
        '
        Me.btnCond.BackColor = System.Drawing.SystemColors.Control
        Me.btnCond.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCond.Location = New System.Drawing.Point(767, 628)
        Me.btnCond.Name = "btnCond"
        Me.btnCond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCond.Size = New System.Drawing.Size(80, 40)
        Me.btnCond.TabIndex = 26
        Me.btnCond.Text = "Condensa accumulata"
        Me.btnCond.UseVisualStyleBackColor = True
        '
        'grdPress
        '
        Me.grdPress.AllowUserToAddRows = False
        Me.grdPress.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.grdPress.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPress.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPress.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdPress.Location = New System.Drawing.Point(12, 13)
        Me.grdPress.MultiSelect = False
        Me.grdPress.Name = "grdPress"
        Me.grdPress.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPress.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdPress.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdPress.RowTemplate.ReadOnly = True
        Me.grdPress.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdPress.Size = New System.Drawing.Size(1256, 395)
        Me.grdPress.TabIndex = 28
        '
        'grdLegenda
        '
        Me.grdLegenda.AllowUserToAddRows = False
        Me.grdLegenda.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdLegenda.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdLegenda.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdLegenda.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdLegenda.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLegenda.ColumnHeadersVisible = False
        Me.grdLegenda.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.grdLegenda.Location = New System.Drawing.Point(767, 420)
        Me.grdLegenda.Name = "grdLegenda"
        Me.grdLegenda.ReadOnly = True
        Me.grdLegenda.RowHeadersVisible = False
        Me.grdLegenda.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdLegenda.Size = New System.Drawing.Size(168, 147)
        Me.grdLegenda.TabIndex = 29
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'btnAsciug
        '
        Me.btnAsciug.BackColor = System.Drawing.SystemColors.Control
        Me.btnAsciug.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAsciug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAsciug.Location = New System.Drawing.Point(767, 582)
        Me.btnAsciug.Name = "btnAsciug"
        Me.btnAsciug.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAsciug.Size = New System.Drawing.Size(80, 40)
        Me.btnAsciug.TabIndex = 30
        Me.btnAsciug.Text = "Tempo di asciugatura"
        Me.btnAsciug.UseVisualStyleBackColor = True
        '
        'picInterf
        '
        Me.picInterf.Location = New System.Drawing.Point(12, 700)
        Me.picInterf.Name = "picInterf"
        Me.picInterf.Size = New System.Drawing.Size(745, 58)
        Me.picInterf.TabIndex = 31
        Me.picInterf.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 684)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Schema interfacce"
        '
        'chkSuddiv
        '
        Me.chkSuddiv.AutoSize = True
        Me.chkSuddiv.Checked = True
        Me.chkSuddiv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuddiv.Location = New System.Drawing.Point(781, 709)
        Me.chkSuddiv.Name = "chkSuddiv"
        Me.chkSuddiv.Size = New System.Drawing.Size(94, 17)
        Me.chkSuddiv.TabIndex = 33
        Me.chkSuddiv.Text = "Suddividi strati"
        Me.chkSuddiv.UseVisualStyleBackColor = True
        Me.chkSuddiv.Visible = False
        '
        'frmPress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 1002)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkSuddiv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.picInterf)
        Me.Controls.Add(Me.btnAsciug)
        Me.Controls.Add(Me.grdLegenda)
        Me.Controls.Add(Me.btnCond)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.grdPress)
        Me.Name = "frmPress"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verifica condensa interstiziale"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picLeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.picPress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMesi.ResumeLayout(False)
        Me.frmMesi.PerformLayout()
        CType(Me.grdPress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLegenda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInterf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents picLeg As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents picPress As System.Windows.Forms.PictureBox
    Public WithEvents frmMesi As System.Windows.Forms.GroupBox
    Public WithEvents chkMese12 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese10 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese9 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese8 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese7 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese6 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese5 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese4 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese3 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese2 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese1 As System.Windows.Forms.CheckBox
    Public WithEvents chkMese11 As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents btnCond As System.Windows.Forms.Button
    Friend WithEvents grdPress As System.Windows.Forms.DataGridView
    Friend WithEvents grdLegenda As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents btnAsciug As System.Windows.Forms.Button
    Friend WithEvents cboMese As System.Windows.Forms.ComboBox
    Friend WithEvents picInterf As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkSuddiv As System.Windows.Forms.CheckBox
#End Region
End Class
