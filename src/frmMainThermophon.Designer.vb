<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainThermophon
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ndClimaEst As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati climatici esterni")
        Dim ndClimaInt As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati climatici interni")
        Dim ndPareti As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Elenco strutture")
        Dim ndRel As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Relazione progetto")
        Dim ndProg As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati del progetto", New System.Windows.Forms.TreeNode() {ndClimaEst, ndClimaInt, ndPareti, ndRel})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainThermophon))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.mnuProg = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItemNuovo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItemApri = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItemSalva = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItemSalvaNome = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuItemSalvaArch = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuItemEsci = New System.Windows.Forms.ToolStripMenuItem
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportaDaDatabaseEsterniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImpostaPercorsoDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.GuidaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlSx = New System.Windows.Forms.Panel
        Me.prbCalc = New System.Windows.Forms.ProgressBar
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.trvProg = New System.Windows.Forms.TreeView
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblIDpon = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTep = New System.Windows.Forms.Label
        Me.MenuStrip.SuspendLayout()
        Me.pnlSx.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.White
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProg, Me.StrumentiToolStripMenuItem, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(210, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1070, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuProg
        '
        Me.mnuProg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItemNuovo, Me.mnuItemApri, Me.mnuItemSalva, Me.mnuItemSalvaNome, Me.ToolStripMenuItem2, Me.mnuItemSalvaArch, Me.ToolStripMenuItem3, Me.mnuItemEsci})
        Me.mnuProg.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuProg.Name = "mnuProg"
        Me.mnuProg.Size = New System.Drawing.Size(65, 20)
        Me.mnuProg.Text = "Progetto"
        '
        'mnuItemNuovo
        '
        Me.mnuItemNuovo.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuItemNuovo.Name = "mnuItemNuovo"
        Me.mnuItemNuovo.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemNuovo.Text = "Nuovo"
        '
        'mnuItemApri
        '
        Me.mnuItemApri.Name = "mnuItemApri"
        Me.mnuItemApri.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemApri.Text = "Apri"
        '
        'mnuItemSalva
        '
        Me.mnuItemSalva.Name = "mnuItemSalva"
        Me.mnuItemSalva.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemSalva.Text = "Salva"
        '
        'mnuItemSalvaNome
        '
        Me.mnuItemSalvaNome.Name = "mnuItemSalvaNome"
        Me.mnuItemSalvaNome.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemSalvaNome.Text = "Salva con nome"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(246, 6)
        '
        'mnuItemSalvaArch
        '
        Me.mnuItemSalvaArch.Name = "mnuItemSalvaArch"
        Me.mnuItemSalvaArch.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemSalvaArch.Text = "Salva tutti gli elementi in archivio"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(246, 6)
        '
        'mnuItemEsci
        '
        Me.mnuItemEsci.Name = "mnuItemEsci"
        Me.mnuItemEsci.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemEsci.Text = "Esci"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportaDaDatabaseEsterniToolStripMenuItem, Me.ImpostaPercorsoDatabaseToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.StrumentiToolStripMenuItem.Text = "Strumenti"
        Me.StrumentiToolStripMenuItem.Visible = False
        '
        'ImportaDaDatabaseEsterniToolStripMenuItem
        '
        Me.ImportaDaDatabaseEsterniToolStripMenuItem.Name = "ImportaDaDatabaseEsterniToolStripMenuItem"
        Me.ImportaDaDatabaseEsterniToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ImportaDaDatabaseEsterniToolStripMenuItem.Text = "Importa da database esterni"
        '
        'ImpostaPercorsoDatabaseToolStripMenuItem
        '
        Me.ImpostaPercorsoDatabaseToolStripMenuItem.Name = "ImpostaPercorsoDatabaseToolStripMenuItem"
        Me.ImpostaPercorsoDatabaseToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ImpostaPercorsoDatabaseToolStripMenuItem.Text = "Modifica percorso database"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuidaMenuItem, Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(65, 20)
        Me.HelpMenu.Text = "Manuale"
        Me.HelpMenu.Visible = False
        '
        'GuidaMenuItem
        '
        Me.GuidaMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.GuidaMenuItem.Name = "GuidaMenuItem"
        Me.GuidaMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.GuidaMenuItem.Text = "Manuale del software"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.AboutMenuItem.Text = "Informazioni su..."
        '
        'pnlSx
        '
        Me.pnlSx.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.pnlSx.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSx.Controls.Add(Me.prbCalc)
        Me.pnlSx.Controls.Add(Me.PictureBox3)
        Me.pnlSx.Controls.Add(Me.trvProg)
        Me.pnlSx.Controls.Add(Me.PictureBox1)
        Me.pnlSx.Controls.Add(Me.lblIDpon)
        Me.pnlSx.Controls.Add(Me.PictureBox2)
        Me.pnlSx.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSx.Location = New System.Drawing.Point(0, 0)
        Me.pnlSx.Name = "pnlSx"
        Me.pnlSx.Size = New System.Drawing.Size(210, 746)
        Me.pnlSx.TabIndex = 33
        '
        'prbCalc
        '
        Me.prbCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.prbCalc.Location = New System.Drawing.Point(9, 560)
        Me.prbCalc.Name = "prbCalc"
        Me.prbCalc.Size = New System.Drawing.Size(188, 20)
        Me.prbCalc.TabIndex = 33
        Me.prbCalc.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = My.Resources.Resources.pnlSx3
        Me.PictureBox3.Location = New System.Drawing.Point(36, 675)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(134, 71)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 37
        Me.PictureBox3.TabStop = False
        '
        'trvProg
        '
        Me.trvProg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvProg.HideSelection = False
        Me.trvProg.Location = New System.Drawing.Point(8, 142)
        Me.trvProg.Name = "trvProg"
        ndClimaEst.Name = "ndClimaEst"
        ndClimaEst.Tag = "0"
        ndClimaEst.Text = "Dati climatici esterni"
        ndClimaInt.Name = "ndClimaInt"
        ndClimaInt.Tag = "0"
        ndClimaInt.Text = "Dati climatici interni"
        ndPareti.Name = "ndPareti"
        ndPareti.Tag = "0"
        ndPareti.Text = "Elenco strutture"
        ndRel.Name = "ndRel"
        ndRel.Tag = "0"
        ndRel.Text = "Relazione progetto"
        ndProg.Name = "ndProg"
        ndProg.Tag = "0"
        ndProg.Text = "Dati del progetto"
        Me.trvProg.Nodes.AddRange(New System.Windows.Forms.TreeNode() {ndProg})
        Me.trvProg.Size = New System.Drawing.Size(190, 412)
        Me.trvProg.TabIndex = 31
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.barraLat
        Me.PictureBox1.Location = New System.Drawing.Point(-2, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 133)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        '
        'lblIDpon
        '
        Me.lblIDpon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIDpon.AutoSize = True
        Me.lblIDpon.Location = New System.Drawing.Point(9, 625)
        Me.lblIDpon.Name = "lblIDpon"
        Me.lblIDpon.Size = New System.Drawing.Size(0, 13)
        Me.lblIDpon.TabIndex = 34
        Me.lblIDpon.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.pnlSx2
        Me.PictureBox2.Location = New System.Drawing.Point(36, 558)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(135, 214)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTep)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(210, 701)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1070, 45)
        Me.Panel1.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(897, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Tutti i diritti riservati"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTep
        '
        Me.lblTep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTep.AutoSize = True
        Me.lblTep.BackColor = System.Drawing.Color.Transparent
        Me.lblTep.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTep.ForeColor = System.Drawing.Color.White
        Me.lblTep.Location = New System.Drawing.Point(897, 2)
        Me.lblTep.Name = "lblTep"
        Me.lblTep.Size = New System.Drawing.Size(159, 16)
        Me.lblTep.TabIndex = 30
        Me.lblTep.Text = "Sviluppato da Studio Esempio srl"
        Me.lblTep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmMainThermophon
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 746)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSx)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMainThermophon"
        Me.Text = "THERMOPHON"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.pnlSx.ResumeLayout(False)
        Me.pnlSx.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuidaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents mnuItemSalva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemNuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuItemApri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaDaDatabaseEsterniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostaPercorsoDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSx As System.Windows.Forms.Panel
    Friend WithEvents lblIDpon As System.Windows.Forms.Label
    Friend WithEvents prbCalc As System.Windows.Forms.ProgressBar
    Friend WithEvents trvProg As System.Windows.Forms.TreeView
    Friend WithEvents mnuItemSalvaNome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuItemSalvaArch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuItemEsci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTep As System.Windows.Forms.Label

End Class
