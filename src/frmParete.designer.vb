<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParete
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
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grpEps = New System.Windows.Forms.GroupBox
        Me.txtEpsEst = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEpsInt = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlAreaVent = New System.Windows.Forms.Panel
        Me.txtAreaVent = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblUmAreaVent = New System.Windows.Forms.Label
        Me.lblUmAreaVent1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboCat = New System.Windows.Forms.ComboBox
        Me.txtSpess = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.grdMat = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdStrati = New System.Windows.Forms.DataGridView
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbtSost = New System.Windows.Forms.RadioButton
        Me.rbtIns = New System.Windows.Forms.RadioButton
        Me.updNr = New System.Windows.Forms.NumericUpDown
        Me.btnAgg = New System.Windows.Forms.Button
        Me.btnElim = New System.Windows.Forms.Button
        Me.picGraf = New System.Windows.Forms.PictureBox
        Me.grdRis = New System.Windows.Forms.DataGridView
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnArch = New System.Windows.Forms.Button
        Me.btnSu = New System.Windows.Forms.Button
        Me.btnGiu = New System.Windows.Forms.Button
        Me.grpTerra = New System.Windows.Forms.GroupBox
        Me.btnUterra = New System.Windows.Forms.Button
        Me.lblUterra = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblTrasmTerra = New System.Windows.Forms.Label
        Me.grpDati = New System.Windows.Forms.GroupBox
        Me.rbtDato10351n = New System.Windows.Forms.RadioButton
        Me.rbtDato11552 = New System.Windows.Forms.RadioButton
        Me.rbtDatoUte = New System.Windows.Forms.RadioButton
        Me.rbtDatoBiblio = New System.Windows.Forms.RadioButton
        Me.rbtDato6946 = New System.Windows.Forms.RadioButton
        Me.rbtDato10355 = New System.Windows.Forms.RadioButton
        Me.rbtDato10456 = New System.Windows.Forms.RadioButton
        Me.rbtDato10351 = New System.Windows.Forms.RadioButton
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdDin = New System.Windows.Forms.DataGridView
        Me.btnAcu = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDescr = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboOrient = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboSupI = New System.Windows.Forms.ComboBox
        Me.cboSupE = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtRse = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtRsi = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.pnlSpess = New System.Windows.Forms.Panel
        Me.grpEps.SuspendLayout()
        Me.pnlAreaVent.SuspendLayout()
        CType(Me.grdMat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStrati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.updNr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGraf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTerra.SuspendLayout()
        Me.grpDati.SuspendLayout()
        CType(Me.grdDin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.pnlSpess.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpEps
        '
        Me.grpEps.Controls.Add(Me.txtEpsEst)
        Me.grpEps.Controls.Add(Me.Label2)
        Me.grpEps.Controls.Add(Me.txtEpsInt)
        Me.grpEps.Controls.Add(Me.Label1)
        Me.grpEps.Controls.Add(Me.pnlAreaVent)
        Me.grpEps.ForeColor = System.Drawing.Color.Black
        Me.grpEps.Location = New System.Drawing.Point(13, 719)
        Me.grpEps.Name = "grpEps"
        Me.grpEps.Size = New System.Drawing.Size(273, 133)
        Me.grpEps.TabIndex = 2
        Me.grpEps.TabStop = False
        Me.grpEps.Text = "Intercapedine d'aria"
        Me.grpEps.Visible = False
        '
        'txtEpsEst
        '
        Me.txtEpsEst.Location = New System.Drawing.Point(175, 26)
        Me.txtEpsEst.Name = "txtEpsEst"
        Me.txtEpsEst.Size = New System.Drawing.Size(50, 20)
        Me.txtEpsEst.TabIndex = 3
        Me.txtEpsEst.Text = "0.9"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Emissività della superficie esterna"
        '
        'txtEpsInt
        '
        Me.txtEpsInt.Location = New System.Drawing.Point(175, 58)
        Me.txtEpsInt.Name = "txtEpsInt"
        Me.txtEpsInt.Size = New System.Drawing.Size(50, 20)
        Me.txtEpsInt.TabIndex = 1
        Me.txtEpsInt.Text = "0.9"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Emissività della superficie interna"
        '
        'pnlAreaVent
        '
        Me.pnlAreaVent.Controls.Add(Me.txtAreaVent)
        Me.pnlAreaVent.Controls.Add(Me.Label11)
        Me.pnlAreaVent.Controls.Add(Me.lblUmAreaVent)
        Me.pnlAreaVent.Controls.Add(Me.lblUmAreaVent1)
        Me.pnlAreaVent.Location = New System.Drawing.Point(1, 84)
        Me.pnlAreaVent.Name = "pnlAreaVent"
        Me.pnlAreaVent.Size = New System.Drawing.Size(269, 43)
        Me.pnlAreaVent.TabIndex = 4
        Me.pnlAreaVent.Visible = False
        '
        'txtAreaVent
        '
        Me.txtAreaVent.Location = New System.Drawing.Point(174, 12)
        Me.txtAreaVent.Name = "txtAreaVent"
        Me.txtAreaVent.Size = New System.Drawing.Size(50, 20)
        Me.txtAreaVent.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 26)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Area delle aperture " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(compresa tra 500 e 1500"
        '
        'lblUmAreaVent
        '
        Me.lblUmAreaVent.AutoSize = True
        Me.lblUmAreaVent.Location = New System.Drawing.Point(228, 15)
        Me.lblUmAreaVent.Name = "lblUmAreaVent"
        Me.lblUmAreaVent.Size = New System.Drawing.Size(39, 13)
        Me.lblUmAreaVent.TabIndex = 10
        Me.lblUmAreaVent.Text = "mm²/m"
        '
        'lblUmAreaVent1
        '
        Me.lblUmAreaVent1.AutoSize = True
        Me.lblUmAreaVent1.Location = New System.Drawing.Point(132, 22)
        Me.lblUmAreaVent1.Name = "lblUmAreaVent1"
        Me.lblUmAreaVent1.Size = New System.Drawing.Size(42, 13)
        Me.lblUmAreaVent1.TabIndex = 11
        Me.lblUmAreaVent1.Text = "mm²/m)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Tipo di materiale"
        '
        'cboCat
        '
        Me.cboCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCat.FormattingEnabled = True
        Me.cboCat.Items.AddRange(New Object() {"CIS - Prodotti BRIBEVEL", "CLS - Calcestruzzi", "GOM - Gomme", "IMP - Impermeabilizzanti", "INA - Intercapedini d'aria", "INT - Intonaci", "ISO - Isolanti", "LEG - Legni", "MET - Metalli", "MUR - Laterizi", "PAV - Pavimentazioni", "PLA - Plastiche", "ROC - Rocce", "SIG - Sigillanti", "SOL - Solai", "VAR - Materiali vari"})
        Me.cboCat.Location = New System.Drawing.Point(10, 63)
        Me.cboCat.Name = "cboCat"
        Me.cboCat.Size = New System.Drawing.Size(302, 21)
        Me.cboCat.TabIndex = 4
        '
        'txtSpess
        '
        Me.txtSpess.Location = New System.Drawing.Point(76, 14)
        Me.txtSpess.Name = "txtSpess"
        Me.txtSpess.Size = New System.Drawing.Size(50, 20)
        Me.txtSpess.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Spessore"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(132, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "m"
        '
        'grdMat
        '
        Me.grdMat.AllowUserToAddRows = False
        Me.grdMat.AllowUserToDeleteRows = False
        Me.grdMat.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdMat.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMat.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdMat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMat.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column7, Me.Column8, Me.Column4, Me.Column5})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMat.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdMat.EnableHeadersVisualStyles = False
        Me.grdMat.Location = New System.Drawing.Point(320, 47)
        Me.grdMat.Name = "grdMat"
        Me.grdMat.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMat.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdMat.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        Me.grdMat.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdMat.Size = New System.Drawing.Size(723, 251)
        Me.grdMat.TabIndex = 8
        '
        'Column1
        '
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "Descrizione"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 370
        '
        'Column2
        '
        Me.Column2.HeaderText = "Densità [kg/m³]"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "Conduttività  [W/mK]"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "Massa superficiale [kg/m²]"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = "Resistenza [m²K/W]"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        Me.Column8.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "Calore specifico [kcal/kgK]"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Fattore resistenza vapore"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 60
        '
        'grdStrati
        '
        Me.grdStrati.AllowUserToAddRows = False
        Me.grdStrati.AllowUserToDeleteRows = False
        Me.grdStrati.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdStrati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdStrati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdStrati.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn4, Me.Column12, Me.Column11, Me.Column13, Me.Column14, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn5, Me.Column15})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdStrati.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdStrati.Location = New System.Drawing.Point(169, 304)
        Me.grdStrati.Name = "grdStrati"
        Me.grdStrati.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdStrati.Size = New System.Drawing.Size(874, 210)
        Me.grdStrati.TabIndex = 9
        '
        'Column6
        '
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column6.HeaderText = "Tipo"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 50
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Spessore [m]"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'Column12
        '
        Me.Column12.HeaderText = "Densità [kg/m³]"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 60
        '
        'Column11
        '
        Me.Column11.HeaderText = "Conduttività [W/m K]"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 60
        '
        'Column13
        '
        Me.Column13.HeaderText = "Calore specifico [J/kg K]"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 60
        '
        'Column14
        '
        Me.Column14.HeaderText = "Fattore resistenza vapore"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Massa superficiale [kg/m²]"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Resistenza  [m²K/W]"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Spessore equivalente aria[m]"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'Column15
        '
        Me.Column15.HeaderText = "Diffusività [m²/Ms]"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Width = 60
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtSost)
        Me.GroupBox1.Controls.Add(Me.rbtIns)
        Me.GroupBox1.Controls.Add(Me.updNr)
        Me.GroupBox1.Controls.Add(Me.btnAgg)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 316)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(103, 149)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'rbtSost
        '
        Me.rbtSost.AutoSize = True
        Me.rbtSost.Location = New System.Drawing.Point(20, 117)
        Me.rbtSost.Name = "rbtSost"
        Me.rbtSost.Size = New System.Drawing.Size(72, 17)
        Me.rbtSost.TabIndex = 4
        Me.rbtSost.Text = "Sostituisci"
        Me.rbtSost.UseVisualStyleBackColor = True
        '
        'rbtIns
        '
        Me.rbtIns.AutoSize = True
        Me.rbtIns.Checked = True
        Me.rbtIns.Location = New System.Drawing.Point(20, 94)
        Me.rbtIns.Name = "rbtIns"
        Me.rbtIns.Size = New System.Drawing.Size(63, 17)
        Me.rbtIns.TabIndex = 3
        Me.rbtIns.TabStop = True
        Me.rbtIns.Text = "Inserisci"
        Me.rbtIns.UseVisualStyleBackColor = True
        '
        'updNr
        '
        Me.updNr.Location = New System.Drawing.Point(33, 65)
        Me.updNr.Name = "updNr"
        Me.updNr.Size = New System.Drawing.Size(40, 20)
        Me.updNr.TabIndex = 2
        Me.updNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.updNr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnAgg
        '
        Me.btnAgg.Location = New System.Drawing.Point(11, 19)
        Me.btnAgg.Name = "btnAgg"
        Me.btnAgg.Size = New System.Drawing.Size(80, 40)
        Me.btnAgg.TabIndex = 1
        Me.btnAgg.Text = "Aggiungi strato"
        Me.btnAgg.UseVisualStyleBackColor = True
        '
        'btnElim
        '
        Me.btnElim.Location = New System.Drawing.Point(23, 471)
        Me.btnElim.Name = "btnElim"
        Me.btnElim.Size = New System.Drawing.Size(80, 40)
        Me.btnElim.TabIndex = 11
        Me.btnElim.Text = "Elimina strato"
        Me.btnElim.UseVisualStyleBackColor = True
        '
        'picGraf
        '
        Me.picGraf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picGraf.Location = New System.Drawing.Point(843, 534)
        Me.picGraf.Name = "picGraf"
        Me.picGraf.Size = New System.Drawing.Size(200, 200)
        Me.picGraf.TabIndex = 12
        Me.picGraf.TabStop = False
        '
        'grdRis
        '
        Me.grdRis.AllowUserToAddRows = False
        Me.grdRis.AllowUserToDeleteRows = False
        Me.grdRis.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdRis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdRis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column9})
        Me.grdRis.Location = New System.Drawing.Point(293, 535)
        Me.grdRis.Name = "grdRis"
        Me.grdRis.ReadOnly = True
        Me.grdRis.RowHeadersWidth = 150
        Me.grdRis.Size = New System.Drawing.Size(243, 177)
        Me.grdRis.TabIndex = 20
        '
        'Column9
        '
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column9.HeaderText = "Risultati"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 60
        '
        'btnArch
        '
        Me.btnArch.Location = New System.Drawing.Point(11, 267)
        Me.btnArch.Name = "btnArch"
        Me.btnArch.Size = New System.Drawing.Size(93, 40)
        Me.btnArch.TabIndex = 22
        Me.btnArch.Text = "Archivio materiali utente"
        Me.btnArch.UseVisualStyleBackColor = True
        '
        'btnSu
        '
        Me.btnSu.Enabled = False
        Me.btnSu.Image = My.Resources.Resources.frecciaSuN
        Me.btnSu.Location = New System.Drawing.Point(128, 350)
        Me.btnSu.Name = "btnSu"
        Me.btnSu.Size = New System.Drawing.Size(28, 25)
        Me.btnSu.TabIndex = 23
        Me.btnSu.UseVisualStyleBackColor = True
        '
        'btnGiu
        '
        Me.btnGiu.Enabled = False
        Me.btnGiu.Image = My.Resources.Resources.frecciaGiuN
        Me.btnGiu.Location = New System.Drawing.Point(128, 381)
        Me.btnGiu.Name = "btnGiu"
        Me.btnGiu.Size = New System.Drawing.Size(28, 25)
        Me.btnGiu.TabIndex = 24
        Me.btnGiu.UseVisualStyleBackColor = True
        '
        'grpTerra
        '
        Me.grpTerra.Controls.Add(Me.btnUterra)
        Me.grpTerra.Controls.Add(Me.lblUterra)
        Me.grpTerra.Controls.Add(Me.Label10)
        Me.grpTerra.Controls.Add(Me.lblTrasmTerra)
        Me.grpTerra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTerra.Location = New System.Drawing.Point(293, 684)
        Me.grpTerra.Margin = New System.Windows.Forms.Padding(4)
        Me.grpTerra.Name = "grpTerra"
        Me.grpTerra.Padding = New System.Windows.Forms.Padding(4)
        Me.grpTerra.Size = New System.Drawing.Size(243, 133)
        Me.grpTerra.TabIndex = 34
        Me.grpTerra.TabStop = False
        Me.grpTerra.Text = "Controterra"
        Me.grpTerra.Visible = False
        '
        'btnUterra
        '
        Me.btnUterra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUterra.Location = New System.Drawing.Point(124, 76)
        Me.btnUterra.Margin = New System.Windows.Forms.Padding(4)
        Me.btnUterra.Name = "btnUterra"
        Me.btnUterra.Size = New System.Drawing.Size(80, 40)
        Me.btnUterra.TabIndex = 33
        Me.btnUterra.Text = "Calcola"
        Me.btnUterra.UseVisualStyleBackColor = True
        '
        'lblUterra
        '
        Me.lblUterra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUterra.Location = New System.Drawing.Point(124, 35)
        Me.lblUterra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblUterra.Name = "lblUterra"
        Me.lblUterra.Size = New System.Drawing.Size(50, 20)
        Me.lblUterra.TabIndex = 32
        Me.lblUterra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(182, 39)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "W/m²K"
        '
        'lblTrasmTerra
        '
        Me.lblTrasmTerra.Location = New System.Drawing.Point(11, 69)
        Me.lblTrasmTerra.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrasmTerra.Name = "lblTrasmTerra"
        Me.lblTrasmTerra.Size = New System.Drawing.Size(105, 57)
        Me.lblTrasmTerra.TabIndex = 2
        Me.lblTrasmTerra.Text = "Trasmittanza sistema" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "solaio-terreno"
        '
        'grpDati
        '
        Me.grpDati.Controls.Add(Me.rbtDato10351n)
        Me.grpDati.Controls.Add(Me.rbtDato11552)
        Me.grpDati.Controls.Add(Me.rbtDatoUte)
        Me.grpDati.Controls.Add(Me.rbtDatoBiblio)
        Me.grpDati.Controls.Add(Me.rbtDato6946)
        Me.grpDati.Controls.Add(Me.rbtDato10355)
        Me.grpDati.Controls.Add(Me.rbtDato10456)
        Me.grpDati.Controls.Add(Me.rbtDato10351)
        Me.grpDati.Location = New System.Drawing.Point(7, 97)
        Me.grpDati.Name = "grpDati"
        Me.grpDati.Size = New System.Drawing.Size(305, 150)
        Me.grpDati.TabIndex = 36
        Me.grpDati.TabStop = False
        Me.grpDati.Text = "Provenienza dei dati"
        Me.grpDati.Visible = False
        '
        'rbtDato10351n
        '
        Me.rbtDato10351n.AutoSize = True
        Me.rbtDato10351n.Enabled = False
        Me.rbtDato10351n.Location = New System.Drawing.Point(18, 26)
        Me.rbtDato10351n.Name = "rbtDato10351n"
        Me.rbtDato10351n.Size = New System.Drawing.Size(121, 17)
        Me.rbtDato10351n.TabIndex = 7
        Me.rbtDato10351n.TabStop = True
        Me.rbtDato10351n.Tag = "10351n"
        Me.rbtDato10351n.Text = "UNI 10351 - prosp.2"
        Me.rbtDato10351n.UseVisualStyleBackColor = True
        '
        'rbtDato11552
        '
        Me.rbtDato11552.AutoSize = True
        Me.rbtDato11552.Enabled = False
        Me.rbtDato11552.Location = New System.Drawing.Point(18, 84)
        Me.rbtDato11552.Name = "rbtDato11552"
        Me.rbtDato11552.Size = New System.Drawing.Size(95, 17)
        Me.rbtDato11552.TabIndex = 6
        Me.rbtDato11552.TabStop = True
        Me.rbtDato11552.Tag = "11552"
        Me.rbtDato11552.Text = "UNI TR 11552"
        Me.rbtDato11552.UseVisualStyleBackColor = True
        '
        'rbtDatoUte
        '
        Me.rbtDatoUte.AutoSize = True
        Me.rbtDatoUte.Enabled = False
        Me.rbtDatoUte.Location = New System.Drawing.Point(18, 113)
        Me.rbtDatoUte.Name = "rbtDatoUte"
        Me.rbtDatoUte.Size = New System.Drawing.Size(97, 17)
        Me.rbtDatoUte.TabIndex = 5
        Me.rbtDatoUte.TabStop = True
        Me.rbtDatoUte.Tag = "ute"
        Me.rbtDatoUte.Text = "Materiali utente"
        Me.rbtDatoUte.UseVisualStyleBackColor = True
        '
        'rbtDatoBiblio
        '
        Me.rbtDatoBiblio.AutoSize = True
        Me.rbtDatoBiblio.Enabled = False
        Me.rbtDatoBiblio.Location = New System.Drawing.Point(152, 114)
        Me.rbtDatoBiblio.Name = "rbtDatoBiblio"
        Me.rbtDatoBiblio.Size = New System.Drawing.Size(90, 17)
        Me.rbtDatoBiblio.TabIndex = 4
        Me.rbtDatoBiblio.TabStop = True
        Me.rbtDatoBiblio.Tag = "biblio"
        Me.rbtDatoBiblio.Text = "da bibliografia"
        Me.rbtDatoBiblio.UseVisualStyleBackColor = True
        '
        'rbtDato6946
        '
        Me.rbtDato6946.AutoSize = True
        Me.rbtDato6946.Enabled = False
        Me.rbtDato6946.Location = New System.Drawing.Point(152, 84)
        Me.rbtDato6946.Name = "rbtDato6946"
        Me.rbtDato6946.Size = New System.Drawing.Size(110, 17)
        Me.rbtDato6946.TabIndex = 3
        Me.rbtDato6946.TabStop = True
        Me.rbtDato6946.Tag = "6946"
        Me.rbtDato6946.Text = "UNI EN ISO 6946"
        Me.rbtDato6946.UseVisualStyleBackColor = True
        '
        'rbtDato10355
        '
        Me.rbtDato10355.AutoSize = True
        Me.rbtDato10355.Enabled = False
        Me.rbtDato10355.Location = New System.Drawing.Point(18, 55)
        Me.rbtDato10355.Name = "rbtDato10355"
        Me.rbtDato10355.Size = New System.Drawing.Size(77, 17)
        Me.rbtDato10355.TabIndex = 2
        Me.rbtDato10355.TabStop = True
        Me.rbtDato10355.Tag = "10355"
        Me.rbtDato10355.Text = "UNI 10355"
        Me.rbtDato10355.UseVisualStyleBackColor = True
        '
        'rbtDato10456
        '
        Me.rbtDato10456.AutoSize = True
        Me.rbtDato10456.Enabled = False
        Me.rbtDato10456.Location = New System.Drawing.Point(152, 55)
        Me.rbtDato10456.Name = "rbtDato10456"
        Me.rbtDato10456.Size = New System.Drawing.Size(116, 17)
        Me.rbtDato10456.TabIndex = 1
        Me.rbtDato10456.TabStop = True
        Me.rbtDato10456.Tag = "10456"
        Me.rbtDato10456.Text = "UNI EN ISO 10456"
        Me.rbtDato10456.UseVisualStyleBackColor = True
        '
        'rbtDato10351
        '
        Me.rbtDato10351.AutoSize = True
        Me.rbtDato10351.Enabled = False
        Me.rbtDato10351.Location = New System.Drawing.Point(152, 26)
        Me.rbtDato10351.Name = "rbtDato10351"
        Me.rbtDato10351.Size = New System.Drawing.Size(134, 17)
        Me.rbtDato10351.TabIndex = 0
        Me.rbtDato10351.TabStop = True
        Me.rbtDato10351.Tag = "10351"
        Me.rbtDato10351.Text = "UNI 10351 - prosp. A.1"
        Me.rbtDato10351.UseVisualStyleBackColor = True
        '
        'Column10
        '
        Me.Column10.HeaderText = "Valori estivi"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn6.HeaderText = "Valori invernali"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 60
        '
        'grdDin
        '
        Me.grdDin.AllowUserToAddRows = False
        Me.grdDin.AllowUserToDeleteRows = False
        Me.grdDin.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdDin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.Column10})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdDin.DefaultCellStyle = DataGridViewCellStyle11
        Me.grdDin.Location = New System.Drawing.Point(542, 534)
        Me.grdDin.Name = "grdDin"
        Me.grdDin.ReadOnly = True
        Me.grdDin.RowHeadersWidth = 150
        Me.grdDin.Size = New System.Drawing.Size(295, 259)
        Me.grdDin.TabIndex = 21
        '
        'btnAcu
        '
        Me.btnAcu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcu.Location = New System.Drawing.Point(963, 741)
        Me.btnAcu.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAcu.Name = "btnAcu"
        Me.btnAcu.Size = New System.Drawing.Size(80, 40)
        Me.btnAcu.TabIndex = 47
        Me.btnAcu.Text = "Valutazione acustica"
        Me.btnAcu.UseVisualStyleBackColor = True
        Me.btnAcu.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 13)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Descrizione"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(80, 16)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(456, 20)
        Me.txtDescr.TabIndex = 49
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboOrient)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cboSupI)
        Me.GroupBox2.Controls.Add(Me.cboSupE)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtRse)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtRsi)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(14, 528)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 184)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipo di elemento"
        '
        'cboOrient
        '
        Me.cboOrient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrient.FormattingEnabled = True
        Me.cboOrient.Items.AddRange(New Object() {"Parete", "Soffitto/copertura (flusso ascendente)", "Pavimento (flusso discendente)", "Solaio interno (flusso nullo)"})
        Me.cboOrient.Location = New System.Drawing.Point(17, 27)
        Me.cboOrient.Name = "cboOrient"
        Me.cboOrient.Size = New System.Drawing.Size(241, 21)
        Me.cboOrient.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(145, 59)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Ambiente esterno"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Ambiente interno"
        '
        'cboSupI
        '
        Me.cboSupI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupI.FormattingEnabled = True
        Me.cboSupI.Items.AddRange(New Object() {"Riscaldato", "Non riscaldato"})
        Me.cboSupI.Location = New System.Drawing.Point(17, 75)
        Me.cboSupI.Name = "cboSupI"
        Me.cboSupI.Size = New System.Drawing.Size(110, 21)
        Me.cboSupI.TabIndex = 11
        '
        'cboSupE
        '
        Me.cboSupE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupE.FormattingEnabled = True
        Me.cboSupE.Items.AddRange(New Object() {"Riscaldato", "Non riscaldato", "Terreno", "Vespaio aerato", "Esterno"})
        Me.cboSupE.Location = New System.Drawing.Point(148, 75)
        Me.cboSupE.Name = "cboSupE"
        Me.cboSupE.Size = New System.Drawing.Size(110, 21)
        Me.cboSupE.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(217, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "m²K/W"
        '
        'txtRse
        '
        Me.txtRse.Location = New System.Drawing.Point(161, 148)
        Me.txtRse.Name = "txtRse"
        Me.txtRse.Size = New System.Drawing.Size(50, 20)
        Me.txtRse.TabIndex = 8
        Me.txtRse.Tag = "e"
        Me.txtRse.Text = "0.04"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(145, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 26)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Resistenza superficiale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "esterna"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(86, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "m²K/W"
        '
        'txtRsi
        '
        Me.txtRsi.Location = New System.Drawing.Point(36, 148)
        Me.txtRsi.Name = "txtRsi"
        Me.txtRsi.Size = New System.Drawing.Size(50, 20)
        Me.txtRsi.TabIndex = 5
        Me.txtRsi.Tag = "i"
        Me.txtRsi.Text = "0.13"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 26)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Resistenza superficiale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "interna"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSpess
        '
        Me.pnlSpess.Controls.Add(Me.txtSpess)
        Me.pnlSpess.Controls.Add(Me.Label4)
        Me.pnlSpess.Controls.Add(Me.Label5)
        Me.pnlSpess.Location = New System.Drawing.Point(122, 253)
        Me.pnlSpess.Name = "pnlSpess"
        Me.pnlSpess.Size = New System.Drawing.Size(171, 44)
        Me.pnlSpess.TabIndex = 52
        '
        'frmParete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 1002)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSpess)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtDescr)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnAcu)
        Me.Controls.Add(Me.grdDin)
        Me.Controls.Add(Me.grpTerra)
        Me.Controls.Add(Me.btnGiu)
        Me.Controls.Add(Me.btnSu)
        Me.Controls.Add(Me.btnArch)
        Me.Controls.Add(Me.grdRis)
        Me.Controls.Add(Me.picGraf)
        Me.Controls.Add(Me.btnElim)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grdStrati)
        Me.Controls.Add(Me.grdMat)
        Me.Controls.Add(Me.cboCat)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpEps)
        Me.Controls.Add(Me.grpDati)
        Me.Name = "frmParete"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuovo elemento"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grpEps.ResumeLayout(False)
        Me.grpEps.PerformLayout()
        Me.pnlAreaVent.ResumeLayout(False)
        Me.pnlAreaVent.PerformLayout()
        CType(Me.grdMat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStrati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.updNr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGraf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTerra.ResumeLayout(False)
        Me.grpTerra.PerformLayout()
        Me.grpDati.ResumeLayout(False)
        Me.grpDati.PerformLayout()
        CType(Me.grdDin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlSpess.ResumeLayout(False)
        Me.pnlSpess.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpEps As System.Windows.Forms.GroupBox
    Friend WithEvents txtEpsInt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEpsEst As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtSpess As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grdStrati As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents updNr As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAgg As System.Windows.Forms.Button
    Friend WithEvents rbtIns As System.Windows.Forms.RadioButton
    Friend WithEvents rbtSost As System.Windows.Forms.RadioButton
    Friend WithEvents btnElim As System.Windows.Forms.Button
    Friend WithEvents picGraf As System.Windows.Forms.PictureBox
    Friend WithEvents grdMat As System.Windows.Forms.DataGridView
    Friend WithEvents grdRis As System.Windows.Forms.DataGridView
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnArch As System.Windows.Forms.Button
    Friend WithEvents btnSu As System.Windows.Forms.Button
    Friend WithEvents btnGiu As System.Windows.Forms.Button
    Friend WithEvents grpTerra As System.Windows.Forms.GroupBox
    Friend WithEvents btnUterra As System.Windows.Forms.Button
    Friend WithEvents lblUterra As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblTrasmTerra As System.Windows.Forms.Label
    Friend WithEvents pnlAreaVent As System.Windows.Forms.Panel
    Friend WithEvents txtAreaVent As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblUmAreaVent As System.Windows.Forms.Label
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpDati As System.Windows.Forms.GroupBox
    Friend WithEvents rbtDatoUte As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDatoBiblio As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDato6946 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDato10355 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDato10456 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDato10351 As System.Windows.Forms.RadioButton
    Friend WithEvents lblUmAreaVent1 As System.Windows.Forms.Label
    Friend WithEvents rbtDato11552 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDato10351n As System.Windows.Forms.RadioButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdDin As System.Windows.Forms.DataGridView
    Friend WithEvents btnAcu As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboOrient As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboSupI As System.Windows.Forms.ComboBox
    Friend WithEvents cboSupE As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRse As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRsi As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pnlSpess As System.Windows.Forms.Panel
End Class
