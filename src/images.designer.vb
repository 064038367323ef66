Partial Class images
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(images))
        Me.PicMain = New System.Windows.Forms.PictureBox()
        Me.PicChil1 = New System.Windows.Forms.PictureBox()
        Me.PicChil2 = New System.Windows.Forms.PictureBox()
        Me.PicChil3 = New System.Windows.Forms.PictureBox()
        Me.PicChil4 = New System.Windows.Forms.PictureBox()
        Me.PicChil5 = New System.Windows.Forms.PictureBox()
        Me.PicChil6 = New System.Windows.Forms.PictureBox()
        Me.PicChil7 = New System.Windows.Forms.PictureBox()
        Me.PicChil8 = New System.Windows.Forms.PictureBox()
        Me.PicChil9 = New System.Windows.Forms.PictureBox()
        Me.PicEndo9 = New System.Windows.Forms.PictureBox()
        Me.PicEndo8 = New System.Windows.Forms.PictureBox()
        Me.PicEndo7 = New System.Windows.Forms.PictureBox()
        Me.PicEndo6 = New System.Windows.Forms.PictureBox()
        Me.PicEndo5 = New System.Windows.Forms.PictureBox()
        Me.PicEndo4 = New System.Windows.Forms.PictureBox()
        Me.PicEndo3 = New System.Windows.Forms.PictureBox()
        Me.PicEndo2 = New System.Windows.Forms.PictureBox()
        Me.PicEndo1 = New System.Windows.Forms.PictureBox()
        Me.PicChil10 = New System.Windows.Forms.PictureBox()
        Me.PicMoney4 = New System.Windows.Forms.PictureBox()
        Me.PicMoney3 = New System.Windows.Forms.PictureBox()
        Me.PicMoney2 = New System.Windows.Forms.PictureBox()
        Me.PicMoney1 = New System.Windows.Forms.PictureBox()
        Me.PicEndo15 = New System.Windows.Forms.PictureBox()
        Me.PicEndo14 = New System.Windows.Forms.PictureBox()
        Me.PicEndo13 = New System.Windows.Forms.PictureBox()
        Me.PicEndo12 = New System.Windows.Forms.PictureBox()
        Me.PicEndo11 = New System.Windows.Forms.PictureBox()
        Me.PicEndo10 = New System.Windows.Forms.PictureBox()
        Me.PicWhole2 = New System.Windows.Forms.PictureBox()
        Me.PicWhole1 = New System.Windows.Forms.PictureBox()
        Me.PicTerm2 = New System.Windows.Forms.PictureBox()
        Me.PicTerm1 = New System.Windows.Forms.PictureBox()
        Me.PicMoney5 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PiclicLogo = New System.Windows.Forms.PictureBox()
        Me.picNewHeader = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picBharti = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PicCover = New System.Windows.Forms.PictureBox()
        Me.PicNewCover = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PicJeevanArogya = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.PicMix13 = New System.Windows.Forms.PictureBox()
        Me.PicMix12 = New System.Windows.Forms.PictureBox()
        Me.PicMix11 = New System.Windows.Forms.PictureBox()
        Me.PicMix10 = New System.Windows.Forms.PictureBox()
        Me.PicMix9 = New System.Windows.Forms.PictureBox()
        Me.PicMix7 = New System.Windows.Forms.PictureBox()
        Me.PicMix8 = New System.Windows.Forms.PictureBox()
        Me.PicMix6 = New System.Windows.Forms.PictureBox()
        Me.PicMix5 = New System.Windows.Forms.PictureBox()
        Me.PicMix4 = New System.Windows.Forms.PictureBox()
        Me.PicMix3 = New System.Windows.Forms.PictureBox()
        Me.PicMix1 = New System.Windows.Forms.PictureBox()
        Me.PicMix2 = New System.Windows.Forms.PictureBox()
        Me.PicCoverPage2 = New System.Windows.Forms.PictureBox()
        Me.PicCoverPage333 = New System.Windows.Forms.PictureBox()
        Me.PicMain1 = New System.Windows.Forms.PictureBox()
        Me.PicMain2 = New System.Windows.Forms.PictureBox()
        Me.PicMain3 = New System.Windows.Forms.PictureBox()
        Me.PicMain4 = New System.Windows.Forms.PictureBox()
        Me.PicCoverPage1 = New System.Windows.Forms.PictureBox()
        Me.PicCoverPage3 = New System.Windows.Forms.PictureBox()
        Me.R1 = New System.Windows.Forms.PictureBox()
        Me.R2 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.PicEndo16 = New System.Windows.Forms.PictureBox()
        Me.PicEndo17 = New System.Windows.Forms.PictureBox()
        Me.PicEndo18 = New System.Windows.Forms.PictureBox()
        Me.PicEndo19 = New System.Windows.Forms.PictureBox()
        Me.jeevanShanti = New System.Windows.Forms.PictureBox()
        CType(Me.PicMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicChil10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMoney4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMoney3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMoney2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMoney1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicWhole2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicWhole1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTerm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTerm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMoney5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PiclicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNewHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBharti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNewCover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PicJeevanArogya, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PicMix13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMix2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCoverPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCoverPage333, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMain1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMain2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMain3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMain4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCoverPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCoverPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicEndo19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jeevanShanti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicMain
        '
        Me.PicMain.Image = CType(resources.GetObject("PicMain.Image"), System.Drawing.Image)
        Me.PicMain.Location = New System.Drawing.Point(1033, 138)
        Me.PicMain.Name = "PicMain"
        Me.PicMain.Size = New System.Drawing.Size(85, 87)
        Me.PicMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMain.TabIndex = 0
        Me.PicMain.TabStop = False
        '
        'PicChil1
        '
        Me.PicChil1.Image = CType(resources.GetObject("PicChil1.Image"), System.Drawing.Image)
        Me.PicChil1.Location = New System.Drawing.Point(6, 13)
        Me.PicChil1.Name = "PicChil1"
        Me.PicChil1.Size = New System.Drawing.Size(164, 56)
        Me.PicChil1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil1.TabIndex = 1
        Me.PicChil1.TabStop = False
        '
        'PicChil2
        '
        Me.PicChil2.Image = CType(resources.GetObject("PicChil2.Image"), System.Drawing.Image)
        Me.PicChil2.Location = New System.Drawing.Point(176, 13)
        Me.PicChil2.Name = "PicChil2"
        Me.PicChil2.Size = New System.Drawing.Size(164, 56)
        Me.PicChil2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil2.TabIndex = 2
        Me.PicChil2.TabStop = False
        '
        'PicChil3
        '
        Me.PicChil3.Image = CType(resources.GetObject("PicChil3.Image"), System.Drawing.Image)
        Me.PicChil3.Location = New System.Drawing.Point(346, 13)
        Me.PicChil3.Name = "PicChil3"
        Me.PicChil3.Size = New System.Drawing.Size(164, 56)
        Me.PicChil3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil3.TabIndex = 3
        Me.PicChil3.TabStop = False
        '
        'PicChil4
        '
        Me.PicChil4.Image = CType(resources.GetObject("PicChil4.Image"), System.Drawing.Image)
        Me.PicChil4.Location = New System.Drawing.Point(516, 13)
        Me.PicChil4.Name = "PicChil4"
        Me.PicChil4.Size = New System.Drawing.Size(164, 56)
        Me.PicChil4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil4.TabIndex = 4
        Me.PicChil4.TabStop = False
        '
        'PicChil5
        '
        Me.PicChil5.Image = CType(resources.GetObject("PicChil5.Image"), System.Drawing.Image)
        Me.PicChil5.Location = New System.Drawing.Point(686, 13)
        Me.PicChil5.Name = "PicChil5"
        Me.PicChil5.Size = New System.Drawing.Size(164, 56)
        Me.PicChil5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil5.TabIndex = 5
        Me.PicChil5.TabStop = False
        '
        'PicChil6
        '
        Me.PicChil6.Image = CType(resources.GetObject("PicChil6.Image"), System.Drawing.Image)
        Me.PicChil6.Location = New System.Drawing.Point(6, 75)
        Me.PicChil6.Name = "PicChil6"
        Me.PicChil6.Size = New System.Drawing.Size(164, 56)
        Me.PicChil6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil6.TabIndex = 6
        Me.PicChil6.TabStop = False
        '
        'PicChil7
        '
        Me.PicChil7.Image = CType(resources.GetObject("PicChil7.Image"), System.Drawing.Image)
        Me.PicChil7.Location = New System.Drawing.Point(176, 75)
        Me.PicChil7.Name = "PicChil7"
        Me.PicChil7.Size = New System.Drawing.Size(164, 56)
        Me.PicChil7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil7.TabIndex = 7
        Me.PicChil7.TabStop = False
        '
        'PicChil8
        '
        Me.PicChil8.Image = CType(resources.GetObject("PicChil8.Image"), System.Drawing.Image)
        Me.PicChil8.Location = New System.Drawing.Point(346, 75)
        Me.PicChil8.Name = "PicChil8"
        Me.PicChil8.Size = New System.Drawing.Size(164, 56)
        Me.PicChil8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil8.TabIndex = 8
        Me.PicChil8.TabStop = False
        '
        'PicChil9
        '
        Me.PicChil9.Image = CType(resources.GetObject("PicChil9.Image"), System.Drawing.Image)
        Me.PicChil9.Location = New System.Drawing.Point(516, 75)
        Me.PicChil9.Name = "PicChil9"
        Me.PicChil9.Size = New System.Drawing.Size(164, 56)
        Me.PicChil9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil9.TabIndex = 9
        Me.PicChil9.TabStop = False
        '
        'PicEndo9
        '
        Me.PicEndo9.Image = CType(resources.GetObject("PicEndo9.Image"), System.Drawing.Image)
        Me.PicEndo9.Location = New System.Drawing.Point(338, 75)
        Me.PicEndo9.Name = "PicEndo9"
        Me.PicEndo9.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo9.TabIndex = 19
        Me.PicEndo9.TabStop = False
        '
        'PicEndo8
        '
        Me.PicEndo8.Image = CType(resources.GetObject("PicEndo8.Image"), System.Drawing.Image)
        Me.PicEndo8.Location = New System.Drawing.Point(168, 75)
        Me.PicEndo8.Name = "PicEndo8"
        Me.PicEndo8.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo8.TabIndex = 18
        Me.PicEndo8.TabStop = False
        '
        'PicEndo7
        '
        Me.PicEndo7.Image = CType(resources.GetObject("PicEndo7.Image"), System.Drawing.Image)
        Me.PicEndo7.Location = New System.Drawing.Point(1, 75)
        Me.PicEndo7.Name = "PicEndo7"
        Me.PicEndo7.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo7.TabIndex = 17
        Me.PicEndo7.TabStop = False
        '
        'PicEndo6
        '
        Me.PicEndo6.Image = CType(resources.GetObject("PicEndo6.Image"), System.Drawing.Image)
        Me.PicEndo6.Location = New System.Drawing.Point(848, 13)
        Me.PicEndo6.Name = "PicEndo6"
        Me.PicEndo6.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo6.TabIndex = 16
        Me.PicEndo6.TabStop = False
        '
        'PicEndo5
        '
        Me.PicEndo5.Image = CType(resources.GetObject("PicEndo5.Image"), System.Drawing.Image)
        Me.PicEndo5.Location = New System.Drawing.Point(678, 13)
        Me.PicEndo5.Name = "PicEndo5"
        Me.PicEndo5.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo5.TabIndex = 15
        Me.PicEndo5.TabStop = False
        '
        'PicEndo4
        '
        Me.PicEndo4.Image = CType(resources.GetObject("PicEndo4.Image"), System.Drawing.Image)
        Me.PicEndo4.Location = New System.Drawing.Point(508, 13)
        Me.PicEndo4.Name = "PicEndo4"
        Me.PicEndo4.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo4.TabIndex = 14
        Me.PicEndo4.TabStop = False
        '
        'PicEndo3
        '
        Me.PicEndo3.Image = CType(resources.GetObject("PicEndo3.Image"), System.Drawing.Image)
        Me.PicEndo3.Location = New System.Drawing.Point(338, 13)
        Me.PicEndo3.Name = "PicEndo3"
        Me.PicEndo3.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo3.TabIndex = 13
        Me.PicEndo3.TabStop = False
        '
        'PicEndo2
        '
        Me.PicEndo2.Image = CType(resources.GetObject("PicEndo2.Image"), System.Drawing.Image)
        Me.PicEndo2.Location = New System.Drawing.Point(168, 13)
        Me.PicEndo2.Name = "PicEndo2"
        Me.PicEndo2.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo2.TabIndex = 12
        Me.PicEndo2.TabStop = False
        '
        'PicEndo1
        '
        Me.PicEndo1.Image = CType(resources.GetObject("PicEndo1.Image"), System.Drawing.Image)
        Me.PicEndo1.Location = New System.Drawing.Point(-1, 13)
        Me.PicEndo1.Name = "PicEndo1"
        Me.PicEndo1.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo1.TabIndex = 11
        Me.PicEndo1.TabStop = False
        '
        'PicChil10
        '
        Me.PicChil10.Image = CType(resources.GetObject("PicChil10.Image"), System.Drawing.Image)
        Me.PicChil10.Location = New System.Drawing.Point(686, 75)
        Me.PicChil10.Name = "PicChil10"
        Me.PicChil10.Size = New System.Drawing.Size(164, 56)
        Me.PicChil10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicChil10.TabIndex = 10
        Me.PicChil10.TabStop = False
        '
        'PicMoney4
        '
        Me.PicMoney4.Image = CType(resources.GetObject("PicMoney4.Image"), System.Drawing.Image)
        Me.PicMoney4.Location = New System.Drawing.Point(507, 19)
        Me.PicMoney4.Name = "PicMoney4"
        Me.PicMoney4.Size = New System.Drawing.Size(164, 56)
        Me.PicMoney4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMoney4.TabIndex = 29
        Me.PicMoney4.TabStop = False
        '
        'PicMoney3
        '
        Me.PicMoney3.Image = CType(resources.GetObject("PicMoney3.Image"), System.Drawing.Image)
        Me.PicMoney3.Location = New System.Drawing.Point(337, 19)
        Me.PicMoney3.Name = "PicMoney3"
        Me.PicMoney3.Size = New System.Drawing.Size(164, 56)
        Me.PicMoney3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMoney3.TabIndex = 28
        Me.PicMoney3.TabStop = False
        '
        'PicMoney2
        '
        Me.PicMoney2.Image = CType(resources.GetObject("PicMoney2.Image"), System.Drawing.Image)
        Me.PicMoney2.Location = New System.Drawing.Point(167, 19)
        Me.PicMoney2.Name = "PicMoney2"
        Me.PicMoney2.Size = New System.Drawing.Size(164, 56)
        Me.PicMoney2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMoney2.TabIndex = 27
        Me.PicMoney2.TabStop = False
        '
        'PicMoney1
        '
        Me.PicMoney1.Image = CType(resources.GetObject("PicMoney1.Image"), System.Drawing.Image)
        Me.PicMoney1.Location = New System.Drawing.Point(-1, 19)
        Me.PicMoney1.Name = "PicMoney1"
        Me.PicMoney1.Size = New System.Drawing.Size(164, 56)
        Me.PicMoney1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMoney1.TabIndex = 26
        Me.PicMoney1.TabStop = False
        '
        'PicEndo15
        '
        Me.PicEndo15.Image = CType(resources.GetObject("PicEndo15.Image"), System.Drawing.Image)
        Me.PicEndo15.Location = New System.Drawing.Point(338, 137)
        Me.PicEndo15.Name = "PicEndo15"
        Me.PicEndo15.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo15.TabIndex = 25
        Me.PicEndo15.TabStop = False
        '
        'PicEndo14
        '
        Me.PicEndo14.Image = CType(resources.GetObject("PicEndo14.Image"), System.Drawing.Image)
        Me.PicEndo14.Location = New System.Drawing.Point(168, 137)
        Me.PicEndo14.Name = "PicEndo14"
        Me.PicEndo14.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo14.TabIndex = 24
        Me.PicEndo14.TabStop = False
        '
        'PicEndo13
        '
        Me.PicEndo13.Image = CType(resources.GetObject("PicEndo13.Image"), System.Drawing.Image)
        Me.PicEndo13.Location = New System.Drawing.Point(1, 137)
        Me.PicEndo13.Name = "PicEndo13"
        Me.PicEndo13.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo13.TabIndex = 23
        Me.PicEndo13.TabStop = False
        '
        'PicEndo12
        '
        Me.PicEndo12.Image = CType(resources.GetObject("PicEndo12.Image"), System.Drawing.Image)
        Me.PicEndo12.Location = New System.Drawing.Point(849, 75)
        Me.PicEndo12.Name = "PicEndo12"
        Me.PicEndo12.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo12.TabIndex = 22
        Me.PicEndo12.TabStop = False
        '
        'PicEndo11
        '
        Me.PicEndo11.Image = CType(resources.GetObject("PicEndo11.Image"), System.Drawing.Image)
        Me.PicEndo11.Location = New System.Drawing.Point(678, 75)
        Me.PicEndo11.Name = "PicEndo11"
        Me.PicEndo11.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo11.TabIndex = 21
        Me.PicEndo11.TabStop = False
        '
        'PicEndo10
        '
        Me.PicEndo10.Image = CType(resources.GetObject("PicEndo10.Image"), System.Drawing.Image)
        Me.PicEndo10.Location = New System.Drawing.Point(508, 75)
        Me.PicEndo10.Name = "PicEndo10"
        Me.PicEndo10.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo10.TabIndex = 20
        Me.PicEndo10.TabStop = False
        '
        'PicWhole2
        '
        Me.PicWhole2.Image = CType(resources.GetObject("PicWhole2.Image"), System.Drawing.Image)
        Me.PicWhole2.Location = New System.Drawing.Point(167, 19)
        Me.PicWhole2.Name = "PicWhole2"
        Me.PicWhole2.Size = New System.Drawing.Size(164, 56)
        Me.PicWhole2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWhole2.TabIndex = 34
        Me.PicWhole2.TabStop = False
        '
        'PicWhole1
        '
        Me.PicWhole1.Image = CType(resources.GetObject("PicWhole1.Image"), System.Drawing.Image)
        Me.PicWhole1.Location = New System.Drawing.Point(-3, 15)
        Me.PicWhole1.Name = "PicWhole1"
        Me.PicWhole1.Size = New System.Drawing.Size(164, 56)
        Me.PicWhole1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicWhole1.TabIndex = 33
        Me.PicWhole1.TabStop = False
        '
        'PicTerm2
        '
        Me.PicTerm2.Image = CType(resources.GetObject("PicTerm2.Image"), System.Drawing.Image)
        Me.PicTerm2.Location = New System.Drawing.Point(168, 19)
        Me.PicTerm2.Name = "PicTerm2"
        Me.PicTerm2.Size = New System.Drawing.Size(164, 56)
        Me.PicTerm2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTerm2.TabIndex = 32
        Me.PicTerm2.TabStop = False
        '
        'PicTerm1
        '
        Me.PicTerm1.Image = CType(resources.GetObject("PicTerm1.Image"), System.Drawing.Image)
        Me.PicTerm1.Location = New System.Drawing.Point(1, 19)
        Me.PicTerm1.Name = "PicTerm1"
        Me.PicTerm1.Size = New System.Drawing.Size(164, 56)
        Me.PicTerm1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTerm1.TabIndex = 31
        Me.PicTerm1.TabStop = False
        '
        'PicMoney5
        '
        Me.PicMoney5.Image = CType(resources.GetObject("PicMoney5.Image"), System.Drawing.Image)
        Me.PicMoney5.Location = New System.Drawing.Point(677, 19)
        Me.PicMoney5.Name = "PicMoney5"
        Me.PicMoney5.Size = New System.Drawing.Size(164, 56)
        Me.PicMoney5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMoney5.TabIndex = 30
        Me.PicMoney5.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(767, 150)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(552, 138)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(42, 55)
        Me.WebBrowser1.TabIndex = 51
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(868, 156)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox1.TabIndex = 52
        Me.CheckBox1.Text = "English"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.PicChil1)
        Me.GroupBox1.Controls.Add(Me.PicChil2)
        Me.GroupBox1.Controls.Add(Me.PicChil3)
        Me.GroupBox1.Controls.Add(Me.PicChil4)
        Me.GroupBox1.Controls.Add(Me.PicChil5)
        Me.GroupBox1.Controls.Add(Me.PicChil6)
        Me.GroupBox1.Controls.Add(Me.PicChil7)
        Me.GroupBox1.Controls.Add(Me.PicChil8)
        Me.GroupBox1.Controls.Add(Me.PicChil9)
        Me.GroupBox1.Controls.Add(Me.PicChil10)
        Me.GroupBox1.Location = New System.Drawing.Point(-3, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(860, 143)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Children Plans"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Controls.Add(Me.PiclicLogo)
        Me.GroupBox2.Controls.Add(Me.picNewHeader)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.picBharti)
        Me.GroupBox2.Controls.Add(Me.PicEndo1)
        Me.GroupBox2.Controls.Add(Me.PicEndo2)
        Me.GroupBox2.Controls.Add(Me.PicEndo3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.PicCover)
        Me.GroupBox2.Controls.Add(Me.PicEndo4)
        Me.GroupBox2.Controls.Add(Me.PicEndo5)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.PicEndo6)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.PicEndo7)
        Me.GroupBox2.Controls.Add(Me.PicEndo8)
        Me.GroupBox2.Controls.Add(Me.PicEndo9)
        Me.GroupBox2.Controls.Add(Me.PicEndo10)
        Me.GroupBox2.Controls.Add(Me.WebBrowser1)
        Me.GroupBox2.Controls.Add(Me.PicEndo11)
        Me.GroupBox2.Controls.Add(Me.PicEndo12)
        Me.GroupBox2.Controls.Add(Me.PicEndo13)
        Me.GroupBox2.Controls.Add(Me.PicEndo14)
        Me.GroupBox2.Controls.Add(Me.PicEndo15)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 138)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1022, 205)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Endowment Plans"
        '
        'PiclicLogo
        '
        Me.PiclicLogo.Image = CType(resources.GetObject("PiclicLogo.Image"), System.Drawing.Image)
        Me.PiclicLogo.Location = New System.Drawing.Point(889, 138)
        Me.PiclicLogo.Name = "PiclicLogo"
        Me.PiclicLogo.Size = New System.Drawing.Size(100, 50)
        Me.PiclicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PiclicLogo.TabIndex = 64
        Me.PiclicLogo.TabStop = False
        '
        'picNewHeader
        '
        Me.picNewHeader.Image = CType(resources.GetObject("picNewHeader.Image"), System.Drawing.Image)
        Me.picNewHeader.Location = New System.Drawing.Point(686, 179)
        Me.picNewHeader.Name = "picNewHeader"
        Me.picNewHeader.Size = New System.Drawing.Size(100, 20)
        Me.picNewHeader.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picNewHeader.TabIndex = 62
        Me.picNewHeader.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(429, 74)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(164, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 61
        Me.PictureBox1.TabStop = False
        '
        'picBharti
        '
        Me.picBharti.Image = CType(resources.GetObject("picBharti.Image"), System.Drawing.Image)
        Me.picBharti.Location = New System.Drawing.Point(456, 117)
        Me.picBharti.Name = "picBharti"
        Me.picBharti.Size = New System.Drawing.Size(164, 56)
        Me.picBharti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBharti.TabIndex = 60
        Me.picBharti.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(684, 150)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 58
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PicCover
        '
        Me.PicCover.Image = CType(resources.GetObject("PicCover.Image"), System.Drawing.Image)
        Me.PicCover.Location = New System.Drawing.Point(626, 138)
        Me.PicCover.Name = "PicCover"
        Me.PicCover.Size = New System.Drawing.Size(46, 58)
        Me.PicCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCover.TabIndex = 59
        Me.PicCover.TabStop = False
        '
        'PicNewCover
        '
        Me.PicNewCover.Image = CType(resources.GetObject("PicNewCover.Image"), System.Drawing.Image)
        Me.PicNewCover.Location = New System.Drawing.Point(1151, 151)
        Me.PicNewCover.Name = "PicNewCover"
        Me.PicNewCover.Size = New System.Drawing.Size(125, 145)
        Me.PicNewCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicNewCover.TabIndex = 63
        Me.PicNewCover.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Aquamarine
        Me.GroupBox3.Controls.Add(Me.jeevanShanti)
        Me.GroupBox3.Controls.Add(Me.PicJeevanArogya)
        Me.GroupBox3.Controls.Add(Me.PicMoney1)
        Me.GroupBox3.Controls.Add(Me.PicMoney2)
        Me.GroupBox3.Controls.Add(Me.PicMoney3)
        Me.GroupBox3.Controls.Add(Me.PicMoney4)
        Me.GroupBox3.Controls.Add(Me.PicMoney5)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 337)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1021, 83)
        Me.GroupBox3.TabIndex = 55
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Money Back Plans"
        '
        'PicJeevanArogya
        '
        Me.PicJeevanArogya.Image = CType(resources.GetObject("PicJeevanArogya.Image"), System.Drawing.Image)
        Me.PicJeevanArogya.Location = New System.Drawing.Point(853, 21)
        Me.PicJeevanArogya.Name = "PicJeevanArogya"
        Me.PicJeevanArogya.Size = New System.Drawing.Size(164, 56)
        Me.PicJeevanArogya.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJeevanArogya.TabIndex = 31
        Me.PicJeevanArogya.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.PicTerm1)
        Me.GroupBox4.Controls.Add(Me.PicTerm2)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 415)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(335, 84)
        Me.GroupBox4.TabIndex = 56
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Term Plans"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Teal
        Me.GroupBox5.Controls.Add(Me.PicWhole1)
        Me.GroupBox5.Controls.Add(Me.PicWhole2)
        Me.GroupBox5.Location = New System.Drawing.Point(344, 415)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(338, 84)
        Me.GroupBox5.TabIndex = 57
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Whole Life Plans"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.PaleVioletRed
        Me.GroupBox6.Controls.Add(Me.PicMix13)
        Me.GroupBox6.Controls.Add(Me.PicMix12)
        Me.GroupBox6.Controls.Add(Me.PicMix11)
        Me.GroupBox6.Controls.Add(Me.PicMix10)
        Me.GroupBox6.Controls.Add(Me.PicMix9)
        Me.GroupBox6.Controls.Add(Me.PicMix7)
        Me.GroupBox6.Controls.Add(Me.PicMix8)
        Me.GroupBox6.Controls.Add(Me.PicMix6)
        Me.GroupBox6.Controls.Add(Me.PicMix5)
        Me.GroupBox6.Controls.Add(Me.PicMix4)
        Me.GroupBox6.Controls.Add(Me.PicMix3)
        Me.GroupBox6.Controls.Add(Me.PicMix1)
        Me.GroupBox6.Controls.Add(Me.PicMix2)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 499)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1030, 157)
        Me.GroupBox6.TabIndex = 58
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Mix Plans"
        '
        'PicMix13
        '
        Me.PicMix13.Image = CType(resources.GetObject("PicMix13.Image"), System.Drawing.Image)
        Me.PicMix13.Location = New System.Drawing.Point(-1, 145)
        Me.PicMix13.Name = "PicMix13"
        Me.PicMix13.Size = New System.Drawing.Size(164, 56)
        Me.PicMix13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix13.TabIndex = 45
        Me.PicMix13.TabStop = False
        '
        'PicMix12
        '
        Me.PicMix12.Image = CType(resources.GetObject("PicMix12.Image"), System.Drawing.Image)
        Me.PicMix12.Location = New System.Drawing.Point(853, 83)
        Me.PicMix12.Name = "PicMix12"
        Me.PicMix12.Size = New System.Drawing.Size(164, 56)
        Me.PicMix12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix12.TabIndex = 44
        Me.PicMix12.TabStop = False
        '
        'PicMix11
        '
        Me.PicMix11.Image = CType(resources.GetObject("PicMix11.Image"), System.Drawing.Image)
        Me.PicMix11.Location = New System.Drawing.Point(685, 83)
        Me.PicMix11.Name = "PicMix11"
        Me.PicMix11.Size = New System.Drawing.Size(164, 56)
        Me.PicMix11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix11.TabIndex = 43
        Me.PicMix11.TabStop = False
        '
        'PicMix10
        '
        Me.PicMix10.Image = CType(resources.GetObject("PicMix10.Image"), System.Drawing.Image)
        Me.PicMix10.Location = New System.Drawing.Point(513, 83)
        Me.PicMix10.Name = "PicMix10"
        Me.PicMix10.Size = New System.Drawing.Size(164, 56)
        Me.PicMix10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix10.TabIndex = 42
        Me.PicMix10.TabStop = False
        '
        'PicMix9
        '
        Me.PicMix9.Image = CType(resources.GetObject("PicMix9.Image"), System.Drawing.Image)
        Me.PicMix9.Location = New System.Drawing.Point(340, 83)
        Me.PicMix9.Name = "PicMix9"
        Me.PicMix9.Size = New System.Drawing.Size(164, 56)
        Me.PicMix9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix9.TabIndex = 41
        Me.PicMix9.TabStop = False
        '
        'PicMix7
        '
        Me.PicMix7.Image = CType(resources.GetObject("PicMix7.Image"), System.Drawing.Image)
        Me.PicMix7.Location = New System.Drawing.Point(-1, 83)
        Me.PicMix7.Name = "PicMix7"
        Me.PicMix7.Size = New System.Drawing.Size(164, 56)
        Me.PicMix7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix7.TabIndex = 39
        Me.PicMix7.TabStop = False
        '
        'PicMix8
        '
        Me.PicMix8.Image = CType(resources.GetObject("PicMix8.Image"), System.Drawing.Image)
        Me.PicMix8.Location = New System.Drawing.Point(169, 84)
        Me.PicMix8.Name = "PicMix8"
        Me.PicMix8.Size = New System.Drawing.Size(164, 56)
        Me.PicMix8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix8.TabIndex = 40
        Me.PicMix8.TabStop = False
        '
        'PicMix6
        '
        Me.PicMix6.Image = CType(resources.GetObject("PicMix6.Image"), System.Drawing.Image)
        Me.PicMix6.Location = New System.Drawing.Point(851, 18)
        Me.PicMix6.Name = "PicMix6"
        Me.PicMix6.Size = New System.Drawing.Size(164, 56)
        Me.PicMix6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix6.TabIndex = 38
        Me.PicMix6.TabStop = False
        '
        'PicMix5
        '
        Me.PicMix5.Image = CType(resources.GetObject("PicMix5.Image"), System.Drawing.Image)
        Me.PicMix5.Location = New System.Drawing.Point(683, 18)
        Me.PicMix5.Name = "PicMix5"
        Me.PicMix5.Size = New System.Drawing.Size(164, 56)
        Me.PicMix5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix5.TabIndex = 37
        Me.PicMix5.TabStop = False
        '
        'PicMix4
        '
        Me.PicMix4.Image = CType(resources.GetObject("PicMix4.Image"), System.Drawing.Image)
        Me.PicMix4.Location = New System.Drawing.Point(511, 18)
        Me.PicMix4.Name = "PicMix4"
        Me.PicMix4.Size = New System.Drawing.Size(164, 56)
        Me.PicMix4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix4.TabIndex = 36
        Me.PicMix4.TabStop = False
        '
        'PicMix3
        '
        Me.PicMix3.Image = CType(resources.GetObject("PicMix3.Image"), System.Drawing.Image)
        Me.PicMix3.Location = New System.Drawing.Point(338, 18)
        Me.PicMix3.Name = "PicMix3"
        Me.PicMix3.Size = New System.Drawing.Size(164, 56)
        Me.PicMix3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix3.TabIndex = 35
        Me.PicMix3.TabStop = False
        '
        'PicMix1
        '
        Me.PicMix1.Image = CType(resources.GetObject("PicMix1.Image"), System.Drawing.Image)
        Me.PicMix1.Location = New System.Drawing.Point(-3, 18)
        Me.PicMix1.Name = "PicMix1"
        Me.PicMix1.Size = New System.Drawing.Size(164, 56)
        Me.PicMix1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix1.TabIndex = 33
        Me.PicMix1.TabStop = False
        '
        'PicMix2
        '
        Me.PicMix2.Image = CType(resources.GetObject("PicMix2.Image"), System.Drawing.Image)
        Me.PicMix2.Location = New System.Drawing.Point(167, 19)
        Me.PicMix2.Name = "PicMix2"
        Me.PicMix2.Size = New System.Drawing.Size(164, 56)
        Me.PicMix2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMix2.TabIndex = 34
        Me.PicMix2.TabStop = False
        '
        'PicCoverPage2
        '
        Me.PicCoverPage2.Image = CType(resources.GetObject("PicCoverPage2.Image"), System.Drawing.Image)
        Me.PicCoverPage2.Location = New System.Drawing.Point(965, 12)
        Me.PicCoverPage2.Name = "PicCoverPage2"
        Me.PicCoverPage2.Size = New System.Drawing.Size(96, 104)
        Me.PicCoverPage2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCoverPage2.TabIndex = 60
        Me.PicCoverPage2.TabStop = False
        '
        'PicCoverPage333
        '
        Me.PicCoverPage333.Image = CType(resources.GetObject("PicCoverPage333.Image"), System.Drawing.Image)
        Me.PicCoverPage333.Location = New System.Drawing.Point(691, 418)
        Me.PicCoverPage333.Name = "PicCoverPage333"
        Me.PicCoverPage333.Size = New System.Drawing.Size(85, 66)
        Me.PicCoverPage333.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCoverPage333.TabIndex = 61
        Me.PicCoverPage333.TabStop = False
        '
        'PicMain1
        '
        Me.PicMain1.Image = CType(resources.GetObject("PicMain1.Image"), System.Drawing.Image)
        Me.PicMain1.Location = New System.Drawing.Point(1033, 231)
        Me.PicMain1.Name = "PicMain1"
        Me.PicMain1.Size = New System.Drawing.Size(85, 87)
        Me.PicMain1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMain1.TabIndex = 62
        Me.PicMain1.TabStop = False
        '
        'PicMain2
        '
        Me.PicMain2.Image = CType(resources.GetObject("PicMain2.Image"), System.Drawing.Image)
        Me.PicMain2.Location = New System.Drawing.Point(1033, 333)
        Me.PicMain2.Name = "PicMain2"
        Me.PicMain2.Size = New System.Drawing.Size(85, 87)
        Me.PicMain2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMain2.TabIndex = 63
        Me.PicMain2.TabStop = False
        '
        'PicMain3
        '
        Me.PicMain3.Image = CType(resources.GetObject("PicMain3.Image"), System.Drawing.Image)
        Me.PicMain3.Location = New System.Drawing.Point(1033, 426)
        Me.PicMain3.Name = "PicMain3"
        Me.PicMain3.Size = New System.Drawing.Size(85, 87)
        Me.PicMain3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMain3.TabIndex = 64
        Me.PicMain3.TabStop = False
        '
        'PicMain4
        '
        Me.PicMain4.Image = CType(resources.GetObject("PicMain4.Image"), System.Drawing.Image)
        Me.PicMain4.Location = New System.Drawing.Point(1037, 519)
        Me.PicMain4.Name = "PicMain4"
        Me.PicMain4.Size = New System.Drawing.Size(85, 87)
        Me.PicMain4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMain4.TabIndex = 65
        Me.PicMain4.TabStop = False
        '
        'PicCoverPage1
        '
        Me.PicCoverPage1.Image = CType(resources.GetObject("PicCoverPage1.Image"), System.Drawing.Image)
        Me.PicCoverPage1.Location = New System.Drawing.Point(863, 12)
        Me.PicCoverPage1.Name = "PicCoverPage1"
        Me.PicCoverPage1.Size = New System.Drawing.Size(96, 104)
        Me.PicCoverPage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCoverPage1.TabIndex = 66
        Me.PicCoverPage1.TabStop = False
        '
        'PicCoverPage3
        '
        Me.PicCoverPage3.Image = CType(resources.GetObject("PicCoverPage3.Image"), System.Drawing.Image)
        Me.PicCoverPage3.Location = New System.Drawing.Point(1067, 14)
        Me.PicCoverPage3.Name = "PicCoverPage3"
        Me.PicCoverPage3.Size = New System.Drawing.Size(96, 104)
        Me.PicCoverPage3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCoverPage3.TabIndex = 67
        Me.PicCoverPage3.TabStop = False
        '
        'R1
        '
        Me.R1.Image = CType(resources.GetObject("R1.Image"), System.Drawing.Image)
        Me.R1.Location = New System.Drawing.Point(818, 424)
        Me.R1.Name = "R1"
        Me.R1.Size = New System.Drawing.Size(85, 66)
        Me.R1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.R1.TabIndex = 68
        Me.R1.TabStop = False
        '
        'R2
        '
        Me.R2.Image = CType(resources.GetObject("R2.Image"), System.Drawing.Image)
        Me.R2.Location = New System.Drawing.Point(909, 420)
        Me.R2.Name = "R2"
        Me.R2.Size = New System.Drawing.Size(85, 66)
        Me.R2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.R2.TabIndex = 69
        Me.R2.TabStop = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1177, 356)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 70
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1188, 323)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 71
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'PicEndo16
        '
        Me.PicEndo16.Image = CType(resources.GetObject("PicEndo16.Image"), System.Drawing.Image)
        Me.PicEndo16.Location = New System.Drawing.Point(1145, 76)
        Me.PicEndo16.Name = "PicEndo16"
        Me.PicEndo16.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo16.TabIndex = 65
        Me.PicEndo16.TabStop = False
        '
        'PicEndo17
        '
        Me.PicEndo17.Image = CType(resources.GetObject("PicEndo17.Image"), System.Drawing.Image)
        Me.PicEndo17.Location = New System.Drawing.Point(1145, 380)
        Me.PicEndo17.Name = "PicEndo17"
        Me.PicEndo17.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo17.TabIndex = 72
        Me.PicEndo17.TabStop = False
        '
        'PicEndo18
        '
        Me.PicEndo18.Image = CType(resources.GetObject("PicEndo18.Image"), System.Drawing.Image)
        Me.PicEndo18.Location = New System.Drawing.Point(1145, 434)
        Me.PicEndo18.Name = "PicEndo18"
        Me.PicEndo18.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo18.TabIndex = 73
        Me.PicEndo18.TabStop = False
        '
        'PicEndo19
        '
        Me.PicEndo19.Image = CType(resources.GetObject("PicEndo19.Image"), System.Drawing.Image)
        Me.PicEndo19.Location = New System.Drawing.Point(1136, 288)
        Me.PicEndo19.Name = "PicEndo19"
        Me.PicEndo19.Size = New System.Drawing.Size(164, 56)
        Me.PicEndo19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicEndo19.TabIndex = 74
        Me.PicEndo19.TabStop = False
        '
        'jeevanShanti
        '
        Me.jeevanShanti.Image = CType(resources.GetObject("jeevanShanti.Image"), System.Drawing.Image)
        Me.jeevanShanti.Location = New System.Drawing.Point(704, 0)
        Me.jeevanShanti.Name = "jeevanShanti"
        Me.jeevanShanti.Size = New System.Drawing.Size(164, 56)
        Me.jeevanShanti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.jeevanShanti.TabIndex = 65
        Me.jeevanShanti.TabStop = False
        '
        'images
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 493)
        Me.Controls.Add(Me.PicEndo19)
        Me.Controls.Add(Me.PicEndo18)
        Me.Controls.Add(Me.PicEndo17)
        Me.Controls.Add(Me.PicEndo16)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.R2)
        Me.Controls.Add(Me.PicNewCover)
        Me.Controls.Add(Me.R1)
        Me.Controls.Add(Me.PicCoverPage3)
        Me.Controls.Add(Me.PicCoverPage1)
        Me.Controls.Add(Me.PicMain4)
        Me.Controls.Add(Me.PicMain3)
        Me.Controls.Add(Me.PicMain2)
        Me.Controls.Add(Me.PicMain1)
        Me.Controls.Add(Me.PicCoverPage333)
        Me.Controls.Add(Me.PicCoverPage2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.PicMain)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "images"
        Me.Text = "images"
        CType(Me.PicMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicChil10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMoney4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMoney3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMoney2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMoney1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicWhole2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicWhole1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTerm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicTerm1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMoney5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PiclicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNewHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBharti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNewCover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.PicJeevanArogya, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.PicMix13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMix2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCoverPage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCoverPage333, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMain1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMain2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMain3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicMain4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCoverPage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCoverPage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicEndo19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jeevanShanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
