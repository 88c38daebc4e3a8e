<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControTerra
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmControTerra))
        Me.pnlPav = New System.Windows.Forms.Panel()
        Me.txtW = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtZpav = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblB = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtP = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pnlLambda = New System.Windows.Forms.GroupBox()
        Me.cboTerra = New System.Windows.Forms.ComboBox()
        Me.txtLambdaTerra = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblUterra = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTrasmTerra = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.pnlMuro = New System.Windows.Forms.Panel()
        Me.txtUpav = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtZ = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpAer = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtFw = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.rbtSchermEsp = New System.Windows.Forms.RadioButton()
        Me.rbtSchermMed = New System.Windows.Forms.RadioButton()
        Me.rbtSchermPro = New System.Windows.Forms.RadioButton()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.lblHv = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtEps = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtV = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblDt = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.imgTerra = New System.Windows.Forms.PictureBox()
        Me.pnlPav.SuspendLayout()
        Me.pnlLambda.SuspendLayout()
        Me.pnlMuro.SuspendLayout()
        Me.grpAer.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.imgTerra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlPav
        '
        Me.pnlPav.Controls.Add(Me.txtW)
        Me.pnlPav.Controls.Add(Me.Label14)
        Me.pnlPav.Controls.Add(Me.Label15)
        Me.pnlPav.Controls.Add(Me.txtZpav)
        Me.pnlPav.Controls.Add(Me.Label16)
        Me.pnlPav.Controls.Add(Me.Label17)
        Me.pnlPav.Controls.Add(Me.lblB)
        Me.pnlPav.Controls.Add(Me.Label4)
        Me.pnlPav.Controls.Add(Me.Label5)
        Me.pnlPav.Controls.Add(Me.txtP)
        Me.pnlPav.Controls.Add(Me.Label9)
        Me.pnlPav.Controls.Add(Me.Label10)
        Me.pnlPav.Controls.Add(Me.txtArea)
        Me.pnlPav.Controls.Add(Me.Label3)
        Me.pnlPav.Controls.Add(Me.Label8)
        Me.pnlPav.Location = New System.Drawing.Point(221, 25)
        Me.pnlPav.Name = "pnlPav"
        Me.pnlPav.Size = New System.Drawing.Size(420, 134)
        Me.pnlPav.TabIndex = 35
        Me.pnlPav.Visible = False
        '
        'txtW
        '
        Me.txtW.Location = New System.Drawing.Point(305, 68)
        Me.txtW.Name = "txtW"
        Me.txtW.Size = New System.Drawing.Size(50, 20)
        Me.txtW.TabIndex = 45
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(357, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "m"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(246, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 13)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "w - Spessore della parete"
        '
        'txtZpav
        '
        Me.txtZpav.Location = New System.Drawing.Point(305, 27)
        Me.txtZpav.Name = "txtZpav"
        Me.txtZpav.Size = New System.Drawing.Size(50, 20)
        Me.txtZpav.TabIndex = 42
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(357, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 13)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "m"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(246, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(154, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "z - Altezza della parete interrata"
        '
        'lblB
        '
        Me.lblB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblB.Location = New System.Drawing.Point(133, 110)
        Me.lblB.Name = "lblB"
        Me.lblB.Size = New System.Drawing.Size(50, 20)
        Me.lblB.TabIndex = 39
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(185, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Dimensione caratteristica B'"
        '
        'txtP
        '
        Me.txtP.Location = New System.Drawing.Point(133, 69)
        Me.txtP.Name = "txtP"
        Me.txtP.Size = New System.Drawing.Size(50, 20)
        Me.txtP.TabIndex = 36
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(185, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "m"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(35, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Perimetro del pavimento"
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(133, 28)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(50, 20)
        Me.txtArea.TabIndex = 33
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(185, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "m²"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(35, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Area del pavimento"
        '
        'pnlLambda
        '
        Me.pnlLambda.Controls.Add(Me.cboTerra)
        Me.pnlLambda.Controls.Add(Me.txtLambdaTerra)
        Me.pnlLambda.Controls.Add(Me.Label29)
        Me.pnlLambda.Controls.Add(Me.Label34)
        Me.pnlLambda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlLambda.ForeColor = System.Drawing.Color.Black
        Me.pnlLambda.Location = New System.Drawing.Point(12, 242)
        Me.pnlLambda.Name = "pnlLambda"
        Me.pnlLambda.Size = New System.Drawing.Size(200, 134)
        Me.pnlLambda.TabIndex = 34
        Me.pnlLambda.TabStop = False
        Me.pnlLambda.Text = "Tipo di terreno"
        '
        'cboTerra
        '
        Me.cboTerra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTerra.FormattingEnabled = True
        Me.cboTerra.Items.AddRange(New Object() {"Argilla", "Sabbia o ghiaia", "Roccia omogenea"})
        Me.cboTerra.Location = New System.Drawing.Point(9, 26)
        Me.cboTerra.Name = "cboTerra"
        Me.cboTerra.Size = New System.Drawing.Size(140, 21)
        Me.cboTerra.TabIndex = 2
        '
        'txtLambdaTerra
        '
        Me.txtLambdaTerra.Location = New System.Drawing.Point(84, 84)
        Me.txtLambdaTerra.Name = "txtLambdaTerra"
        Me.txtLambdaTerra.Size = New System.Drawing.Size(50, 20)
        Me.txtLambdaTerra.TabIndex = 30
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(136, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 13)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "W/mK"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(13, 67)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 26)
        Me.Label34.TabIndex = 28
        Me.Label34.Text = "Conduttività termica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "del terreno"
        '
        'lblUterra
        '
        Me.lblUterra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUterra.Location = New System.Drawing.Point(526, 256)
        Me.lblUterra.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblUterra.Name = "lblUterra"
        Me.lblUterra.Size = New System.Drawing.Size(50, 20)
        Me.lblUterra.TabIndex = 38
        Me.lblUterra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(580, 260)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "W/m²K"
        '
        'lblTrasmTerra
        '
        Me.lblTrasmTerra.AutoSize = True
        Me.lblTrasmTerra.Location = New System.Drawing.Point(470, 242)
        Me.lblTrasmTerra.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTrasmTerra.Name = "lblTrasmTerra"
        Me.lblTrasmTerra.Size = New System.Drawing.Size(171, 13)
        Me.lblTrasmTerra.TabIndex = 36
        Me.lblTrasmTerra.Text = "Trasmittanza sistema solaio-terreno"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(526, 327)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.TabIndex = 39
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'pnlMuro
        '
        Me.pnlMuro.Controls.Add(Me.txtUpav)
        Me.pnlMuro.Controls.Add(Me.Label6)
        Me.pnlMuro.Controls.Add(Me.Label13)
        Me.pnlMuro.Controls.Add(Me.txtZ)
        Me.pnlMuro.Controls.Add(Me.Label1)
        Me.pnlMuro.Controls.Add(Me.Label2)
        Me.pnlMuro.Location = New System.Drawing.Point(224, 25)
        Me.pnlMuro.Name = "pnlMuro"
        Me.pnlMuro.Size = New System.Drawing.Size(240, 142)
        Me.pnlMuro.TabIndex = 40
        Me.pnlMuro.Visible = False
        '
        'txtUpav
        '
        Me.txtUpav.Location = New System.Drawing.Point(130, 85)
        Me.txtUpav.Name = "txtUpav"
        Me.txtUpav.Size = New System.Drawing.Size(50, 20)
        Me.txtUpav.TabIndex = 39
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(182, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "W/m²K"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(32, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(190, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Trasmittanza del pavimento controterra"
        '
        'txtZ
        '
        Me.txtZ.Location = New System.Drawing.Point(130, 27)
        Me.txtZ.Name = "txtZ"
        Me.txtZ.Size = New System.Drawing.Size(50, 20)
        Me.txtZ.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(182, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "m"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(32, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "z - Altezza della parete interrata"
        '
        'grpAer
        '
        Me.grpAer.Controls.Add(Me.GroupBox7)
        Me.grpAer.Controls.Add(Me.Label45)
        Me.grpAer.Controls.Add(Me.lblHv)
        Me.grpAer.Controls.Add(Me.Label47)
        Me.grpAer.Controls.Add(Me.Label40)
        Me.grpAer.Controls.Add(Me.txtEps)
        Me.grpAer.Controls.Add(Me.Label42)
        Me.grpAer.Controls.Add(Me.txtV)
        Me.grpAer.Controls.Add(Me.Label43)
        Me.grpAer.Controls.Add(Me.Label44)
        Me.grpAer.ForeColor = System.Drawing.Color.Black
        Me.grpAer.Location = New System.Drawing.Point(224, 172)
        Me.grpAer.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAer.Name = "grpAer"
        Me.grpAer.Padding = New System.Windows.Forms.Padding(2)
        Me.grpAer.Size = New System.Drawing.Size(237, 204)
        Me.grpAer.TabIndex = 41
        Me.grpAer.TabStop = False
        Me.grpAer.Text = "Aerazione"
        Me.grpAer.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtFw)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.rbtSchermEsp)
        Me.GroupBox7.Controls.Add(Me.rbtSchermMed)
        Me.GroupBox7.Controls.Add(Me.rbtSchermPro)
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(11, 76)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Size = New System.Drawing.Size(215, 77)
        Me.GroupBox7.TabIndex = 41
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Fattore di schermatura del vento"
        '
        'txtFw
        '
        Me.txtFw.Location = New System.Drawing.Point(119, 36)
        Me.txtFw.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFw.Name = "txtFw"
        Me.txtFw.Size = New System.Drawing.Size(50, 20)
        Me.txtFw.TabIndex = 35
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(97, 39)
        Me.Label46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(18, 13)
        Me.Label46.TabIndex = 34
        Me.Label46.Text = "fw"
        '
        'rbtSchermEsp
        '
        Me.rbtSchermEsp.AutoSize = True
        Me.rbtSchermEsp.Location = New System.Drawing.Point(20, 53)
        Me.rbtSchermEsp.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtSchermEsp.Name = "rbtSchermEsp"
        Me.rbtSchermEsp.Size = New System.Drawing.Size(63, 17)
        Me.rbtSchermEsp.TabIndex = 33
        Me.rbtSchermEsp.Tag = "3"
        Me.rbtSchermEsp.Text = "Esposto"
        Me.rbtSchermEsp.UseVisualStyleBackColor = True
        '
        'rbtSchermMed
        '
        Me.rbtSchermMed.AutoSize = True
        Me.rbtSchermMed.Location = New System.Drawing.Point(20, 37)
        Me.rbtSchermMed.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtSchermMed.Name = "rbtSchermMed"
        Me.rbtSchermMed.Size = New System.Drawing.Size(54, 17)
        Me.rbtSchermMed.TabIndex = 32
        Me.rbtSchermMed.Tag = "2"
        Me.rbtSchermMed.Text = "Medio"
        Me.rbtSchermMed.UseVisualStyleBackColor = True
        '
        'rbtSchermPro
        '
        Me.rbtSchermPro.AutoSize = True
        Me.rbtSchermPro.Location = New System.Drawing.Point(20, 21)
        Me.rbtSchermPro.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtSchermPro.Name = "rbtSchermPro"
        Me.rbtSchermPro.Size = New System.Drawing.Size(62, 17)
        Me.rbtSchermPro.TabIndex = 31
        Me.rbtSchermPro.Tag = "1"
        Me.rbtSchermPro.Text = "Protetto"
        Me.rbtSchermPro.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(185, 171)
        Me.Label45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(30, 13)
        Me.Label45.TabIndex = 40
        Me.Label45.Text = "W/K"
        '
        'lblHv
        '
        Me.lblHv.BackColor = System.Drawing.SystemColors.Control
        Me.lblHv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHv.Location = New System.Drawing.Point(130, 168)
        Me.lblHv.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHv.Name = "lblHv"
        Me.lblHv.Size = New System.Drawing.Size(50, 20)
        Me.lblHv.TabIndex = 39
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(47, 164)
        Me.Label47.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(76, 26)
        Me.Label47.TabIndex = 38
        Me.Label47.Text = "Dispersioni per" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ventilazione"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(25, 45)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(96, 26)
        Me.Label40.TabIndex = 37
        Me.Label40.Text = "Area delle aperture" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per ventilazione"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEps
        '
        Me.txtEps.Location = New System.Drawing.Point(130, 50)
        Me.txtEps.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEps.Name = "txtEps"
        Me.txtEps.Size = New System.Drawing.Size(50, 20)
        Me.txtEps.TabIndex = 36
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(185, 52)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(31, 13)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "m²/m"
        '
        'txtV
        '
        Me.txtV.Location = New System.Drawing.Point(130, 16)
        Me.txtV.Margin = New System.Windows.Forms.Padding(2)
        Me.txtV.Name = "txtV"
        Me.txtV.Size = New System.Drawing.Size(50, 20)
        Me.txtV.TabIndex = 34
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(185, 18)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(25, 13)
        Me.Label43.TabIndex = 33
        Me.Label43.Text = "m/s"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(34, 18)
        Me.Label44.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(92, 13)
        Me.Label44.TabIndex = 32
        Me.Label44.Text = "Velocità del vento"
        '
        'lblDt
        '
        Me.lblDt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDt.Location = New System.Drawing.Point(526, 201)
        Me.lblDt.Name = "lblDt"
        Me.lblDt.Size = New System.Drawing.Size(50, 20)
        Me.lblDt.TabIndex = 44
        Me.lblDt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(578, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "m"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(471, 187)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Spessore equivalente di terreno"
        '
        'imgTerra
        '
        Me.imgTerra.Image = My.Resources.Resources.controterra
        Me.imgTerra.Location = New System.Drawing.Point(12, 25)
        Me.imgTerra.Name = "imgTerra"
        Me.imgTerra.Size = New System.Drawing.Size(200, 200)
        Me.imgTerra.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTerra.TabIndex = 45
        Me.imgTerra.TabStop = False
        '
        'frmControTerra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 393)
        Me.Controls.Add(Me.imgTerra)
        Me.Controls.Add(Me.lblDt)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.grpAer)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblUterra)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTrasmTerra)
        Me.Controls.Add(Me.pnlLambda)
        Me.Controls.Add(Me.pnlPav)
        Me.Controls.Add(Me.pnlMuro)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmControTerra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solaio controterra"
        Me.pnlPav.ResumeLayout(False)
        Me.pnlPav.PerformLayout()
        Me.pnlLambda.ResumeLayout(False)
        Me.pnlLambda.PerformLayout()
        Me.pnlMuro.ResumeLayout(False)
        Me.pnlMuro.PerformLayout()
        Me.grpAer.ResumeLayout(False)
        Me.grpAer.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.imgTerra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlPav As System.Windows.Forms.Panel
    Friend WithEvents txtP As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnlLambda As System.Windows.Forms.GroupBox
    Friend WithEvents cboTerra As System.Windows.Forms.ComboBox
    Friend WithEvents txtLambdaTerra As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblUterra As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTrasmTerra As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlMuro As System.Windows.Forms.Panel
    Friend WithEvents txtZ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpAer As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFw As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents rbtSchermEsp As System.Windows.Forms.RadioButton
    Friend WithEvents rbtSchermMed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtSchermPro As System.Windows.Forms.RadioButton
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lblHv As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtEps As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtV As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblB As System.Windows.Forms.Label
    Friend WithEvents lblDt As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtW As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtZpav As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtUpav As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents imgTerra As System.Windows.Forms.PictureBox
End Class
