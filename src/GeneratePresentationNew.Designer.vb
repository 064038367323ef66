<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeneratePresentationNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GeneratePresentationNew))
        Me.DataGridViewTextBoxColumn60 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.PicCover = New System.Windows.Forms.PictureBox()
        Me.DataGridViewTextBoxColumn56 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn57 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn58 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn59 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn55 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn54 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn53 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn61 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NewPlanName = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Acopy = New System.Windows.Forms.CheckBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GDComboAgencyCode = New System.Windows.Forms.ComboBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.btnCompose = New System.Windows.Forms.Button()
        Me.LblPlanType = New System.Windows.Forms.Label()
        Me.PicPDF = New System.Windows.Forms.PictureBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Column13 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Namelbl = New System.Windows.Forms.Label()
        Me.Tsalb = New System.Windows.Forms.Label()
        Me.TYlb = New System.Windows.Forms.Label()
        Me.THlb = New System.Windows.Forms.Label()
        Me.TQlb = New System.Windows.Forms.Label()
        Me.TMlb = New System.Windows.Forms.Label()
        Me.TSlb = New System.Windows.Forms.Label()
        Me.lblNmae = New System.Windows.Forms.Label()
        Me.lblage = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AxAcroPDF1 = New AxAcroPDFLib.AxAcroPDF()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.logos = New System.Windows.Forms.PictureBox()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn60
        '
        Me.DataGridViewTextBoxColumn60.HeaderText = "Loan Value"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(25, 57)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(842, 677)
        Me.WebBrowser1.TabIndex = 648
        '
        'PicCover
        '
        Me.PicCover.BackColor = System.Drawing.Color.White
        Me.PicCover.Location = New System.Drawing.Point(7, 5)
        Me.PicCover.Name = "PicCover"
        Me.PicCover.Size = New System.Drawing.Size(10, 10)
        Me.PicCover.TabIndex = 647
        Me.PicCover.TabStop = False
        '
        'DataGridViewTextBoxColumn56
        '
        Me.DataGridViewTextBoxColumn56.HeaderText = "Premium"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        '
        'DataGridViewTextBoxColumn57
        '
        Me.DataGridViewTextBoxColumn57.HeaderText = "Tax"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        '
        'DataGridViewTextBoxColumn58
        '
        Me.DataGridViewTextBoxColumn58.HeaderText = "Total Premium"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        '
        'DataGridViewTextBoxColumn59
        '
        Me.DataGridViewTextBoxColumn59.HeaderText = "Surrender Value"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        '
        'DataGridViewTextBoxColumn55
        '
        Me.DataGridViewTextBoxColumn55.HeaderText = "Accidental"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        '
        'DataGridViewTextBoxColumn54
        '
        Me.DataGridViewTextBoxColumn54.HeaderText = "Natural"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61})
        Me.DataGridView1.Location = New System.Drawing.Point(709, 314)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(183, 113)
        Me.DataGridView1.TabIndex = 656
        Me.DataGridView1.Visible = False
        '
        'DataGridViewTextBoxColumn52
        '
        Me.DataGridViewTextBoxColumn52.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        '
        'DataGridViewTextBoxColumn53
        '
        Me.DataGridViewTextBoxColumn53.HeaderText = "Age"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        '
        'DataGridViewTextBoxColumn61
        '
        Me.DataGridViewTextBoxColumn61.HeaderText = "Maturity"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        '
        'NewPlanName
        '
        Me.NewPlanName.FormattingEnabled = True
        Me.NewPlanName.Items.AddRange(New Object() {"Perfect Pension", "Money hi Money", "Child Education", "Jeevan Bahar", "Maha Anand", "Saral Bachat", "Vidhya Shree", "189-Jeevan Seltavex VI", "814-New Endowment", "815-New Jeevan Anand", "816-New Bima Bachat", "817-Single Premium Endowment", "818-New Jeevan Nidhi", "820-New Money Back Plan-20", "821-New Money Back Plan-25", "822-Anmol Jeevan - II", "823-Amulya Jeevan - II"})
        Me.NewPlanName.Location = New System.Drawing.Point(769, 14)
        Me.NewPlanName.Margin = New System.Windows.Forms.Padding(2)
        Me.NewPlanName.Name = "NewPlanName"
        Me.NewPlanName.Size = New System.Drawing.Size(221, 21)
        Me.NewPlanName.TabIndex = 652
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(531, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(147, 30)
        Me.Button3.TabIndex = 650
        Me.Button3.Text = "Show Presentation"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(382, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 28)
        Me.Button2.TabIndex = 649
        Me.Button2.Text = "Change Image"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Maroon
        Me.CheckBox1.Location = New System.Drawing.Point(248, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 19)
        Me.CheckBox1.TabIndex = 646
        Me.CheckBox1.Text = "Surrender Value"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Acopy
        '
        Me.Acopy.AutoSize = True
        Me.Acopy.BackColor = System.Drawing.Color.Transparent
        Me.Acopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acopy.ForeColor = System.Drawing.Color.Maroon
        Me.Acopy.Location = New System.Drawing.Point(248, 19)
        Me.Acopy.Name = "Acopy"
        Me.Acopy.Size = New System.Drawing.Size(97, 19)
        Me.Acopy.TabIndex = 645
        Me.Acopy.Text = "Agent Copy"
        Me.Acopy.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Maroon
        Me.RadioButton2.Location = New System.Drawing.Point(761, 187)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(136, 19)
        Me.RadioButton2.TabIndex = 628
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Hindi Cover Page"
        Me.RadioButton2.UseVisualStyleBackColor = False
        Me.RadioButton2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(41, 13)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 642
        Me.Label3.Text = "Agency Code"
        '
        'GDComboAgencyCode
        '
        Me.GDComboAgencyCode.FormattingEnabled = True
        Me.GDComboAgencyCode.Location = New System.Drawing.Point(146, 10)
        Me.GDComboAgencyCode.Margin = New System.Windows.Forms.Padding(2)
        Me.GDComboAgencyCode.Name = "GDComboAgencyCode"
        Me.GDComboAgencyCode.Size = New System.Drawing.Size(96, 21)
        Me.GDComboAgencyCode.TabIndex = 643
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Maroon
        Me.RadioButton1.Location = New System.Drawing.Point(762, 212)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 19)
        Me.RadioButton1.TabIndex = 627
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "English Cover Page"
        Me.RadioButton1.UseVisualStyleBackColor = False
        Me.RadioButton1.Visible = False
        '
        'btnCompose
        '
        Me.btnCompose.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCompose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCompose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompose.ForeColor = System.Drawing.Color.White
        Me.btnCompose.Location = New System.Drawing.Point(708, -39)
        Me.btnCompose.Name = "btnCompose"
        Me.btnCompose.Size = New System.Drawing.Size(158, 30)
        Me.btnCompose.TabIndex = 629
        Me.btnCompose.Text = "Save Presentation"
        Me.btnCompose.UseVisualStyleBackColor = False
        '
        'LblPlanType
        '
        Me.LblPlanType.AutoSize = True
        Me.LblPlanType.Location = New System.Drawing.Point(872, 97)
        Me.LblPlanType.Name = "LblPlanType"
        Me.LblPlanType.Size = New System.Drawing.Size(40, 13)
        Me.LblPlanType.TabIndex = 651
        Me.LblPlanType.Text = "Endow"
        '
        'PicPDF
        '
        Me.PicPDF.BackColor = System.Drawing.Color.White
        Me.PicPDF.Location = New System.Drawing.Point(7, 32)
        Me.PicPDF.Name = "PicPDF"
        Me.PicPDF.Size = New System.Drawing.Size(10, 10)
        Me.PicPDF.TabIndex = 653
        Me.PicPDF.TabStop = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column31, Me.Column32, Me.Column33, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column48, Me.Column1})
        Me.DataGridView2.Location = New System.Drawing.Point(872, 127)
        Me.DataGridView2.Name = "DataGridView2"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.Size = New System.Drawing.Size(36, 49)
        Me.DataGridView2.TabIndex = 657
        Me.DataGridView2.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Select"
        Me.Column13.Name = "Column13"
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column13.Width = 50
        '
        'Column14
        '
        Me.Column14.HeaderText = "Plan"
        Me.Column14.Name = "Column14"
        Me.Column14.Width = 70
        '
        'Column15
        '
        Me.Column15.HeaderText = "S.A."
        Me.Column15.Name = "Column15"
        Me.Column15.Width = 60
        '
        'Column16
        '
        Me.Column16.HeaderText = "Yly"
        Me.Column16.Name = "Column16"
        Me.Column16.Width = 80
        '
        'Column17
        '
        Me.Column17.HeaderText = "Hyl"
        Me.Column17.Name = "Column17"
        Me.Column17.Width = 80
        '
        'Column18
        '
        Me.Column18.HeaderText = "Qly"
        Me.Column18.Name = "Column18"
        Me.Column18.Width = 80
        '
        'Column19
        '
        Me.Column19.HeaderText = "ECS"
        Me.Column19.Name = "Column19"
        Me.Column19.Width = 80
        '
        'Column20
        '
        Me.Column20.HeaderText = "Mly"
        Me.Column20.Name = "Column20"
        Me.Column20.Width = 80
        '
        'Column21
        '
        Me.Column21.HeaderText = "Sgl"
        Me.Column21.Name = "Column21"
        Me.Column21.Width = 80
        '
        'Column22
        '
        Me.Column22.HeaderText = "Plan"
        Me.Column22.Name = "Column22"
        '
        'Column23
        '
        Me.Column23.HeaderText = "Age"
        Me.Column23.Name = "Column23"
        '
        'Column24
        '
        Me.Column24.HeaderText = "Term"
        Me.Column24.Name = "Column24"
        '
        'Column25
        '
        Me.Column25.HeaderText = "PPT"
        Me.Column25.Name = "Column25"
        '
        'Column26
        '
        Me.Column26.HeaderText = "DOC"
        Me.Column26.Name = "Column26"
        '
        'Column27
        '
        Me.Column27.HeaderText = "SO"
        Me.Column27.Name = "Column27"
        '
        'Column28
        '
        Me.Column28.HeaderText = "SA"
        Me.Column28.Name = "Column28"
        '
        'Column29
        '
        Me.Column29.HeaderText = "Premium2"
        Me.Column29.Name = "Column29"
        '
        'Column30
        '
        Me.Column30.HeaderText = "DAB"
        Me.Column30.Name = "Column30"
        '
        'Column31
        '
        Me.Column31.HeaderText = "DAByes"
        Me.Column31.Name = "Column31"
        '
        'Column32
        '
        Me.Column32.HeaderText = "TAX"
        Me.Column32.Name = "Column32"
        '
        'Column33
        '
        Me.Column33.HeaderText = "Bonus"
        Me.Column33.Name = "Column33"
        '
        'Column34
        '
        Me.Column34.HeaderText = "Bonusyes"
        Me.Column34.Name = "Column34"
        '
        'Column35
        '
        Me.Column35.HeaderText = "Mode"
        Me.Column35.Name = "Column35"
        '
        'Column36
        '
        Me.Column36.HeaderText = "PenNo"
        Me.Column36.Name = "Column36"
        '
        'Column37
        '
        Me.Column37.HeaderText = "Premium1"
        Me.Column37.Name = "Column37"
        '
        'Column48
        '
        Me.Column48.HeaderText = "PenMode"
        Me.Column48.Name = "Column48"
        '
        'Column1
        '
        Me.Column1.HeaderText = "AtMatReturn"
        Me.Column1.Name = "Column1"
        '
        'Namelbl
        '
        Me.Namelbl.AutoSize = True
        Me.Namelbl.Location = New System.Drawing.Point(856, 106)
        Me.Namelbl.Name = "Namelbl"
        Me.Namelbl.Size = New System.Drawing.Size(39, 13)
        Me.Namelbl.TabIndex = 658
        Me.Namelbl.Text = "Label1"
        '
        'Tsalb
        '
        Me.Tsalb.AutoSize = True
        Me.Tsalb.Location = New System.Drawing.Point(813, 80)
        Me.Tsalb.Name = "Tsalb"
        Me.Tsalb.Size = New System.Drawing.Size(33, 13)
        Me.Tsalb.TabIndex = 659
        Me.Tsalb.Text = "Tsalb"
        '
        'TYlb
        '
        Me.TYlb.AutoSize = True
        Me.TYlb.Location = New System.Drawing.Point(813, 107)
        Me.TYlb.Name = "TYlb"
        Me.TYlb.Size = New System.Drawing.Size(29, 13)
        Me.TYlb.TabIndex = 660
        Me.TYlb.Text = "TYlb"
        '
        'THlb
        '
        Me.THlb.AutoSize = True
        Me.THlb.Location = New System.Drawing.Point(813, 129)
        Me.THlb.Name = "THlb"
        Me.THlb.Size = New System.Drawing.Size(30, 13)
        Me.THlb.TabIndex = 661
        Me.THlb.Text = "THlb"
        '
        'TQlb
        '
        Me.TQlb.AutoSize = True
        Me.TQlb.Location = New System.Drawing.Point(813, 153)
        Me.TQlb.Name = "TQlb"
        Me.TQlb.Size = New System.Drawing.Size(30, 13)
        Me.TQlb.TabIndex = 662
        Me.TQlb.Text = "TQlb"
        '
        'TMlb
        '
        Me.TMlb.AutoSize = True
        Me.TMlb.Location = New System.Drawing.Point(813, 175)
        Me.TMlb.Name = "TMlb"
        Me.TMlb.Size = New System.Drawing.Size(31, 13)
        Me.TMlb.TabIndex = 663
        Me.TMlb.Text = "TMlb"
        '
        'TSlb
        '
        Me.TSlb.AutoSize = True
        Me.TSlb.Location = New System.Drawing.Point(815, 193)
        Me.TSlb.Name = "TSlb"
        Me.TSlb.Size = New System.Drawing.Size(29, 13)
        Me.TSlb.TabIndex = 664
        Me.TSlb.Text = "TSlb"
        '
        'lblNmae
        '
        Me.lblNmae.AutoSize = True
        Me.lblNmae.Location = New System.Drawing.Point(813, 106)
        Me.lblNmae.Name = "lblNmae"
        Me.lblNmae.Size = New System.Drawing.Size(39, 13)
        Me.lblNmae.TabIndex = 665
        Me.lblNmae.Text = "Label1"
        '
        'lblage
        '
        Me.lblage.AutoSize = True
        Me.lblage.Location = New System.Drawing.Point(818, 220)
        Me.lblage.Name = "lblage"
        Me.lblage.Size = New System.Drawing.Size(25, 13)
        Me.lblage.TabIndex = 666
        Me.lblage.Text = "age"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.RosyBrown
        Me.Panel1.Controls.Add(Me.PicCover)
        Me.Panel1.Controls.Add(Me.AxAcroPDF1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Controls.Add(Me.GDComboAgencyCode)
        Me.Panel1.Controls.Add(Me.PicPDF)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.btnCompose)
        Me.Panel1.Controls.Add(Me.NewPlanName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Acopy)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.logos)
        Me.Panel1.Location = New System.Drawing.Point(10, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(996, 760)
        Me.Panel1.TabIndex = 667
        '
        'AxAcroPDF1
        '
        Me.AxAcroPDF1.Enabled = True
        Me.AxAcroPDF1.Location = New System.Drawing.Point(4, 44)
        Me.AxAcroPDF1.Name = "AxAcroPDF1"
        Me.AxAcroPDF1.OcxState = CType(resources.GetObject("AxAcroPDF1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAcroPDF1.Size = New System.Drawing.Size(986, 699)
        Me.AxAcroPDF1.TabIndex = 655
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(678, 14)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 18)
        Me.Label1.TabIndex = 654
        Me.Label1.Text = "Plan Name"
        '
        'logos
        '
        Me.logos.BackColor = System.Drawing.Color.White
        Me.logos.Location = New System.Drawing.Point(7, 18)
        Me.logos.Name = "logos"
        Me.logos.Size = New System.Drawing.Size(10, 10)
        Me.logos.TabIndex = 656
        Me.logos.TabStop = False
        '
        'GeneratePresentationNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1077, 752)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblage)
        Me.Controls.Add(Me.lblNmae)
        Me.Controls.Add(Me.TSlb)
        Me.Controls.Add(Me.TMlb)
        Me.Controls.Add(Me.TQlb)
        Me.Controls.Add(Me.THlb)
        Me.Controls.Add(Me.TYlb)
        Me.Controls.Add(Me.Tsalb)
        Me.Controls.Add(Me.Namelbl)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.LblPlanType)
        Me.Controls.Add(Me.DataGridView2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "GeneratePresentationNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.AxAcroPDF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents PicCover As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewPlanName As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Acopy As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCompose As System.Windows.Forms.Button
    Friend WithEvents LblPlanType As System.Windows.Forms.Label
    Friend WithEvents PicPDF As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Namelbl As System.Windows.Forms.Label
    Friend WithEvents Tsalb As System.Windows.Forms.Label
    Friend WithEvents TYlb As System.Windows.Forms.Label
    Friend WithEvents THlb As System.Windows.Forms.Label
    Friend WithEvents TQlb As System.Windows.Forms.Label
    Friend WithEvents TMlb As System.Windows.Forms.Label
    Friend WithEvents TSlb As System.Windows.Forms.Label
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblNmae As System.Windows.Forms.Label
    Friend WithEvents lblage As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AxAcroPDF1 As AxAcroPDFLib.AxAcroPDF
    Friend WithEvents logos As System.Windows.Forms.PictureBox
End Class
