' The form's designer part, in the style of the upgrade wizard's region: it creates and lays out
' every control. No event is wired here: each handler has its own Handles clause.
Partial Class FormSONDAGEM
#Region "Código gerado pelo Windows Form Designer "
	Public WithEvents CMDABRIRDADOS As System.Windows.Forms.Button
	Public WithEvents CMDDESENHAR As System.Windows.Forms.Button
	Public WithEvents CMDSAIR As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents CMDOK As System.Windows.Forms.Button
	Public WithEvents CMDDEL As System.Windows.Forms.Button
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents TXTELC1 As System.Windows.Forms.TextBox
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents TXTELC2 As System.Windows.Forms.TextBox
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents TXTELC3 As System.Windows.Forms.TextBox
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents TXTDATAFS As System.Windows.Forms.TextBox
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents TXTHOFS1 As System.Windows.Forms.TextBox
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents TXTNAFS1 As System.Windows.Forms.TextBox
	Public WithEvents Label30 As System.Windows.Forms.Label
	Public WithEvents TXTHOFS2 As System.Windows.Forms.TextBox
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents TXTNAFS2 As System.Windows.Forms.TextBox
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents TXTHOFS3 As System.Windows.Forms.TextBox
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents TXTNAFS3 As System.Windows.Forms.TextBox
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents TXTHOFS4 As System.Windows.Forms.TextBox
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents TXTNAFS4 As System.Windows.Forms.TextBox
	Public WithEvents Label36 As System.Windows.Forms.Label
	Public WithEvents TXTCOMEN As System.Windows.Forms.TextBox
	Public WithEvents Label37 As System.Windows.Forms.Label
	Public WithEvents TXTPROF1S As System.Windows.Forms.TextBox
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents TXTPROF2S As System.Windows.Forms.TextBox
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents Label40 As System.Windows.Forms.Label
	Public WithEvents Label41 As System.Windows.Forms.Label
	Public WithEvents Label42 As System.Windows.Forms.Label
	Public WithEvents Label43 As System.Windows.Forms.Label
	Public WithEvents CMDOKM As System.Windows.Forms.Button
	Public WithEvents CMDDELM As System.Windows.Forms.Button

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.FRMSONDAGEM = New System.Windows.Forms.GroupBox
		Me.CMDFR1 = New System.Windows.Forms.Button
		Me.CMDFR2 = New System.Windows.Forms.Button
		Me.CMDFR3 = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.CMDABRIRDADOS = New System.Windows.Forms.Button
		Me.CMDSALVARDADOS = New System.Windows.Forms.Button
		Me.CMDDESENHAR = New System.Windows.Forms.Button
		Me.CMDVIDEO = New System.Windows.Forms.Button
		Me.CMDSAIR = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.TXTREFE = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.TXTCLIE = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.TXTENDR = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.TXTBCES = New System.Windows.Forms.TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.ComboBox0 = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.TXTNFUR = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.TXTDIMA = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.TXTDTMA = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.TXTCOT1 = New System.Windows.Forms.TextBox
		Me.Label10 = New System.Windows.Forms.Label
		Me.TXTENGE = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.TXTNAIN = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.TXTNAINDH = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.TXTNAFI = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.TXTNAFIDH = New System.Windows.Forms.TextBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.TXTDENU = New System.Windows.Forms.TextBox
		Me.Label16 = New System.Windows.Forms.Label
		Me.TXTDEST = New System.Windows.Forms.TextBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.TXTPROFS = New System.Windows.Forms.TextBox
		Me.Label18 = New System.Windows.Forms.Label
		Me.TXTGO1S = New System.Windows.Forms.TextBox
		Me.Label19 = New System.Windows.Forms.Label
		Me.TXTCA1S = New System.Windows.Forms.TextBox
		Me.Label20 = New System.Windows.Forms.Label
		Me.TXTGO2S = New System.Windows.Forms.TextBox
		Me.Label21 = New System.Windows.Forms.Label
		Me.TXTCA2S = New System.Windows.Forms.TextBox
		Me.Label22 = New System.Windows.Forms.Label
		Me.TXTGO3S = New System.Windows.Forms.TextBox
		Me.Label23 = New System.Windows.Forms.Label
		Me.TXTCA3S = New System.Windows.Forms.TextBox
		Me.CMDOK = New System.Windows.Forms.Button
		Me.CMDDEL = New System.Windows.Forms.Button
		Me.LBGOLPES = New System.Windows.Forms.ListBox
		Me.Label24 = New System.Windows.Forms.Label
		Me.TXTELC1 = New System.Windows.Forms.TextBox
		Me.Label25 = New System.Windows.Forms.Label
		Me.TXTELC2 = New System.Windows.Forms.TextBox
		Me.Label26 = New System.Windows.Forms.Label
		Me.TXTELC3 = New System.Windows.Forms.TextBox
		Me.Label27 = New System.Windows.Forms.Label
		Me.TXTDATAFS = New System.Windows.Forms.TextBox
		Me.Label28 = New System.Windows.Forms.Label
		Me.TXTHOFS1 = New System.Windows.Forms.TextBox
		Me.Label29 = New System.Windows.Forms.Label
		Me.TXTNAFS1 = New System.Windows.Forms.TextBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.TXTHOFS2 = New System.Windows.Forms.TextBox
		Me.Label31 = New System.Windows.Forms.Label
		Me.TXTNAFS2 = New System.Windows.Forms.TextBox
		Me.Label32 = New System.Windows.Forms.Label
		Me.TXTHOFS3 = New System.Windows.Forms.TextBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.TXTNAFS3 = New System.Windows.Forms.TextBox
		Me.Label34 = New System.Windows.Forms.Label
		Me.TXTHOFS4 = New System.Windows.Forms.TextBox
		Me.Label35 = New System.Windows.Forms.Label
		Me.TXTNAFS4 = New System.Windows.Forms.TextBox
		Me.Label36 = New System.Windows.Forms.Label
		Me.TXTCOMEN = New System.Windows.Forms.TextBox
		Me.Label37 = New System.Windows.Forms.Label
		Me.TXTPROF1S = New System.Windows.Forms.TextBox
		Me.Label38 = New System.Windows.Forms.Label
		Me.TXTPROF2S = New System.Windows.Forms.TextBox
		Me.Label39 = New System.Windows.Forms.Label
		Me.ComboBox1 = New System.Windows.Forms.ComboBox
		Me.Label40 = New System.Windows.Forms.Label
		Me.ComboBox2 = New System.Windows.Forms.ComboBox
		Me.Label41 = New System.Windows.Forms.Label
		Me.ComboBox3 = New System.Windows.Forms.ComboBox
		Me.Label42 = New System.Windows.Forms.Label
		Me.ComboBox4 = New System.Windows.Forms.ComboBox
		Me.Label43 = New System.Windows.Forms.Label
		Me.TXTTEXTO = New System.Windows.Forms.TextBox
		Me.TXTTEXTO1 = New System.Windows.Forms.TextBox
		Me.TXTTEXTO2 = New System.Windows.Forms.TextBox
		Me.TXTTEXTO3 = New System.Windows.Forms.TextBox
		Me.CMDOKM = New System.Windows.Forms.Button
		Me.CMDDELM = New System.Windows.Forms.Button
		Me.LBMATERIAL = New System.Windows.Forms.ListBox
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.FRMSONDAGEM.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.SuspendLayout()
		'
		'FRMSONDAGEM
		'
		Me.FRMSONDAGEM.Controls.Add(Me.Label1)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTREFE)
		Me.FRMSONDAGEM.Controls.Add(Me.Label2)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTCLIE)
		Me.FRMSONDAGEM.Controls.Add(Me.Label3)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTENDR)
		Me.FRMSONDAGEM.Controls.Add(Me.Label4)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTBCES)
		Me.FRMSONDAGEM.Controls.Add(Me.Label8)
		Me.FRMSONDAGEM.Controls.Add(Me.ComboBox0)
		Me.FRMSONDAGEM.Controls.Add(Me.Label5)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTNFUR)
		Me.FRMSONDAGEM.Controls.Add(Me.Label7)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTDIMA)
		Me.FRMSONDAGEM.Controls.Add(Me.Label6)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTDTMA)
		Me.FRMSONDAGEM.Controls.Add(Me.Label9)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTCOT1)
		Me.FRMSONDAGEM.Controls.Add(Me.Label10)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTENGE)
		Me.FRMSONDAGEM.Controls.Add(Me.Label11)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTNAIN)
		Me.FRMSONDAGEM.Controls.Add(Me.Label12)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTNAINDH)
		Me.FRMSONDAGEM.Controls.Add(Me.Label13)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTNAFI)
		Me.FRMSONDAGEM.Controls.Add(Me.Label14)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTNAFIDH)
		Me.FRMSONDAGEM.Controls.Add(Me.Label15)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTDENU)
		Me.FRMSONDAGEM.Controls.Add(Me.Label16)
		Me.FRMSONDAGEM.Controls.Add(Me.TXTDEST)
		Me.FRMSONDAGEM.Location = New System.Drawing.Point(8, 4)
		Me.FRMSONDAGEM.Size = New System.Drawing.Size(744, 290)
		Me.FRMSONDAGEM.TabIndex = 0
		Me.FRMSONDAGEM.Name = "FRMSONDAGEM"
		'
		'CMDFR1
		'
		Me.CMDFR1.Location = New System.Drawing.Point(8, 300)
		Me.CMDFR1.Size = New System.Drawing.Size(120, 26)
		Me.CMDFR1.Text = "Golpes"
		Me.CMDFR1.TabIndex = 1
		Me.CMDFR1.Name = "CMDFR1"
		'
		'CMDFR2
		'
		Me.CMDFR2.Location = New System.Drawing.Point(134, 300)
		Me.CMDFR2.Size = New System.Drawing.Size(120, 26)
		Me.CMDFR2.Text = "Outros dados"
		Me.CMDFR2.TabIndex = 2
		Me.CMDFR2.Name = "CMDFR2"
		'
		'CMDFR3
		'
		Me.CMDFR3.Location = New System.Drawing.Point(260, 300)
		Me.CMDFR3.Size = New System.Drawing.Size(120, 26)
		Me.CMDFR3.Text = "Sondagens"
		Me.CMDFR3.TabIndex = 3
		Me.CMDFR3.Name = "CMDFR3"
		'
		'Frame1
		'
		Me.Frame1.Controls.Add(Me.Label17)
		Me.Frame1.Controls.Add(Me.TXTPROFS)
		Me.Frame1.Controls.Add(Me.Label18)
		Me.Frame1.Controls.Add(Me.TXTGO1S)
		Me.Frame1.Controls.Add(Me.Label19)
		Me.Frame1.Controls.Add(Me.TXTCA1S)
		Me.Frame1.Controls.Add(Me.Label20)
		Me.Frame1.Controls.Add(Me.TXTGO2S)
		Me.Frame1.Controls.Add(Me.Label21)
		Me.Frame1.Controls.Add(Me.TXTCA2S)
		Me.Frame1.Controls.Add(Me.Label22)
		Me.Frame1.Controls.Add(Me.TXTGO3S)
		Me.Frame1.Controls.Add(Me.Label23)
		Me.Frame1.Controls.Add(Me.TXTCA3S)
		Me.Frame1.Controls.Add(Me.CMDOK)
		Me.Frame1.Controls.Add(Me.CMDDEL)
		Me.Frame1.Controls.Add(Me.LBGOLPES)
		Me.Frame1.Location = New System.Drawing.Point(8, 330)
		Me.Frame1.Size = New System.Drawing.Size(744, 214)
		Me.Frame1.Text = "Golpes"
		Me.Frame1.TabIndex = 4
		Me.Frame1.Name = "Frame1"
		'
		'Frame2
		'
		Me.Frame2.Controls.Add(Me.Label24)
		Me.Frame2.Controls.Add(Me.TXTELC1)
		Me.Frame2.Controls.Add(Me.Label25)
		Me.Frame2.Controls.Add(Me.TXTELC2)
		Me.Frame2.Controls.Add(Me.Label26)
		Me.Frame2.Controls.Add(Me.TXTELC3)
		Me.Frame2.Controls.Add(Me.Label27)
		Me.Frame2.Controls.Add(Me.TXTDATAFS)
		Me.Frame2.Controls.Add(Me.Label28)
		Me.Frame2.Controls.Add(Me.TXTHOFS1)
		Me.Frame2.Controls.Add(Me.Label29)
		Me.Frame2.Controls.Add(Me.TXTNAFS1)
		Me.Frame2.Controls.Add(Me.Label30)
		Me.Frame2.Controls.Add(Me.TXTHOFS2)
		Me.Frame2.Controls.Add(Me.Label31)
		Me.Frame2.Controls.Add(Me.TXTNAFS2)
		Me.Frame2.Controls.Add(Me.Label32)
		Me.Frame2.Controls.Add(Me.TXTHOFS3)
		Me.Frame2.Controls.Add(Me.Label33)
		Me.Frame2.Controls.Add(Me.TXTNAFS3)
		Me.Frame2.Controls.Add(Me.Label34)
		Me.Frame2.Controls.Add(Me.TXTHOFS4)
		Me.Frame2.Controls.Add(Me.Label35)
		Me.Frame2.Controls.Add(Me.TXTNAFS4)
		Me.Frame2.Controls.Add(Me.Label36)
		Me.Frame2.Controls.Add(Me.TXTCOMEN)
		Me.Frame2.Location = New System.Drawing.Point(8, 330)
		Me.Frame2.Size = New System.Drawing.Size(744, 214)
		Me.Frame2.Text = "Outros dados"
		Me.Frame2.TabIndex = 5
		Me.Frame2.Name = "Frame2"
		'
		'Frame3
		'
		Me.Frame3.Controls.Add(Me.Label37)
		Me.Frame3.Controls.Add(Me.TXTPROF1S)
		Me.Frame3.Controls.Add(Me.Label38)
		Me.Frame3.Controls.Add(Me.TXTPROF2S)
		Me.Frame3.Controls.Add(Me.Label39)
		Me.Frame3.Controls.Add(Me.ComboBox1)
		Me.Frame3.Controls.Add(Me.Label40)
		Me.Frame3.Controls.Add(Me.ComboBox2)
		Me.Frame3.Controls.Add(Me.Label41)
		Me.Frame3.Controls.Add(Me.ComboBox3)
		Me.Frame3.Controls.Add(Me.Label42)
		Me.Frame3.Controls.Add(Me.ComboBox4)
		Me.Frame3.Controls.Add(Me.Label43)
		Me.Frame3.Controls.Add(Me.TXTTEXTO)
		Me.Frame3.Controls.Add(Me.TXTTEXTO1)
		Me.Frame3.Controls.Add(Me.TXTTEXTO2)
		Me.Frame3.Controls.Add(Me.TXTTEXTO3)
		Me.Frame3.Controls.Add(Me.CMDOKM)
		Me.Frame3.Controls.Add(Me.CMDDELM)
		Me.Frame3.Controls.Add(Me.LBMATERIAL)
		Me.Frame3.Location = New System.Drawing.Point(8, 330)
		Me.Frame3.Size = New System.Drawing.Size(744, 214)
		Me.Frame3.Text = "Sondagens"
		Me.Frame3.TabIndex = 6
		Me.Frame3.Name = "Frame3"
		'
		'CMDABRIRDADOS
		'
		Me.CMDABRIRDADOS.Location = New System.Drawing.Point(8, 552)
		Me.CMDABRIRDADOS.Size = New System.Drawing.Size(110, 28)
		Me.CMDABRIRDADOS.Text = "Abrir"
		Me.CMDABRIRDADOS.TabIndex = 7
		Me.CMDABRIRDADOS.Name = "CMDABRIRDADOS"
		'
		'CMDSALVARDADOS
		'
		Me.CMDSALVARDADOS.Location = New System.Drawing.Point(124, 552)
		Me.CMDSALVARDADOS.Size = New System.Drawing.Size(110, 28)
		Me.CMDSALVARDADOS.Text = "Salvar"
		Me.CMDSALVARDADOS.TabIndex = 8
		Me.CMDSALVARDADOS.Name = "CMDSALVARDADOS"
		'
		'CMDDESENHAR
		'
		Me.CMDDESENHAR.Location = New System.Drawing.Point(410, 552)
		Me.CMDDESENHAR.Size = New System.Drawing.Size(110, 28)
		Me.CMDDESENHAR.Text = "Desenhar"
		Me.CMDDESENHAR.TabIndex = 9
		Me.CMDDESENHAR.Name = "CMDDESENHAR"
		'
		'CMDVIDEO
		'
		Me.CMDVIDEO.Location = New System.Drawing.Point(526, 552)
		Me.CMDVIDEO.Size = New System.Drawing.Size(110, 28)
		Me.CMDVIDEO.Text = "Vídeo"
		Me.CMDVIDEO.TabIndex = 10
		Me.CMDVIDEO.Name = "CMDVIDEO"
		'
		'CMDSAIR
		'
		Me.CMDSAIR.Location = New System.Drawing.Point(642, 552)
		Me.CMDSAIR.Size = New System.Drawing.Size(110, 28)
		Me.CMDSAIR.Text = "Sair"
		Me.CMDSAIR.TabIndex = 11
		Me.CMDSAIR.Name = "CMDSAIR"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(10, 23)
		Me.Label1.Size = New System.Drawing.Size(138, 17)
		Me.Label1.Text = "Relatório nº"
		Me.Label1.TabIndex = 0
		Me.Label1.Name = "Label1"
		'
		'TXTREFE
		'
		Me.TXTREFE.Location = New System.Drawing.Point(150, 20)
		Me.TXTREFE.Size = New System.Drawing.Size(70, 20)
		Me.TXTREFE.TabIndex = 1
		Me.TXTREFE.Name = "TXTREFE"
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(10, 49)
		Me.Label2.Size = New System.Drawing.Size(138, 17)
		Me.Label2.Text = "Cliente"
		Me.Label2.TabIndex = 2
		Me.Label2.Name = "Label2"
		'
		'TXTCLIE
		'
		Me.TXTCLIE.Location = New System.Drawing.Point(150, 46)
		Me.TXTCLIE.Size = New System.Drawing.Size(580, 20)
		Me.TXTCLIE.TabIndex = 3
		Me.TXTCLIE.Name = "TXTCLIE"
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(10, 75)
		Me.Label3.Size = New System.Drawing.Size(138, 17)
		Me.Label3.Text = "Endereço da obra"
		Me.Label3.TabIndex = 4
		Me.Label3.Name = "Label3"
		'
		'TXTENDR
		'
		Me.TXTENDR.Location = New System.Drawing.Point(150, 72)
		Me.TXTENDR.Size = New System.Drawing.Size(580, 20)
		Me.TXTENDR.TabIndex = 5
		Me.TXTENDR.Name = "TXTENDR"
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(10, 101)
		Me.Label4.Size = New System.Drawing.Size(138, 17)
		Me.Label4.Text = "Bairro/Cidade/Estado"
		Me.Label4.TabIndex = 6
		Me.Label4.Name = "Label4"
		'
		'TXTBCES
		'
		Me.TXTBCES.Location = New System.Drawing.Point(150, 98)
		Me.TXTBCES.Size = New System.Drawing.Size(580, 20)
		Me.TXTBCES.TabIndex = 7
		Me.TXTBCES.Name = "TXTBCES"
		'
		'Label8
		'
		Me.Label8.Location = New System.Drawing.Point(10, 127)
		Me.Label8.Size = New System.Drawing.Size(138, 17)
		Me.Label8.Text = "Modelo de relatório"
		Me.Label8.TabIndex = 8
		Me.Label8.Name = "Label8"
		'
		'ComboBox0
		'
		Me.ComboBox0.Location = New System.Drawing.Point(150, 124)
		Me.ComboBox0.Size = New System.Drawing.Size(180, 21)
		Me.ComboBox0.TabIndex = 9
		Me.ComboBox0.Name = "ComboBox0"
		'
		'Label5
		'
		Me.Label5.Location = New System.Drawing.Point(400, 127)
		Me.Label5.Size = New System.Drawing.Size(138, 17)
		Me.Label5.Text = "Número do furo"
		Me.Label5.TabIndex = 10
		Me.Label5.Name = "Label5"
		'
		'TXTNFUR
		'
		Me.TXTNFUR.Location = New System.Drawing.Point(540, 124)
		Me.TXTNFUR.Size = New System.Drawing.Size(90, 20)
		Me.TXTNFUR.TabIndex = 11
		Me.TXTNFUR.Name = "TXTNFUR"
		'
		'Label7
		'
		Me.Label7.Location = New System.Drawing.Point(10, 153)
		Me.Label7.Size = New System.Drawing.Size(138, 17)
		Me.Label7.Text = "Data de início"
		Me.Label7.TabIndex = 12
		Me.Label7.Name = "Label7"
		'
		'TXTDIMA
		'
		Me.TXTDIMA.Location = New System.Drawing.Point(150, 150)
		Me.TXTDIMA.Size = New System.Drawing.Size(90, 20)
		Me.TXTDIMA.TabIndex = 13
		Me.TXTDIMA.Name = "TXTDIMA"
		'
		'Label6
		'
		Me.Label6.Location = New System.Drawing.Point(400, 153)
		Me.Label6.Size = New System.Drawing.Size(138, 17)
		Me.Label6.Text = "Data de término"
		Me.Label6.TabIndex = 14
		Me.Label6.Name = "Label6"
		'
		'TXTDTMA
		'
		Me.TXTDTMA.Location = New System.Drawing.Point(540, 150)
		Me.TXTDTMA.Size = New System.Drawing.Size(90, 20)
		Me.TXTDTMA.TabIndex = 15
		Me.TXTDTMA.Name = "TXTDTMA"
		'
		'Label9
		'
		Me.Label9.Location = New System.Drawing.Point(10, 179)
		Me.Label9.Size = New System.Drawing.Size(138, 17)
		Me.Label9.Text = "Cota"
		Me.Label9.TabIndex = 16
		Me.Label9.Name = "Label9"
		'
		'TXTCOT1
		'
		Me.TXTCOT1.Location = New System.Drawing.Point(150, 176)
		Me.TXTCOT1.Size = New System.Drawing.Size(70, 20)
		Me.TXTCOT1.TabIndex = 17
		Me.TXTCOT1.Name = "TXTCOT1"
		'
		'Label10
		'
		Me.Label10.Location = New System.Drawing.Point(400, 179)
		Me.Label10.Size = New System.Drawing.Size(138, 17)
		Me.Label10.Text = "Revestimento"
		Me.Label10.TabIndex = 18
		Me.Label10.Name = "Label10"
		'
		'TXTENGE
		'
		Me.TXTENGE.Location = New System.Drawing.Point(540, 176)
		Me.TXTENGE.Size = New System.Drawing.Size(70, 20)
		Me.TXTENGE.TabIndex = 19
		Me.TXTENGE.Name = "TXTENGE"
		'
		'Label11
		'
		Me.Label11.Location = New System.Drawing.Point(10, 205)
		Me.Label11.Size = New System.Drawing.Size(138, 17)
		Me.Label11.Text = "Nível de água inicial"
		Me.Label11.TabIndex = 20
		Me.Label11.Name = "Label11"
		'
		'TXTNAIN
		'
		Me.TXTNAIN.Location = New System.Drawing.Point(150, 202)
		Me.TXTNAIN.Size = New System.Drawing.Size(70, 20)
		Me.TXTNAIN.TabIndex = 21
		Me.TXTNAIN.Name = "TXTNAIN"
		'
		'Label12
		'
		Me.Label12.Location = New System.Drawing.Point(400, 205)
		Me.Label12.Size = New System.Drawing.Size(138, 17)
		Me.Label12.Text = "Data/hora NA inicial"
		Me.Label12.TabIndex = 22
		Me.Label12.Name = "Label12"
		'
		'TXTNAINDH
		'
		Me.TXTNAINDH.Location = New System.Drawing.Point(540, 202)
		Me.TXTNAINDH.Size = New System.Drawing.Size(180, 20)
		Me.TXTNAINDH.TabIndex = 23
		Me.TXTNAINDH.Name = "TXTNAINDH"
		'
		'Label13
		'
		Me.Label13.Location = New System.Drawing.Point(10, 231)
		Me.Label13.Size = New System.Drawing.Size(138, 17)
		Me.Label13.Text = "Nível de água final"
		Me.Label13.TabIndex = 24
		Me.Label13.Name = "Label13"
		'
		'TXTNAFI
		'
		Me.TXTNAFI.Location = New System.Drawing.Point(150, 228)
		Me.TXTNAFI.Size = New System.Drawing.Size(70, 20)
		Me.TXTNAFI.TabIndex = 25
		Me.TXTNAFI.Name = "TXTNAFI"
		'
		'Label14
		'
		Me.Label14.Location = New System.Drawing.Point(400, 231)
		Me.Label14.Size = New System.Drawing.Size(138, 17)
		Me.Label14.Text = "Data/hora NA final"
		Me.Label14.TabIndex = 26
		Me.Label14.Name = "Label14"
		'
		'TXTNAFIDH
		'
		Me.TXTNAFIDH.Location = New System.Drawing.Point(540, 228)
		Me.TXTNAFIDH.Size = New System.Drawing.Size(180, 20)
		Me.TXTNAFIDH.TabIndex = 27
		Me.TXTNAFIDH.Name = "TXTNAFIDH"
		'
		'Label15
		'
		Me.Label15.Location = New System.Drawing.Point(10, 257)
		Me.Label15.Size = New System.Drawing.Size(138, 17)
		Me.Label15.Text = "Número do desenho"
		Me.Label15.TabIndex = 28
		Me.Label15.Name = "Label15"
		'
		'TXTDENU
		'
		Me.TXTDENU.Location = New System.Drawing.Point(150, 254)
		Me.TXTDENU.Size = New System.Drawing.Size(70, 20)
		Me.TXTDENU.TabIndex = 29
		Me.TXTDENU.Name = "TXTDENU"
		'
		'Label16
		'
		Me.Label16.Location = New System.Drawing.Point(400, 257)
		Me.Label16.Size = New System.Drawing.Size(138, 17)
		Me.Label16.Text = "Desenhista"
		Me.Label16.TabIndex = 30
		Me.Label16.Name = "Label16"
		'
		'TXTDEST
		'
		Me.TXTDEST.Location = New System.Drawing.Point(540, 254)
		Me.TXTDEST.Size = New System.Drawing.Size(190, 20)
		Me.TXTDEST.TabIndex = 31
		Me.TXTDEST.Name = "TXTDEST"
		'
		'Label17
		'
		Me.Label17.Location = New System.Drawing.Point(10, 20)
		Me.Label17.Size = New System.Drawing.Size(90, 17)
		Me.Label17.Text = "Profundidade"
		Me.Label17.TabIndex = 0
		Me.Label17.Name = "Label17"
		'
		'TXTPROFS
		'
		Me.TXTPROFS.Location = New System.Drawing.Point(10, 40)
		Me.TXTPROFS.Size = New System.Drawing.Size(84, 20)
		Me.TXTPROFS.TabIndex = 1
		Me.TXTPROFS.Name = "TXTPROFS"
		'
		'Label18
		'
		Me.Label18.Location = New System.Drawing.Point(104, 20)
		Me.Label18.Size = New System.Drawing.Size(60, 17)
		Me.Label18.Text = "Golpes 1"
		Me.Label18.TabIndex = 2
		Me.Label18.Name = "Label18"
		'
		'TXTGO1S
		'
		Me.TXTGO1S.Location = New System.Drawing.Point(104, 40)
		Me.TXTGO1S.Size = New System.Drawing.Size(54, 20)
		Me.TXTGO1S.TabIndex = 3
		Me.TXTGO1S.Name = "TXTGO1S"
		'
		'Label19
		'
		Me.Label19.Location = New System.Drawing.Point(168, 20)
		Me.Label19.Size = New System.Drawing.Size(80, 17)
		Me.Label19.Text = "Penetração 1"
		Me.Label19.TabIndex = 4
		Me.Label19.Name = "Label19"
		'
		'TXTCA1S
		'
		Me.TXTCA1S.Location = New System.Drawing.Point(168, 40)
		Me.TXTCA1S.Size = New System.Drawing.Size(74, 20)
		Me.TXTCA1S.TabIndex = 5
		Me.TXTCA1S.Name = "TXTCA1S"
		'
		'Label20
		'
		Me.Label20.Location = New System.Drawing.Point(252, 20)
		Me.Label20.Size = New System.Drawing.Size(60, 17)
		Me.Label20.Text = "Golpes 2"
		Me.Label20.TabIndex = 6
		Me.Label20.Name = "Label20"
		'
		'TXTGO2S
		'
		Me.TXTGO2S.Location = New System.Drawing.Point(252, 40)
		Me.TXTGO2S.Size = New System.Drawing.Size(54, 20)
		Me.TXTGO2S.TabIndex = 7
		Me.TXTGO2S.Name = "TXTGO2S"
		'
		'Label21
		'
		Me.Label21.Location = New System.Drawing.Point(316, 20)
		Me.Label21.Size = New System.Drawing.Size(80, 17)
		Me.Label21.Text = "Penetração 2"
		Me.Label21.TabIndex = 8
		Me.Label21.Name = "Label21"
		'
		'TXTCA2S
		'
		Me.TXTCA2S.Location = New System.Drawing.Point(316, 40)
		Me.TXTCA2S.Size = New System.Drawing.Size(74, 20)
		Me.TXTCA2S.TabIndex = 9
		Me.TXTCA2S.Name = "TXTCA2S"
		'
		'Label22
		'
		Me.Label22.Location = New System.Drawing.Point(400, 20)
		Me.Label22.Size = New System.Drawing.Size(60, 17)
		Me.Label22.Text = "Golpes 3"
		Me.Label22.TabIndex = 10
		Me.Label22.Name = "Label22"
		'
		'TXTGO3S
		'
		Me.TXTGO3S.Location = New System.Drawing.Point(400, 40)
		Me.TXTGO3S.Size = New System.Drawing.Size(54, 20)
		Me.TXTGO3S.TabIndex = 11
		Me.TXTGO3S.Name = "TXTGO3S"
		'
		'Label23
		'
		Me.Label23.Location = New System.Drawing.Point(464, 20)
		Me.Label23.Size = New System.Drawing.Size(80, 17)
		Me.Label23.Text = "Penetração 3"
		Me.Label23.TabIndex = 12
		Me.Label23.Name = "Label23"
		'
		'TXTCA3S
		'
		Me.TXTCA3S.Location = New System.Drawing.Point(464, 40)
		Me.TXTCA3S.Size = New System.Drawing.Size(74, 20)
		Me.TXTCA3S.TabIndex = 13
		Me.TXTCA3S.Name = "TXTCA3S"
		'
		'CMDOK
		'
		Me.CMDOK.Location = New System.Drawing.Point(558, 38)
		Me.CMDOK.Size = New System.Drawing.Size(70, 24)
		Me.CMDOK.Text = "OK"
		Me.CMDOK.TabIndex = 14
		Me.CMDOK.Name = "CMDOK"
		'
		'CMDDEL
		'
		Me.CMDDEL.Location = New System.Drawing.Point(638, 38)
		Me.CMDDEL.Size = New System.Drawing.Size(70, 24)
		Me.CMDDEL.Text = "Excluir"
		Me.CMDDEL.TabIndex = 15
		Me.CMDDEL.Name = "CMDDEL"
		'
		'LBGOLPES
		'
		Me.LBGOLPES.Location = New System.Drawing.Point(10, 70)
		Me.LBGOLPES.Size = New System.Drawing.Size(720, 134)
		Me.LBGOLPES.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.LBGOLPES.TabIndex = 16
		Me.LBGOLPES.Name = "LBGOLPES"
		'
		'Label24
		'
		Me.Label24.Location = New System.Drawing.Point(10, 23)
		Me.Label24.Size = New System.Drawing.Size(180, 17)
		Me.Label24.Text = "Ensaio de lavagem 1"
		Me.Label24.TabIndex = 0
		Me.Label24.Name = "Label24"
		'
		'TXTELC1
		'
		Me.TXTELC1.Location = New System.Drawing.Point(190, 20)
		Me.TXTELC1.Size = New System.Drawing.Size(60, 20)
		Me.TXTELC1.TabIndex = 1
		Me.TXTELC1.Name = "TXTELC1"
		'
		'Label25
		'
		Me.Label25.Location = New System.Drawing.Point(10, 49)
		Me.Label25.Size = New System.Drawing.Size(180, 17)
		Me.Label25.Text = "Ensaio de lavagem 2"
		Me.Label25.TabIndex = 2
		Me.Label25.Name = "Label25"
		'
		'TXTELC2
		'
		Me.TXTELC2.Location = New System.Drawing.Point(190, 46)
		Me.TXTELC2.Size = New System.Drawing.Size(60, 20)
		Me.TXTELC2.TabIndex = 3
		Me.TXTELC2.Name = "TXTELC2"
		'
		'Label26
		'
		Me.Label26.Location = New System.Drawing.Point(10, 75)
		Me.Label26.Size = New System.Drawing.Size(180, 17)
		Me.Label26.Text = "Ensaio de lavagem 3"
		Me.Label26.TabIndex = 4
		Me.Label26.Name = "Label26"
		'
		'TXTELC3
		'
		Me.TXTELC3.Location = New System.Drawing.Point(190, 72)
		Me.TXTELC3.Size = New System.Drawing.Size(60, 20)
		Me.TXTELC3.TabIndex = 5
		Me.TXTELC3.Name = "TXTELC3"
		'
		'Label27
		'
		Me.Label27.Location = New System.Drawing.Point(10, 101)
		Me.Label27.Size = New System.Drawing.Size(180, 17)
		Me.Label27.Text = "Data do fim da sondagem"
		Me.Label27.TabIndex = 6
		Me.Label27.Name = "Label27"
		'
		'TXTDATAFS
		'
		Me.TXTDATAFS.Location = New System.Drawing.Point(190, 98)
		Me.TXTDATAFS.Size = New System.Drawing.Size(90, 20)
		Me.TXTDATAFS.TabIndex = 7
		Me.TXTDATAFS.Name = "TXTDATAFS"
		'
		'Label28
		'
		Me.Label28.Location = New System.Drawing.Point(330, 23)
		Me.Label28.Size = New System.Drawing.Size(70, 17)
		Me.Label28.Text = "Hora 1"
		Me.Label28.TabIndex = 8
		Me.Label28.Name = "Label28"
		'
		'TXTHOFS1
		'
		Me.TXTHOFS1.Location = New System.Drawing.Point(400, 20)
		Me.TXTHOFS1.Size = New System.Drawing.Size(60, 20)
		Me.TXTHOFS1.TabIndex = 9
		Me.TXTHOFS1.Name = "TXTHOFS1"
		'
		'Label29
		'
		Me.Label29.Location = New System.Drawing.Point(480, 23)
		Me.Label29.Size = New System.Drawing.Size(70, 17)
		Me.Label29.Text = "NA 1"
		Me.Label29.TabIndex = 10
		Me.Label29.Name = "Label29"
		'
		'TXTNAFS1
		'
		Me.TXTNAFS1.Location = New System.Drawing.Point(550, 20)
		Me.TXTNAFS1.Size = New System.Drawing.Size(60, 20)
		Me.TXTNAFS1.TabIndex = 11
		Me.TXTNAFS1.Name = "TXTNAFS1"
		'
		'Label30
		'
		Me.Label30.Location = New System.Drawing.Point(330, 49)
		Me.Label30.Size = New System.Drawing.Size(70, 17)
		Me.Label30.Text = "Hora 2"
		Me.Label30.TabIndex = 12
		Me.Label30.Name = "Label30"
		'
		'TXTHOFS2
		'
		Me.TXTHOFS2.Location = New System.Drawing.Point(400, 46)
		Me.TXTHOFS2.Size = New System.Drawing.Size(60, 20)
		Me.TXTHOFS2.TabIndex = 13
		Me.TXTHOFS2.Name = "TXTHOFS2"
		'
		'Label31
		'
		Me.Label31.Location = New System.Drawing.Point(480, 49)
		Me.Label31.Size = New System.Drawing.Size(70, 17)
		Me.Label31.Text = "NA 2"
		Me.Label31.TabIndex = 14
		Me.Label31.Name = "Label31"
		'
		'TXTNAFS2
		'
		Me.TXTNAFS2.Location = New System.Drawing.Point(550, 46)
		Me.TXTNAFS2.Size = New System.Drawing.Size(60, 20)
		Me.TXTNAFS2.TabIndex = 15
		Me.TXTNAFS2.Name = "TXTNAFS2"
		'
		'Label32
		'
		Me.Label32.Location = New System.Drawing.Point(330, 75)
		Me.Label32.Size = New System.Drawing.Size(70, 17)
		Me.Label32.Text = "Hora 3"
		Me.Label32.TabIndex = 16
		Me.Label32.Name = "Label32"
		'
		'TXTHOFS3
		'
		Me.TXTHOFS3.Location = New System.Drawing.Point(400, 72)
		Me.TXTHOFS3.Size = New System.Drawing.Size(60, 20)
		Me.TXTHOFS3.TabIndex = 17
		Me.TXTHOFS3.Name = "TXTHOFS3"
		'
		'Label33
		'
		Me.Label33.Location = New System.Drawing.Point(480, 75)
		Me.Label33.Size = New System.Drawing.Size(70, 17)
		Me.Label33.Text = "NA 3"
		Me.Label33.TabIndex = 18
		Me.Label33.Name = "Label33"
		'
		'TXTNAFS3
		'
		Me.TXTNAFS3.Location = New System.Drawing.Point(550, 72)
		Me.TXTNAFS3.Size = New System.Drawing.Size(60, 20)
		Me.TXTNAFS3.TabIndex = 19
		Me.TXTNAFS3.Name = "TXTNAFS3"
		'
		'Label34
		'
		Me.Label34.Location = New System.Drawing.Point(330, 101)
		Me.Label34.Size = New System.Drawing.Size(70, 17)
		Me.Label34.Text = "Hora 4"
		Me.Label34.TabIndex = 20
		Me.Label34.Name = "Label34"
		'
		'TXTHOFS4
		'
		Me.TXTHOFS4.Location = New System.Drawing.Point(400, 98)
		Me.TXTHOFS4.Size = New System.Drawing.Size(60, 20)
		Me.TXTHOFS4.TabIndex = 21
		Me.TXTHOFS4.Name = "TXTHOFS4"
		'
		'Label35
		'
		Me.Label35.Location = New System.Drawing.Point(480, 101)
		Me.Label35.Size = New System.Drawing.Size(70, 17)
		Me.Label35.Text = "NA 4"
		Me.Label35.TabIndex = 22
		Me.Label35.Name = "Label35"
		'
		'TXTNAFS4
		'
		Me.TXTNAFS4.Location = New System.Drawing.Point(550, 98)
		Me.TXTNAFS4.Size = New System.Drawing.Size(60, 20)
		Me.TXTNAFS4.TabIndex = 23
		Me.TXTNAFS4.Name = "TXTNAFS4"
		'
		'Label36
		'
		Me.Label36.Location = New System.Drawing.Point(10, 133)
		Me.Label36.Size = New System.Drawing.Size(180, 17)
		Me.Label36.Text = "Comentários"
		Me.Label36.TabIndex = 24
		Me.Label36.Name = "Label36"
		'
		'TXTCOMEN
		'
		Me.TXTCOMEN.Location = New System.Drawing.Point(190, 130)
		Me.TXTCOMEN.Size = New System.Drawing.Size(540, 20)
		Me.TXTCOMEN.TabIndex = 25
		Me.TXTCOMEN.Name = "TXTCOMEN"
		'
		'Label37
		'
		Me.Label37.Location = New System.Drawing.Point(10, 20)
		Me.Label37.Size = New System.Drawing.Size(90, 17)
		Me.Label37.Text = "Prof. inicial"
		Me.Label37.TabIndex = 0
		Me.Label37.Name = "Label37"
		'
		'TXTPROF1S
		'
		Me.TXTPROF1S.Location = New System.Drawing.Point(10, 40)
		Me.TXTPROF1S.Size = New System.Drawing.Size(80, 20)
		Me.TXTPROF1S.TabIndex = 1
		Me.TXTPROF1S.Name = "TXTPROF1S"
		'
		'Label38
		'
		Me.Label38.Location = New System.Drawing.Point(100, 20)
		Me.Label38.Size = New System.Drawing.Size(90, 17)
		Me.Label38.Text = "Prof. final"
		Me.Label38.TabIndex = 2
		Me.Label38.Name = "Label38"
		'
		'TXTPROF2S
		'
		Me.TXTPROF2S.Location = New System.Drawing.Point(100, 40)
		Me.TXTPROF2S.Size = New System.Drawing.Size(80, 20)
		Me.TXTPROF2S.TabIndex = 3
		Me.TXTPROF2S.Name = "TXTPROF2S"
		'
		'Label39
		'
		Me.Label39.Location = New System.Drawing.Point(190, 20)
		Me.Label39.Size = New System.Drawing.Size(120, 17)
		Me.Label39.Text = "Material 1"
		Me.Label39.TabIndex = 4
		Me.Label39.Name = "Label39"
		'
		'ComboBox1
		'
		Me.ComboBox1.Location = New System.Drawing.Point(190, 40)
		Me.ComboBox1.Size = New System.Drawing.Size(125, 21)
		Me.ComboBox1.TabIndex = 5
		Me.ComboBox1.Name = "ComboBox1"
		'
		'Label40
		'
		Me.Label40.Location = New System.Drawing.Point(325, 20)
		Me.Label40.Size = New System.Drawing.Size(120, 17)
		Me.Label40.Text = "Material 2"
		Me.Label40.TabIndex = 6
		Me.Label40.Name = "Label40"
		'
		'ComboBox2
		'
		Me.ComboBox2.Location = New System.Drawing.Point(325, 40)
		Me.ComboBox2.Size = New System.Drawing.Size(125, 21)
		Me.ComboBox2.TabIndex = 7
		Me.ComboBox2.Name = "ComboBox2"
		'
		'Label41
		'
		Me.Label41.Location = New System.Drawing.Point(460, 20)
		Me.Label41.Size = New System.Drawing.Size(120, 17)
		Me.Label41.Text = "Material 3"
		Me.Label41.TabIndex = 8
		Me.Label41.Name = "Label41"
		'
		'ComboBox3
		'
		Me.ComboBox3.Location = New System.Drawing.Point(460, 40)
		Me.ComboBox3.Size = New System.Drawing.Size(125, 21)
		Me.ComboBox3.TabIndex = 9
		Me.ComboBox3.Name = "ComboBox3"
		'
		'Label42
		'
		Me.Label42.Location = New System.Drawing.Point(595, 20)
		Me.Label42.Size = New System.Drawing.Size(120, 17)
		Me.Label42.Text = "Material 4"
		Me.Label42.TabIndex = 10
		Me.Label42.Name = "Label42"
		'
		'ComboBox4
		'
		Me.ComboBox4.Location = New System.Drawing.Point(595, 40)
		Me.ComboBox4.Size = New System.Drawing.Size(125, 21)
		Me.ComboBox4.TabIndex = 11
		Me.ComboBox4.Name = "ComboBox4"
		'
		'Label43
		'
		Me.Label43.Location = New System.Drawing.Point(10, 70)
		Me.Label43.Size = New System.Drawing.Size(90, 17)
		Me.Label43.Text = "Descrição"
		Me.Label43.TabIndex = 12
		Me.Label43.Name = "Label43"
		'
		'TXTTEXTO
		'
		Me.TXTTEXTO.Location = New System.Drawing.Point(100, 67)
		Me.TXTTEXTO.Size = New System.Drawing.Size(490, 20)
		Me.TXTTEXTO.TabIndex = 13
		Me.TXTTEXTO.Name = "TXTTEXTO"
		'
		'TXTTEXTO1
		'
		Me.TXTTEXTO1.Location = New System.Drawing.Point(100, 67)
		Me.TXTTEXTO1.Size = New System.Drawing.Size(160, 20)
		Me.TXTTEXTO1.TabIndex = 14
		Me.TXTTEXTO1.Name = "TXTTEXTO1"
		'
		'TXTTEXTO2
		'
		Me.TXTTEXTO2.Location = New System.Drawing.Point(265, 67)
		Me.TXTTEXTO2.Size = New System.Drawing.Size(160, 20)
		Me.TXTTEXTO2.TabIndex = 15
		Me.TXTTEXTO2.Name = "TXTTEXTO2"
		'
		'TXTTEXTO3
		'
		Me.TXTTEXTO3.Location = New System.Drawing.Point(430, 67)
		Me.TXTTEXTO3.Size = New System.Drawing.Size(160, 20)
		Me.TXTTEXTO3.TabIndex = 16
		Me.TXTTEXTO3.Name = "TXTTEXTO3"
		'
		'CMDOKM
		'
		Me.CMDOKM.Location = New System.Drawing.Point(600, 65)
		Me.CMDOKM.Size = New System.Drawing.Size(60, 24)
		Me.CMDOKM.Text = "OK"
		Me.CMDOKM.TabIndex = 17
		Me.CMDOKM.Name = "CMDOKM"
		'
		'CMDDELM
		'
		Me.CMDDELM.Location = New System.Drawing.Point(670, 65)
		Me.CMDDELM.Size = New System.Drawing.Size(60, 24)
		Me.CMDDELM.Text = "Excluir"
		Me.CMDDELM.TabIndex = 18
		Me.CMDDELM.Name = "CMDDELM"
		'
		'LBMATERIAL
		'
		Me.LBMATERIAL.Location = New System.Drawing.Point(10, 96)
		Me.LBMATERIAL.Size = New System.Drawing.Size(720, 108)
		Me.LBMATERIAL.Font = New System.Drawing.Font("Courier New", 9.0!)
		Me.LBMATERIAL.TabIndex = 19
		Me.LBMATERIAL.Name = "LBMATERIAL"
		'
		'FormSONDAGEM
		'
		Me.ClientSize = New System.Drawing.Size(760, 588)
		Me.Controls.Add(Me.FRMSONDAGEM)
		Me.Controls.Add(Me.CMDFR1)
		Me.Controls.Add(Me.CMDFR2)
		Me.Controls.Add(Me.CMDFR3)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.CMDABRIRDADOS)
		Me.Controls.Add(Me.CMDSALVARDADOS)
		Me.Controls.Add(Me.CMDDESENHAR)
		Me.Controls.Add(Me.CMDVIDEO)
		Me.Controls.Add(Me.CMDSAIR)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "BOLETIM DE SONDAGEM"
		Me.Name = "FormSONDAGEM"
		Me.FRMSONDAGEM.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
