<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClimaInt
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
        Dim DataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.fraDatiNoti = New System.Windows.Forms.GroupBox()
        Me.btnStandard = New System.Windows.Forms.Button()
        Me.rbtDati2 = New System.Windows.Forms.RadioButton()
        Me.rbtDati1 = New System.Windows.Forms.RadioButton()
        Me.rbtDati0 = New System.Windows.Forms.RadioButton()
        Me.fraConcVap = New System.Windows.Forms.GroupBox()
        Me.rbtClasse1 = New System.Windows.Forms.RadioButton()
        Me.rbtClasse2 = New System.Windows.Forms.RadioButton()
        Me.rbtClasse3 = New System.Windows.Forms.RadioButton()
        Me.rbtClasse4 = New System.Windows.Forms.RadioButton()
        Me.rbtClasse5 = New System.Windows.Forms.RadioButton()
        Me.fraCostanti = New System.Windows.Forms.GroupBox()
        Me.txtTempInt = New System.Windows.Forms.TextBox()
        Me.txtUmid = New System.Windows.Forms.TextBox()
        Me._lblTempInt_0 = New System.Windows.Forms.Label()
        Me._lblTempInt_1 = New System.Windows.Forms.Label()
        Me._lblTempInt_2 = New System.Windows.Forms.Label()
        Me._lblTempInt_3 = New System.Windows.Forms.Label()
        Me.fraProdVap = New System.Windows.Forms.GroupBox()
        Me.txtProdVap = New System.Windows.Forms.TextBox()
        Me.txtVolume = New System.Windows.Forms.TextBox()
        Me._lblTempInt_4 = New System.Windows.Forms.Label()
        Me._lblTempInt_5 = New System.Windows.Forms.Label()
        Me._lblTempInt_6 = New System.Windows.Forms.Label()
        Me._lblTempInt_7 = New System.Windows.Forms.Label()
        Me.fraRicAria = New System.Windows.Forms.GroupBox()
        Me.rbtNcost = New System.Windows.Forms.RadioButton()
        Me.rbtNtemp = New System.Windows.Forms.RadioButton()
        Me.pnlNtemp = New System.Windows.Forms.Panel()
        Me.txtRicAria0 = New System.Windows.Forms.TextBox()
        Me.txtRicAria1 = New System.Windows.Forms.TextBox()
        Me._lblRicAria_5 = New System.Windows.Forms.Label()
        Me._lblRicAria_1 = New System.Windows.Forms.Label()
        Me._lblRicAria_4 = New System.Windows.Forms.Label()
        Me._lblRicAria_2 = New System.Windows.Forms.Label()
        Me.pnlNcost = New System.Windows.Forms.Panel()
        Me.txtRicAria = New System.Windows.Forms.TextBox()
        Me._lblRicAria_0 = New System.Windows.Forms.Label()
        Me._lblRicAria_3 = New System.Windows.Forms.Label()
        Me.grdClimaInt = New System.Windows.Forms.DataGridView()
        Me.tempEst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pressEst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tempInt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pressInt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fraDatiNoti.SuspendLayout()
        Me.fraConcVap.SuspendLayout()
        Me.fraCostanti.SuspendLayout()
        Me.fraProdVap.SuspendLayout()
        Me.fraRicAria.SuspendLayout()
        Me.pnlNtemp.SuspendLayout()
        Me.pnlNcost.SuspendLayout()
        CType(Me.grdClimaInt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(25, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(320, 25)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Condizioni climatiche interne"
        '
        'fraDatiNoti
        '
        Me.fraDatiNoti.BackColor = System.Drawing.Color.White
        Me.fraDatiNoti.Controls.Add(Me.btnStandard)
        Me.fraDatiNoti.Controls.Add(Me.rbtDati2)
        Me.fraDatiNoti.Controls.Add(Me.rbtDati1)
        Me.fraDatiNoti.Controls.Add(Me.rbtDati0)
        Me.fraDatiNoti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDatiNoti.Location = New System.Drawing.Point(30, 70)
        Me.fraDatiNoti.Name = "fraDatiNoti"
        Me.fraDatiNoti.Padding = New System.Windows.Forms.Padding(0)
        Me.fraDatiNoti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraDatiNoti.Size = New System.Drawing.Size(427, 209)
        Me.fraDatiNoti.TabIndex = 1
        Me.fraDatiNoti.TabStop = False
        Me.fraDatiNoti.Text = "Dati noti"
        '
        'btnStandard
        '
        Me.btnStandard.BackColor = System.Drawing.SystemColors.Control
        Me.btnStandard.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStandard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStandard.Location = New System.Drawing.Point(310, 40)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStandard.Size = New System.Drawing.Size(100, 50)
        Me.btnStandard.TabIndex = 3
        Me.btnStandard.Text = "Condizioni standard " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DM 26/06/15"
        Me.btnStandard.UseVisualStyleBackColor = False
        '
        'rbtDati2
        '
        Me.rbtDati2.BackColor = System.Drawing.Color.White
        Me.rbtDati2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtDati2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtDati2.Location = New System.Drawing.Point(16, 112)
        Me.rbtDati2.Name = "rbtDati2"
        Me.rbtDati2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtDati2.Size = New System.Drawing.Size(285, 30)
        Me.rbtDati2.TabIndex = 2
        Me.rbtDati2.Tag = "2"
        Me.rbtDati2.Text = "Ricambio d'aria e produzione di vapore"
        Me.rbtDati2.UseVisualStyleBackColor = False
        '
        'rbtDati1
        '
        Me.rbtDati1.BackColor = System.Drawing.Color.White
        Me.rbtDati1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtDati1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtDati1.Location = New System.Drawing.Point(16, 76)
        Me.rbtDati1.Name = "rbtDati1"
        Me.rbtDati1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtDati1.Size = New System.Drawing.Size(285, 30)
        Me.rbtDati1.TabIndex = 1
        Me.rbtDati1.Tag = "1"
        Me.rbtDati1.Text = "Temperatura interna e umidità interna relativa costanti"
        Me.rbtDati1.UseVisualStyleBackColor = False
        '
        'rbtDati0
        '
        Me.rbtDati0.BackColor = System.Drawing.Color.White
        Me.rbtDati0.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtDati0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtDati0.Location = New System.Drawing.Point(16, 40)
        Me.rbtDati0.Name = "rbtDati0"
        Me.rbtDati0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtDati0.Size = New System.Drawing.Size(285, 30)
        Me.rbtDati0.TabIndex = 0
        Me.rbtDati0.Tag = "0"
        Me.rbtDati0.Text = "Classe di concentrazione del vapore all'interno"
        Me.rbtDati0.UseVisualStyleBackColor = False
        '
        'fraConcVap
        '
        Me.fraConcVap.BackColor = System.Drawing.Color.White
        Me.fraConcVap.Controls.Add(Me.rbtClasse1)
        Me.fraConcVap.Controls.Add(Me.rbtClasse2)
        Me.fraConcVap.Controls.Add(Me.rbtClasse3)
        Me.fraConcVap.Controls.Add(Me.rbtClasse4)
        Me.fraConcVap.Controls.Add(Me.rbtClasse5)
        Me.fraConcVap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraConcVap.Location = New System.Drawing.Point(470, 70)
        Me.fraConcVap.Name = "fraConcVap"
        Me.fraConcVap.Padding = New System.Windows.Forms.Padding(0)
        Me.fraConcVap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraConcVap.Size = New System.Drawing.Size(580, 209)
        Me.fraConcVap.TabIndex = 2
        Me.fraConcVap.TabStop = False
        Me.fraConcVap.Text = "Classi di concentrazione del vapore all'interno degli ambienti"
        Me.fraConcVap.Visible = False
        '
        'rbtClasse1
        '
        Me.rbtClasse1.AutoSize = True
        Me.rbtClasse1.BackColor = System.Drawing.Color.White
        Me.rbtClasse1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtClasse1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtClasse1.Location = New System.Drawing.Point(16, 40)
        Me.rbtClasse1.Name = "rbtClasse1"
        Me.rbtClasse1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtClasse1.Size = New System.Drawing.Size(380, 17)
        Me.rbtClasse1.TabIndex = 6
        Me.rbtClasse1.Tag = "1"
        Me.rbtClasse1.Text = "Classe 1 - Magazzini per stoccaggio di materiale secco, edifici non occupati"
        Me.rbtClasse1.UseVisualStyleBackColor = False
        '
        'rbtClasse2
        '
        Me.rbtClasse2.AutoSize = True
        Me.rbtClasse2.BackColor = System.Drawing.Color.White
        Me.rbtClasse2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtClasse2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtClasse2.Location = New System.Drawing.Point(16, 71)
        Me.rbtClasse2.Name = "rbtClasse2"
        Me.rbtClasse2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtClasse2.Size = New System.Drawing.Size(358, 17)
        Me.rbtClasse2.TabIndex = 5
        Me.rbtClasse2.Tag = "2"
        Me.rbtClasse2.Text = "Classe 2 - Uffici, negozi, alloggi con ventilazione meccanica controllata"
        Me.rbtClasse2.UseVisualStyleBackColor = False
        '
        'rbtClasse3
        '
        Me.rbtClasse3.BackColor = System.Drawing.Color.White
        Me.rbtClasse3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtClasse3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtClasse3.Location = New System.Drawing.Point(16, 102)
        Me.rbtClasse3.Name = "rbtClasse3"
        Me.rbtClasse3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtClasse3.Size = New System.Drawing.Size(540, 30)
        Me.rbtClasse3.TabIndex = 3
        Me.rbtClasse3.Tag = "3"
        Me.rbtClasse3.Text = "Classe 3 - Alloggi senza ventilazione meccanica controllata, edifici con indice di " & _
            "affollamento non noto"
        Me.rbtClasse3.UseVisualStyleBackColor = False
        '
        'rbtClasse4
        '
        Me.rbtClasse4.AutoSize = True
        Me.rbtClasse4.BackColor = System.Drawing.Color.White
        Me.rbtClasse4.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtClasse4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtClasse4.Location = New System.Drawing.Point(16, 133)
        Me.rbtClasse4.Name = "rbtClasse4"
        Me.rbtClasse4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtClasse4.Size = New System.Drawing.Size(187, 17)
        Me.rbtClasse4.TabIndex = 2
        Me.rbtClasse4.Tag = "4"
        Me.rbtClasse4.Text = "Classe 4 - Palestre, cucine, mense"
        Me.rbtClasse4.UseVisualStyleBackColor = False
        '
        'rbtClasse5
        '
        Me.rbtClasse5.AutoSize = True
        Me.rbtClasse5.BackColor = System.Drawing.Color.White
        Me.rbtClasse5.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtClasse5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtClasse5.Location = New System.Drawing.Point(16, 164)
        Me.rbtClasse5.Name = "rbtClasse5"
        Me.rbtClasse5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtClasse5.Size = New System.Drawing.Size(349, 17)
        Me.rbtClasse5.TabIndex = 1
        Me.rbtClasse5.Tag = "5"
        Me.rbtClasse5.Text = "Classe 5 - Edifici particolari, per esempio lavanderie, distillerie, piscine"
        Me.rbtClasse5.UseVisualStyleBackColor = False
        '
        'fraCostanti
        '
        Me.fraCostanti.BackColor = System.Drawing.Color.White
        Me.fraCostanti.Controls.Add(Me.txtTempInt)
        Me.fraCostanti.Controls.Add(Me.txtUmid)
        Me.fraCostanti.Controls.Add(Me._lblTempInt_0)
        Me.fraCostanti.Controls.Add(Me._lblTempInt_1)
        Me.fraCostanti.Controls.Add(Me._lblTempInt_2)
        Me.fraCostanti.Controls.Add(Me._lblTempInt_3)
        Me.fraCostanti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCostanti.Location = New System.Drawing.Point(470, 70)
        Me.fraCostanti.Name = "fraCostanti"
        Me.fraCostanti.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCostanti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCostanti.Size = New System.Drawing.Size(386, 209)
        Me.fraCostanti.TabIndex = 4
        Me.fraCostanti.TabStop = False
        '
        'txtTempInt
        '
        Me.txtTempInt.AcceptsReturn = True
        Me.txtTempInt.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempInt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTempInt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempInt.Location = New System.Drawing.Point(213, 64)
        Me.txtTempInt.MaxLength = 0
        Me.txtTempInt.Name = "txtTempInt"
        Me.txtTempInt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTempInt.Size = New System.Drawing.Size(50, 20)
        Me.txtTempInt.TabIndex = 1
        Me.txtTempInt.Text = "20"
        '
        'txtUmid
        '
        Me.txtUmid.AcceptsReturn = True
        Me.txtUmid.BackColor = System.Drawing.SystemColors.Window
        Me.txtUmid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUmid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUmid.Location = New System.Drawing.Point(213, 125)
        Me.txtUmid.MaxLength = 0
        Me.txtUmid.Name = "txtUmid"
        Me.txtUmid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUmid.Size = New System.Drawing.Size(50, 20)
        Me.txtUmid.TabIndex = 4
        Me.txtUmid.Text = "65"
        '
        '_lblTempInt_0
        '
        Me._lblTempInt_0.AutoSize = True
        Me._lblTempInt_0.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_0.Location = New System.Drawing.Point(50, 68)
        Me._lblTempInt_0.Name = "_lblTempInt_0"
        Me._lblTempInt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_0.Size = New System.Drawing.Size(105, 13)
        Me._lblTempInt_0.TabIndex = 0
        Me._lblTempInt_0.Text = "Temperatura interna:"
        '
        '_lblTempInt_1
        '
        Me._lblTempInt_1.AutoSize = True
        Me._lblTempInt_1.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_1.Location = New System.Drawing.Point(267, 68)
        Me._lblTempInt_1.Name = "_lblTempInt_1"
        Me._lblTempInt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_1.Size = New System.Drawing.Size(18, 13)
        Me._lblTempInt_1.TabIndex = 2
        Me._lblTempInt_1.Text = "°C"
        '
        '_lblTempInt_2
        '
        Me._lblTempInt_2.AutoSize = True
        Me._lblTempInt_2.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_2.Location = New System.Drawing.Point(270, 128)
        Me._lblTempInt_2.Name = "_lblTempInt_2"
        Me._lblTempInt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_2.Size = New System.Drawing.Size(15, 13)
        Me._lblTempInt_2.TabIndex = 5
        Me._lblTempInt_2.Text = "%"
        '
        '_lblTempInt_3
        '
        Me._lblTempInt_3.AutoSize = True
        Me._lblTempInt_3.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_3.Location = New System.Drawing.Point(40, 128)
        Me._lblTempInt_3.Name = "_lblTempInt_3"
        Me._lblTempInt_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_3.Size = New System.Drawing.Size(117, 13)
        Me._lblTempInt_3.TabIndex = 3
        Me._lblTempInt_3.Text = "Umidità relativa interna:"
        '
        'fraProdVap
        '
        Me.fraProdVap.BackColor = System.Drawing.Color.White
        Me.fraProdVap.Controls.Add(Me.txtProdVap)
        Me.fraProdVap.Controls.Add(Me.txtVolume)
        Me.fraProdVap.Controls.Add(Me._lblTempInt_4)
        Me.fraProdVap.Controls.Add(Me._lblTempInt_5)
        Me.fraProdVap.Controls.Add(Me._lblTempInt_6)
        Me.fraProdVap.Controls.Add(Me._lblTempInt_7)
        Me.fraProdVap.Controls.Add(Me.fraRicAria)
        Me.fraProdVap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraProdVap.Location = New System.Drawing.Point(470, 70)
        Me.fraProdVap.Name = "fraProdVap"
        Me.fraProdVap.Padding = New System.Windows.Forms.Padding(0)
        Me.fraProdVap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraProdVap.Size = New System.Drawing.Size(386, 209)
        Me.fraProdVap.TabIndex = 3
        Me.fraProdVap.TabStop = False
        Me.fraProdVap.Visible = False
        '
        'txtProdVap
        '
        Me.txtProdVap.AcceptsReturn = True
        Me.txtProdVap.BackColor = System.Drawing.SystemColors.Window
        Me.txtProdVap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProdVap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtProdVap.Location = New System.Drawing.Point(242, 17)
        Me.txtProdVap.MaxLength = 0
        Me.txtProdVap.Name = "txtProdVap"
        Me.txtProdVap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProdVap.Size = New System.Drawing.Size(50, 20)
        Me.txtProdVap.TabIndex = 1
        Me.txtProdVap.Text = "0.4"
        '
        'txtVolume
        '
        Me.txtVolume.AcceptsReturn = True
        Me.txtVolume.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolume.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVolume.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVolume.Location = New System.Drawing.Point(242, 49)
        Me.txtVolume.MaxLength = 0
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVolume.Size = New System.Drawing.Size(50, 20)
        Me.txtVolume.TabIndex = 4
        '
        '_lblTempInt_4
        '
        Me._lblTempInt_4.AutoSize = True
        Me._lblTempInt_4.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_4.Location = New System.Drawing.Point(298, 21)
        Me._lblTempInt_4.Name = "_lblTempInt_4"
        Me._lblTempInt_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_4.Size = New System.Drawing.Size(30, 13)
        Me._lblTempInt_4.TabIndex = 2
        Me._lblTempInt_4.Text = "kg/h"
        '
        '_lblTempInt_5
        '
        Me._lblTempInt_5.AutoSize = True
        Me._lblTempInt_5.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_5.Location = New System.Drawing.Point(70, 21)
        Me._lblTempInt_5.Name = "_lblTempInt_5"
        Me._lblTempInt_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_5.Size = New System.Drawing.Size(110, 13)
        Me._lblTempInt_5.TabIndex = 0
        Me._lblTempInt_5.Text = "Produzione di vapore:"
        '
        '_lblTempInt_6
        '
        Me._lblTempInt_6.AutoSize = True
        Me._lblTempInt_6.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_6.Location = New System.Drawing.Point(298, 53)
        Me._lblTempInt_6.Name = "_lblTempInt_6"
        Me._lblTempInt_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_6.Size = New System.Drawing.Size(18, 13)
        Me._lblTempInt_6.TabIndex = 5
        Me._lblTempInt_6.Text = "m³"
        '
        '_lblTempInt_7
        '
        Me._lblTempInt_7.AutoSize = True
        Me._lblTempInt_7.BackColor = System.Drawing.Color.Transparent
        Me._lblTempInt_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTempInt_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblTempInt_7.Location = New System.Drawing.Point(70, 53)
        Me._lblTempInt_7.Name = "_lblTempInt_7"
        Me._lblTempInt_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTempInt_7.Size = New System.Drawing.Size(109, 13)
        Me._lblTempInt_7.TabIndex = 3
        Me._lblTempInt_7.Text = "Volume dell'ambiente:"
        '
        'fraRicAria
        '
        Me.fraRicAria.BackColor = System.Drawing.Color.White
        Me.fraRicAria.Controls.Add(Me.rbtNcost)
        Me.fraRicAria.Controls.Add(Me.rbtNtemp)
        Me.fraRicAria.Controls.Add(Me.pnlNtemp)
        Me.fraRicAria.Controls.Add(Me.pnlNcost)
        Me.fraRicAria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraRicAria.Location = New System.Drawing.Point(19, 86)
        Me.fraRicAria.Name = "fraRicAria"
        Me.fraRicAria.Padding = New System.Windows.Forms.Padding(0)
        Me.fraRicAria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRicAria.Size = New System.Drawing.Size(349, 112)
        Me.fraRicAria.TabIndex = 0
        Me.fraRicAria.TabStop = False
        Me.fraRicAria.Text = "Ricambio d'aria"
        '
        'rbtNcost
        '
        Me.rbtNcost.BackColor = System.Drawing.Color.White
        Me.rbtNcost.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtNcost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtNcost.Location = New System.Drawing.Point(25, 38)
        Me.rbtNcost.Name = "rbtNcost"
        Me.rbtNcost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtNcost.Size = New System.Drawing.Size(113, 17)
        Me.rbtNcost.TabIndex = 0
        Me.rbtNcost.TabStop = True
        Me.rbtNcost.Tag = "1"
        Me.rbtNcost.Text = "costante"
        Me.rbtNcost.UseVisualStyleBackColor = False
        '
        'rbtNtemp
        '
        Me.rbtNtemp.BackColor = System.Drawing.Color.White
        Me.rbtNtemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtNtemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtNtemp.Location = New System.Drawing.Point(25, 61)
        Me.rbtNtemp.Name = "rbtNtemp"
        Me.rbtNtemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtNtemp.Size = New System.Drawing.Size(169, 35)
        Me.rbtNtemp.TabIndex = 1
        Me.rbtNtemp.TabStop = True
        Me.rbtNtemp.Tag = "0"
        Me.rbtNtemp.Text = "dipendente dalla temperatura esterna T:                  n=a+bT"
        Me.rbtNtemp.UseVisualStyleBackColor = False
        '
        'pnlNtemp
        '
        Me.pnlNtemp.Controls.Add(Me.txtRicAria0)
        Me.pnlNtemp.Controls.Add(Me.txtRicAria1)
        Me.pnlNtemp.Controls.Add(Me._lblRicAria_5)
        Me.pnlNtemp.Controls.Add(Me._lblRicAria_1)
        Me.pnlNtemp.Controls.Add(Me._lblRicAria_4)
        Me.pnlNtemp.Controls.Add(Me._lblRicAria_2)
        Me.pnlNtemp.Location = New System.Drawing.Point(194, 23)
        Me.pnlNtemp.Name = "pnlNtemp"
        Me.pnlNtemp.Size = New System.Drawing.Size(131, 79)
        Me.pnlNtemp.TabIndex = 4
        '
        'txtRicAria0
        '
        Me.txtRicAria0.AcceptsReturn = True
        Me.txtRicAria0.BackColor = System.Drawing.SystemColors.Window
        Me.txtRicAria0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRicAria0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRicAria0.Location = New System.Drawing.Point(29, 14)
        Me.txtRicAria0.MaxLength = 0
        Me.txtRicAria0.Name = "txtRicAria0"
        Me.txtRicAria0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRicAria0.Size = New System.Drawing.Size(50, 20)
        Me.txtRicAria0.TabIndex = 1
        Me.txtRicAria0.Tag = "0"
        Me.txtRicAria0.Text = "0.2"
        '
        'txtRicAria1
        '
        Me.txtRicAria1.AcceptsReturn = True
        Me.txtRicAria1.BackColor = System.Drawing.SystemColors.Window
        Me.txtRicAria1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRicAria1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRicAria1.Location = New System.Drawing.Point(29, 46)
        Me.txtRicAria1.MaxLength = 0
        Me.txtRicAria1.Name = "txtRicAria1"
        Me.txtRicAria1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRicAria1.Size = New System.Drawing.Size(50, 20)
        Me.txtRicAria1.TabIndex = 4
        Me.txtRicAria1.Tag = "1"
        Me.txtRicAria1.Text = "0.04"
        '
        '_lblRicAria_5
        '
        Me._lblRicAria_5.AutoSize = True
        Me._lblRicAria_5.BackColor = System.Drawing.Color.Transparent
        Me._lblRicAria_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRicAria_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRicAria_5.Location = New System.Drawing.Point(85, 50)
        Me._lblRicAria_5.Name = "_lblRicAria_5"
        Me._lblRicAria_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRicAria_5.Size = New System.Drawing.Size(36, 13)
        Me._lblRicAria_5.TabIndex = 5
        Me._lblRicAria_5.Text = "(°Ch)­¹"
        '
        '_lblRicAria_1
        '
        Me._lblRicAria_1.AutoSize = True
        Me._lblRicAria_1.BackColor = System.Drawing.Color.Transparent
        Me._lblRicAria_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRicAria_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRicAria_1.Location = New System.Drawing.Point(4, 17)
        Me._lblRicAria_1.Name = "_lblRicAria_1"
        Me._lblRicAria_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRicAria_1.Size = New System.Drawing.Size(19, 13)
        Me._lblRicAria_1.TabIndex = 0
        Me._lblRicAria_1.Text = "a="
        '
        '_lblRicAria_4
        '
        Me._lblRicAria_4.AutoSize = True
        Me._lblRicAria_4.BackColor = System.Drawing.Color.Transparent
        Me._lblRicAria_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRicAria_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRicAria_4.Location = New System.Drawing.Point(84, 18)
        Me._lblRicAria_4.Name = "_lblRicAria_4"
        Me._lblRicAria_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRicAria_4.Size = New System.Drawing.Size(19, 13)
        Me._lblRicAria_4.TabIndex = 2
        Me._lblRicAria_4.Text = "h­¹"
        '
        '_lblRicAria_2
        '
        Me._lblRicAria_2.AutoSize = True
        Me._lblRicAria_2.BackColor = System.Drawing.Color.Transparent
        Me._lblRicAria_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRicAria_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRicAria_2.Location = New System.Drawing.Point(4, 50)
        Me._lblRicAria_2.Name = "_lblRicAria_2"
        Me._lblRicAria_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRicAria_2.Size = New System.Drawing.Size(19, 13)
        Me._lblRicAria_2.TabIndex = 3
        Me._lblRicAria_2.Text = "b="
        '
        'pnlNcost
        '
        Me.pnlNcost.Controls.Add(Me.txtRicAria)
        Me.pnlNcost.Controls.Add(Me._lblRicAria_0)
        Me.pnlNcost.Controls.Add(Me._lblRicAria_3)
        Me.pnlNcost.Location = New System.Drawing.Point(194, 23)
        Me.pnlNcost.Name = "pnlNcost"
        Me.pnlNcost.Size = New System.Drawing.Size(127, 43)
        Me.pnlNcost.TabIndex = 3
        '
        'txtRicAria
        '
        Me.txtRicAria.AcceptsReturn = True
        Me.txtRicAria.BackColor = System.Drawing.SystemColors.Window
        Me.txtRicAria.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRicAria.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRicAria.Location = New System.Drawing.Point(29, 14)
        Me.txtRicAria.MaxLength = 0
        Me.txtRicAria.Name = "txtRicAria"
        Me.txtRicAria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRicAria.Size = New System.Drawing.Size(50, 20)
        Me.txtRicAria.TabIndex = 1
        Me.txtRicAria.Tag = "cost"
        Me.txtRicAria.Text = "0.5"
        '
        '_lblRicAria_0
        '
        Me._lblRicAria_0.AutoSize = True
        Me._lblRicAria_0.BackColor = System.Drawing.Color.Transparent
        Me._lblRicAria_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRicAria_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRicAria_0.Location = New System.Drawing.Point(4, 17)
        Me._lblRicAria_0.Name = "_lblRicAria_0"
        Me._lblRicAria_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRicAria_0.Size = New System.Drawing.Size(19, 13)
        Me._lblRicAria_0.TabIndex = 0
        Me._lblRicAria_0.Text = "n="
        '
        '_lblRicAria_3
        '
        Me._lblRicAria_3.AutoSize = True
        Me._lblRicAria_3.BackColor = System.Drawing.Color.Transparent
        Me._lblRicAria_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblRicAria_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblRicAria_3.Location = New System.Drawing.Point(85, 18)
        Me._lblRicAria_3.Name = "_lblRicAria_3"
        Me._lblRicAria_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblRicAria_3.Size = New System.Drawing.Size(19, 13)
        Me._lblRicAria_3.TabIndex = 2
        Me._lblRicAria_3.Text = "h­¹"
        '
        'grdClimaInt
        '
        Me.grdClimaInt.AllowUserToAddRows = False
        Me.grdClimaInt.AllowUserToDeleteRows = False
        Me.grdClimaInt.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.grdClimaInt.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdClimaInt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle
        Me.grdClimaInt.ColumnHeadersHeight = 40
        Me.grdClimaInt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdClimaInt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tempEst, Me.pressEst, Me.Column4, Me.tempInt, Me.pressInt, Me.Column5})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdClimaInt.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdClimaInt.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdClimaInt.Location = New System.Drawing.Point(30, 300)
        Me.grdClimaInt.MultiSelect = False
        Me.grdClimaInt.Name = "grdClimaInt"
        Me.grdClimaInt.ReadOnly = True
        Me.grdClimaInt.RowHeadersWidth = 100
        Me.grdClimaInt.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdClimaInt.RowTemplate.ReadOnly = True
        Me.grdClimaInt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdClimaInt.ShowCellErrors = False
        Me.grdClimaInt.Size = New System.Drawing.Size(900, 330)
        Me.grdClimaInt.TabIndex = 5
        '
        'tempEst
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tempEst.DefaultCellStyle = DataGridViewCellStyle3
        Me.tempEst.Frozen = True
        Me.tempEst.HeaderText = "Temperatura esterna [°C]"
        Me.tempEst.Name = "tempEst"
        Me.tempEst.ReadOnly = True
        Me.tempEst.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.tempEst.Width = 130
        '
        'pressEst
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.pressEst.DefaultCellStyle = DataGridViewCellStyle4
        Me.pressEst.Frozen = True
        Me.pressEst.HeaderText = "Pressione esterna [Pa]"
        Me.pressEst.Name = "pressEst"
        Me.pressEst.ReadOnly = True
        Me.pressEst.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.pressEst.Width = 130
        '
        'Column4
        '
        Me.Column4.Frozen = True
        Me.Column4.HeaderText = "Umidità relativa esterna [%]"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 130
        '
        'tempInt
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.tempInt.DefaultCellStyle = DataGridViewCellStyle5
        Me.tempInt.Frozen = True
        Me.tempInt.HeaderText = "Temperatura interna [°C]"
        Me.tempInt.Name = "tempInt"
        Me.tempInt.ReadOnly = True
        Me.tempInt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.tempInt.Width = 130
        '
        'pressInt
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.pressInt.DefaultCellStyle = DataGridViewCellStyle6
        Me.pressInt.Frozen = True
        Me.pressInt.HeaderText = "Pressione interna [Pa]"
        Me.pressInt.Name = "pressInt"
        Me.pressInt.ReadOnly = True
        Me.pressInt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.pressInt.Width = 130
        '
        'Column5
        '
        Me.Column5.Frozen = True
        Me.Column5.HeaderText = "Umidità relativa interna [%]"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 130
        '
        'frmClimaInt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1070, 722)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.fraDatiNoti)
        Me.Controls.Add(Me.fraConcVap)
        Me.Controls.Add(Me.fraCostanti)
        Me.Controls.Add(Me.fraProdVap)
        Me.Controls.Add(Me.grdClimaInt)
        Me.Name = "frmClimaInt"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dati climatici interni"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.fraDatiNoti.ResumeLayout(False)
        Me.fraConcVap.ResumeLayout(False)
        Me.fraConcVap.PerformLayout()
        Me.fraCostanti.ResumeLayout(False)
        Me.fraCostanti.PerformLayout()
        Me.fraProdVap.ResumeLayout(False)
        Me.fraProdVap.PerformLayout()
        Me.fraRicAria.ResumeLayout(False)
        Me.pnlNtemp.ResumeLayout(False)
        Me.pnlNtemp.PerformLayout()
        Me.pnlNcost.ResumeLayout(False)
        Me.pnlNcost.PerformLayout()
        CType(Me.grdClimaInt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents fraDatiNoti As System.Windows.Forms.GroupBox
    Friend WithEvents btnStandard As System.Windows.Forms.Button
    Friend WithEvents rbtDati2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDati1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDati0 As System.Windows.Forms.RadioButton
    Friend WithEvents fraConcVap As System.Windows.Forms.GroupBox
    Friend WithEvents rbtClasse1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtClasse2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtClasse3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtClasse4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtClasse5 As System.Windows.Forms.RadioButton
    Friend WithEvents fraCostanti As System.Windows.Forms.GroupBox
    Friend WithEvents txtTempInt As System.Windows.Forms.TextBox
    Friend WithEvents txtUmid As System.Windows.Forms.TextBox
    Friend WithEvents _lblTempInt_0 As System.Windows.Forms.Label
    Friend WithEvents _lblTempInt_1 As System.Windows.Forms.Label
    Friend WithEvents _lblTempInt_2 As System.Windows.Forms.Label
    Friend WithEvents _lblTempInt_3 As System.Windows.Forms.Label
    Friend WithEvents fraProdVap As System.Windows.Forms.GroupBox
    Friend WithEvents txtProdVap As System.Windows.Forms.TextBox
    Friend WithEvents txtVolume As System.Windows.Forms.TextBox
    Friend WithEvents _lblTempInt_4 As System.Windows.Forms.Label
    Friend WithEvents _lblTempInt_5 As System.Windows.Forms.Label
    Friend WithEvents _lblTempInt_6 As System.Windows.Forms.Label
    Friend WithEvents _lblTempInt_7 As System.Windows.Forms.Label
    Friend WithEvents fraRicAria As System.Windows.Forms.GroupBox
    Friend WithEvents rbtNcost As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNtemp As System.Windows.Forms.RadioButton
    Friend WithEvents pnlNtemp As System.Windows.Forms.Panel
    Friend WithEvents txtRicAria0 As System.Windows.Forms.TextBox
    Friend WithEvents txtRicAria1 As System.Windows.Forms.TextBox
    Friend WithEvents _lblRicAria_5 As System.Windows.Forms.Label
    Friend WithEvents _lblRicAria_1 As System.Windows.Forms.Label
    Friend WithEvents _lblRicAria_4 As System.Windows.Forms.Label
    Friend WithEvents _lblRicAria_2 As System.Windows.Forms.Label
    Friend WithEvents pnlNcost As System.Windows.Forms.Panel
    Friend WithEvents txtRicAria As System.Windows.Forms.TextBox
    Friend WithEvents _lblRicAria_0 As System.Windows.Forms.Label
    Friend WithEvents _lblRicAria_3 As System.Windows.Forms.Label
    Friend WithEvents grdClimaInt As System.Windows.Forms.DataGridView
    Friend WithEvents tempEst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pressEst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tempInt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pressInt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
