<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvLambda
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConvLambda))
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtLambdaD = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboMat = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTprog = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnIns = New System.Windows.Forms.Button()
        Me.btnAnn = New System.Windows.Forms.Button()
        Me.lblLambdaP = New System.Windows.Forms.Label()
        Me.lblW50 = New System.Windows.Forms.Label()
        Me.lblUmis50 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblW80 = New System.Windows.Forms.Label()
        Me.lblUmis80 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblUmis100 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtW100 = New System.Windows.Forms.TextBox()
        Me.txtUrRif = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtWrif = New System.Windows.Forms.TextBox()
        Me.lblUmisRif = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.picW = New System.Windows.Forms.PictureBox()
        Me.txtFw = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtUrProg = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        CType(Me.picW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(216, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "W/m K"
        '
        'txtLambdaD
        '
        Me.txtLambdaD.Location = New System.Drawing.Point(160, 36)
        Me.txtLambdaD.Name = "txtLambdaD"
        Me.txtLambdaD.Size = New System.Drawing.Size(50, 20)
        Me.txtLambdaD.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(101, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "dichiarato"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label1.Location = New System.Drawing.Point(90, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "l"
        '
        'cboMat
        '
        Me.cboMat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMat.FormattingEnabled = True
        Me.cboMat.Items.AddRange(New Object() {"Lana minerale - feltri e materiale sfuso", "Lana minerale - pannelli", "Lana minerale - pannelli rigidi", "Polistirene espanso - spessore < 20mm", "Polistirene espanso - spessore 20-40mm", "Polistirene espanso - spessore 40-100mm", "Polistirene espanso - spessore >100mm", "Polistirene estruso senza pelle", "Polistirene estruso con pelle", "Polistirene estruso con copertura impermeabile", "Schiuma di poliuretano senza rivestimento", "Schiuma di poliuretano con rivestimento impermeabile", "Schiuma fenolica a cellule chiuse (>90%)", "Schiuma fenolica a cellule aperte", "Vetro cellulare", "Pannelli rigidi di perlite, fibre e leganti", "Pannelli di lana di legno", "Sughero espanso", "Fibra di cellulosa sfusa - densità < 40 kg/m³", "Fibra di cellulosa sfusa - densità > 40 kg/m³", "Calcestruzzo alleggerito", "Calcestruzzo, argilla, malta", "Calcio silicato", "Perlite espansa sfusa", "Argilla espansa sfusa", "Vermiculite sfusa"})
        Me.cboMat.Location = New System.Drawing.Point(49, 116)
        Me.cboMat.Name = "cboMat"
        Me.cboMat.Size = New System.Drawing.Size(275, 21)
        Me.cboMat.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(46, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Tipo di materiale"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label3.Location = New System.Drawing.Point(87, 357)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "l"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(211, 359)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "W/m K"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(101, 359)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "di progetto"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(162, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "°C"
        '
        'txtTprog
        '
        Me.txtTprog.Location = New System.Drawing.Point(111, 88)
        Me.txtTprog.Name = "txtTprog"
        Me.txtTprog.Size = New System.Drawing.Size(50, 20)
        Me.txtTprog.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(38, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 26)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Temperatura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di progetto"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(162, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "1/K"
        '
        'txtFt
        '
        Me.txtFt.Location = New System.Drawing.Point(111, 41)
        Me.txtFt.Name = "txtFt"
        Me.txtFt.Size = New System.Drawing.Size(50, 20)
        Me.txtFt.TabIndex = 31
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 39)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Coefficiente di" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "conversione per" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "temperatura"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnIns
        '
        Me.btnIns.Location = New System.Drawing.Point(49, 483)
        Me.btnIns.Name = "btnIns"
        Me.btnIns.Size = New System.Drawing.Size(80, 40)
        Me.btnIns.TabIndex = 33
        Me.btnIns.Text = "Inserisci"
        Me.btnIns.UseVisualStyleBackColor = True
        '
        'btnAnn
        '
        Me.btnAnn.Location = New System.Drawing.Point(244, 483)
        Me.btnAnn.Name = "btnAnn"
        Me.btnAnn.Size = New System.Drawing.Size(80, 40)
        Me.btnAnn.TabIndex = 34
        Me.btnAnn.Text = "Annulla"
        Me.btnAnn.UseVisualStyleBackColor = True
        '
        'lblLambdaP
        '
        Me.lblLambdaP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLambdaP.Location = New System.Drawing.Point(160, 358)
        Me.lblLambdaP.Name = "lblLambdaP"
        Me.lblLambdaP.Size = New System.Drawing.Size(50, 20)
        Me.lblLambdaP.TabIndex = 35
        '
        'lblW50
        '
        Me.lblW50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblW50.Location = New System.Drawing.Point(122, 46)
        Me.lblW50.Name = "lblW50"
        Me.lblW50.Size = New System.Drawing.Size(50, 20)
        Me.lblW50.TabIndex = 38
        '
        'lblUmis50
        '
        Me.lblUmis50.AutoSize = True
        Me.lblUmis50.Location = New System.Drawing.Point(173, 46)
        Me.lblUmis50.Name = "lblUmis50"
        Me.lblUmis50.Size = New System.Drawing.Size(36, 13)
        Me.lblUmis50.TabIndex = 37
        Me.lblUmis50.Text = "kg/kg"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 26)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "Contenuto d'acqua" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "al 50% UR"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblW80
        '
        Me.lblW80.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblW80.Location = New System.Drawing.Point(122, 88)
        Me.lblW80.Name = "lblW80"
        Me.lblW80.Size = New System.Drawing.Size(50, 20)
        Me.lblW80.TabIndex = 41
        '
        'lblUmis80
        '
        Me.lblUmis80.AutoSize = True
        Me.lblUmis80.Location = New System.Drawing.Point(173, 89)
        Me.lblUmis80.Name = "lblUmis80"
        Me.lblUmis80.Size = New System.Drawing.Size(36, 13)
        Me.lblUmis80.TabIndex = 40
        Me.lblUmis80.Text = "kg/kg"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(19, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 26)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Contenuto d'acqua" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "all' 80% UR"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUmis100
        '
        Me.lblUmis100.AutoSize = True
        Me.lblUmis100.Location = New System.Drawing.Point(437, 50)
        Me.lblUmis100.Name = "lblUmis100"
        Me.lblUmis100.Size = New System.Drawing.Size(36, 13)
        Me.lblUmis100.TabIndex = 44
        Me.lblUmis100.Text = "kg/kg"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(235, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 13)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Contenuto d'acqua massimo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtW100
        '
        Me.txtW100.Location = New System.Drawing.Point(381, 47)
        Me.txtW100.Name = "txtW100"
        Me.txtW100.Size = New System.Drawing.Size(50, 20)
        Me.txtW100.TabIndex = 45
        '
        'txtUrRif
        '
        Me.txtUrRif.Location = New System.Drawing.Point(381, 88)
        Me.txtUrRif.Name = "txtUrRif"
        Me.txtUrRif.Size = New System.Drawing.Size(50, 20)
        Me.txtUrRif.TabIndex = 48
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(437, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "%"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(230, 78)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(141, 39)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Umidità relativa di riferimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per il calcolo del contenuto " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "d'acqua"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWrif
        '
        Me.txtWrif.Location = New System.Drawing.Point(381, 129)
        Me.txtWrif.Name = "txtWrif"
        Me.txtWrif.Size = New System.Drawing.Size(50, 20)
        Me.txtWrif.TabIndex = 51
        '
        'lblUmisRif
        '
        Me.lblUmisRif.AutoSize = True
        Me.lblUmisRif.Location = New System.Drawing.Point(437, 133)
        Me.lblUmisRif.Name = "lblUmisRif"
        Me.lblUmisRif.Size = New System.Drawing.Size(36, 13)
        Me.lblUmisRif.TabIndex = 50
        Me.lblUmisRif.Text = "kg/kg"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(200, 123)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(175, 26)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Contenuto d'acqua di riferimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per il calcolo del contenuto d'acqua" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picW
        '
        Me.picW.Location = New System.Drawing.Point(35, 175)
        Me.picW.Name = "picW"
        Me.picW.Size = New System.Drawing.Size(449, 264)
        Me.picW.TabIndex = 53
        Me.picW.TabStop = False
        '
        'txtFw
        '
        Me.txtFw.Location = New System.Drawing.Point(122, 468)
        Me.txtFw.Name = "txtFw"
        Me.txtFw.Size = New System.Drawing.Size(50, 20)
        Me.txtFw.TabIndex = 55
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(42, 458)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 39)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "Coefficiente di" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "conversione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per umidità"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtFt)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtTprog)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(49, 170)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(239, 127)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Temperatura"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtUrProg)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.txtFw)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.picW)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtWrif)
        Me.GroupBox2.Controls.Add(Me.lblUmisRif)
        Me.GroupBox2.Controls.Add(Me.txtUrRif)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtW100)
        Me.GroupBox2.Controls.Add(Me.lblUmis100)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblW80)
        Me.GroupBox2.Controls.Add(Me.lblUmis80)
        Me.GroupBox2.Controls.Add(Me.lblW50)
        Me.GroupBox2.Controls.Add(Me.lblUmis50)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Location = New System.Drawing.Point(349, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(514, 514)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Umidità"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(42, 172)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(137, 16)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "Contenuto d'acqua"
        '
        'txtUrProg
        '
        Me.txtUrProg.Location = New System.Drawing.Point(381, 468)
        Me.txtUrProg.Name = "txtUrProg"
        Me.txtUrProg.Size = New System.Drawing.Size(50, 20)
        Me.txtUrProg.TabIndex = 58
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(437, 471)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 13)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "%"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(243, 471)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(132, 13)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "Umidità relativa di progetto"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmConvLambda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblLambdaP)
        Me.Controls.Add(Me.btnAnn)
        Me.Controls.Add(Me.btnIns)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboMat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtLambdaD)
        Me.Controls.Add(Me.Label11)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConvLambda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lambda di progetto"
        CType(Me.picW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLambdaD As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboMat As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTprog As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnIns As System.Windows.Forms.Button
    Friend WithEvents btnAnn As System.Windows.Forms.Button
    Friend WithEvents lblLambdaP As System.Windows.Forms.Label
    Friend WithEvents lblW50 As System.Windows.Forms.Label
    Friend WithEvents lblUmis50 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblW80 As System.Windows.Forms.Label
    Friend WithEvents lblUmis80 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblUmis100 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtW100 As System.Windows.Forms.TextBox
    Friend WithEvents txtUrRif As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtWrif As System.Windows.Forms.TextBox
    Friend WithEvents lblUmisRif As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents picW As System.Windows.Forms.PictureBox
    Friend WithEvents txtFw As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtUrProg As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
