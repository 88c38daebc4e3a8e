<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPareti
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPareti))
        Me.grdPareti = New System.Windows.Forms.DataGridView()
        Me.btnAgg = New System.Windows.Forms.Button()
        Me.frmArch = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colMod = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colDupl = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colElim = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colSalva = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.grdPareti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPareti
        '
        Me.grdPareti.AllowUserToAddRows = False
        Me.grdPareti.AllowUserToDeleteRows = False
        Me.grdPareti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPareti.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdPareti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdPareti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPareti.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column2, Me.Column3, Me.Column4, Me.Column6, Me.Column5, Me.colMod, Me.colDupl, Me.colElim, Me.colSalva})
        Me.grdPareti.Location = New System.Drawing.Point(30, 123)
        Me.grdPareti.Name = "grdPareti"
        Me.grdPareti.ReadOnly = True
        Me.grdPareti.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdPareti.Size = New System.Drawing.Size(1070, 743)
        Me.grdPareti.TabIndex = 62
        '
        'btnAgg
        '
        Me.btnAgg.Location = New System.Drawing.Point(30, 66)
        Me.btnAgg.Name = "btnAgg"
        Me.btnAgg.Size = New System.Drawing.Size(80, 40)
        Me.btnAgg.TabIndex = 63
        Me.btnAgg.Text = "Aggiungi nuovo"
        Me.btnAgg.UseVisualStyleBackColor = True
        '
        'frmArch
        '
        Me.frmArch.Location = New System.Drawing.Point(117, 66)
        Me.frmArch.Name = "frmArch"
        Me.frmArch.Size = New System.Drawing.Size(80, 40)
        Me.frmArch.TabIndex = 64
        Me.frmArch.Text = "Aggiungi da archivio"
        Me.frmArch.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(179, 25)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "Elenco strutture"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Tipo"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 120
        '
        'Column2
        '
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column2.HeaderText = "Descrizione"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 200
        '
        'Column3
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column3.HeaderText = "Trasmittanza stazionaria [W/m²K]"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 80
        '
        'Column4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column4.HeaderText = "Trasmittanza periodica [W/m²K]"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 80
        '
        'Column6
        '
        Me.Column6.HeaderText = "Rischio muffa superficiale"
        Me.Column6.Image = My.Resources.Resources.blank
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Rischio condensa interstiziale"
        Me.Column5.Image = My.Resources.Resources.blank
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 60
        '
        'colMod
        '
        Me.colMod.HeaderText = ""
        Me.colMod.Name = "colMod"
        Me.colMod.ReadOnly = True
        Me.colMod.Width = 80
        '
        'colDupl
        '
        Me.colDupl.HeaderText = ""
        Me.colDupl.Name = "colDupl"
        Me.colDupl.ReadOnly = True
        Me.colDupl.Width = 80
        '
        'colElim
        '
        Me.colElim.HeaderText = ""
        Me.colElim.Name = "colElim"
        Me.colElim.ReadOnly = True
        Me.colElim.Width = 80
        '
        'colSalva
        '
        Me.colSalva.HeaderText = "Salva nell'archivio locale"
        Me.colSalva.Name = "colSalva"
        Me.colSalva.ReadOnly = True
        Me.colSalva.Text = ""
        Me.colSalva.Width = 80
        '
        'frmPareti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1113, 878)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAgg)
        Me.Controls.Add(Me.grdPareti)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.frmArch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPareti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Strutture"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdPareti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdPareti As System.Windows.Forms.DataGridView
    Friend WithEvents btnAgg As System.Windows.Forms.Button
    Friend WithEvents frmArch As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colMod As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colDupl As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colElim As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colSalva As System.Windows.Forms.DataGridViewButtonColumn
End Class
