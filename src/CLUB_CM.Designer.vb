<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CLUB_CM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CLUB_CM))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox7 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox8 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox9 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox10 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox11 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox12 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox13 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox14 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox15 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox16 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox17 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox18 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox6 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox19 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox20 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox21 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox22 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox23 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox24 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox25 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox26 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox27 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox28 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox29 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox30 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox31 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox32 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox33 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox34 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox35 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox36 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox37 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox38 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox39 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox40 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox41 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox42 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox43 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox44 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox45 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox46 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox47 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox48 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox49 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox50 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox51 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox52 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox53 = New System.Windows.Forms.RichTextBox()
        Me.RichTextBox54 = New System.Windows.Forms.RichTextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(835, -15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(134, 72)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Bell MT", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(270, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(396, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "CM  -  CLUB MEMBERSHIP BENEFITS"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.Enabled = False
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.Location = New System.Drawing.Point(5, 51)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(345, 31)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = "                 Particulars"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.BackColor = System.Drawing.Color.Brown
        Me.RichTextBox2.Enabled = False
        Me.RichTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox2.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox2.Location = New System.Drawing.Point(355, 52)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ReadOnly = True
        Me.RichTextBox2.Size = New System.Drawing.Size(129, 31)
        Me.RichTextBox2.TabIndex = 3
        Me.RichTextBox2.Text = "  BENEFITS"
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Enabled = False
        Me.RichTextBox3.Location = New System.Drawing.Point(355, 89)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.ReadOnly = True
        Me.RichTextBox3.Size = New System.Drawing.Size(129, 31)
        Me.RichTextBox3.TabIndex = 5
        Me.RichTextBox3.Text = "    35,000/-"
        '
        'RichTextBox4
        '
        Me.RichTextBox4.Enabled = False
        Me.RichTextBox4.Location = New System.Drawing.Point(5, 88)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.ReadOnly = True
        Me.RichTextBox4.Size = New System.Drawing.Size(345, 31)
        Me.RichTextBox4.TabIndex = 4
        Me.RichTextBox4.Text = "1. Office stationary allowances (50% of actual expenses or 7.5% of total commissi" & _
            "on(FYC+RC)" & Global.Microsoft.VisualBasic.ChrW(10) & "    earned by the agent in the preceding financial year."
        '
        'RichTextBox5
        '
        Me.RichTextBox5.Enabled = False
        Me.RichTextBox5.Location = New System.Drawing.Point(355, 125)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.ReadOnly = True
        Me.RichTextBox5.Size = New System.Drawing.Size(129, 87)
        Me.RichTextBox5.TabIndex = 7
        Me.RichTextBox5.Text = "           Actual" & Global.Microsoft.VisualBasic.ChrW(10) & "           Actual" & Global.Microsoft.VisualBasic.ChrW(10) & "           Actual" & Global.Microsoft.VisualBasic.ChrW(10) & "           700" & Global.Microsoft.VisualBasic.ChrW(10) & "           " & _
            "1400" & Global.Microsoft.VisualBasic.ChrW(10) & "           1700"
        '
        'RichTextBox7
        '
        Me.RichTextBox7.Enabled = False
        Me.RichTextBox7.Location = New System.Drawing.Point(356, 218)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.ReadOnly = True
        Me.RichTextBox7.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox7.TabIndex = 9
        Me.RichTextBox7.Text = "    3000/- p.a."
        '
        'RichTextBox8
        '
        Me.RichTextBox8.Enabled = False
        Me.RichTextBox8.Location = New System.Drawing.Point(4, 218)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.ReadOnly = True
        Me.RichTextBox8.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox8.TabIndex = 8
        Me.RichTextBox8.Text = "2. Sales Promotion gift items (max)"
        '
        'RichTextBox9
        '
        Me.RichTextBox9.Enabled = False
        Me.RichTextBox9.Location = New System.Drawing.Point(356, 244)
        Me.RichTextBox9.Name = "RichTextBox9"
        Me.RichTextBox9.ReadOnly = True
        Me.RichTextBox9.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox9.TabIndex = 11
        Me.RichTextBox9.Text = "    13000/-"
        '
        'RichTextBox10
        '
        Me.RichTextBox10.Enabled = False
        Me.RichTextBox10.Location = New System.Drawing.Point(4, 244)
        Me.RichTextBox10.Name = "RichTextBox10"
        Me.RichTextBox10.ReadOnly = True
        Me.RichTextBox10.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox10.TabIndex = 10
        Me.RichTextBox10.Text = "3. Festival Advance(max) Corp club- 20000/-."
        '
        'RichTextBox11
        '
        Me.RichTextBox11.Enabled = False
        Me.RichTextBox11.Location = New System.Drawing.Point(355, 270)
        Me.RichTextBox11.Name = "RichTextBox11"
        Me.RichTextBox11.ReadOnly = True
        Me.RichTextBox11.Size = New System.Drawing.Size(129, 20)
        Me.RichTextBox11.TabIndex = 13
        Me.RichTextBox11.Text = "    Yes"
        '
        'RichTextBox12
        '
        Me.RichTextBox12.Enabled = False
        Me.RichTextBox12.Location = New System.Drawing.Point(4, 270)
        Me.RichTextBox12.Name = "RichTextBox12"
        Me.RichTextBox12.ReadOnly = True
        Me.RichTextBox12.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox12.TabIndex = 12
        Me.RichTextBox12.Text = "4. Certificates (on entry/continuation)"
        '
        'RichTextBox13
        '
        Me.RichTextBox13.Enabled = False
        Me.RichTextBox13.Location = New System.Drawing.Point(356, 295)
        Me.RichTextBox13.Name = "RichTextBox13"
        Me.RichTextBox13.ReadOnly = True
        Me.RichTextBox13.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox13.TabIndex = 15
        Me.RichTextBox13.Text = "    RED"
        '
        'RichTextBox14
        '
        Me.RichTextBox14.Enabled = False
        Me.RichTextBox14.Location = New System.Drawing.Point(4, 295)
        Me.RichTextBox14.Name = "RichTextBox14"
        Me.RichTextBox14.ReadOnly = True
        Me.RichTextBox14.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox14.TabIndex = 14
        Me.RichTextBox14.Text = "5. Badge ( on entry)"
        '
        'RichTextBox15
        '
        Me.RichTextBox15.Enabled = False
        Me.RichTextBox15.Location = New System.Drawing.Point(356, 321)
        Me.RichTextBox15.Name = "RichTextBox15"
        Me.RichTextBox15.ReadOnly = True
        Me.RichTextBox15.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox15.TabIndex = 17
        Me.RichTextBox15.Text = "    1000"
        '
        'RichTextBox16
        '
        Me.RichTextBox16.Enabled = False
        Me.RichTextBox16.Location = New System.Drawing.Point(4, 321)
        Me.RichTextBox16.Name = "RichTextBox16"
        Me.RichTextBox16.ReadOnly = True
        Me.RichTextBox16.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox16.TabIndex = 16
        Me.RichTextBox16.Text = "6. Letter Heads with envelopes(numbers)"
        '
        'RichTextBox17
        '
        Me.RichTextBox17.Enabled = False
        Me.RichTextBox17.Location = New System.Drawing.Point(356, 369)
        Me.RichTextBox17.Name = "RichTextBox17"
        Me.RichTextBox17.ReadOnly = True
        Me.RichTextBox17.Size = New System.Drawing.Size(128, 32)
        Me.RichTextBox17.TabIndex = 19
        Me.RichTextBox17.Text = "    Yes"
        '
        'RichTextBox18
        '
        Me.RichTextBox18.Enabled = False
        Me.RichTextBox18.Location = New System.Drawing.Point(4, 369)
        Me.RichTextBox18.Name = "RichTextBox18"
        Me.RichTextBox18.ReadOnly = True
        Me.RichTextBox18.Size = New System.Drawing.Size(346, 32)
        Me.RichTextBox18.TabIndex = 18
        Me.RichTextBox18.Text = "8. Attestation of age proofs(SSC/Univ) Pol. Holder’s/claimant’s" & Global.Microsoft.VisualBasic.ChrW(10) & "    sign/thumb impr" & _
            "ession."
        '
        'RichTextBox6
        '
        Me.RichTextBox6.Enabled = False
        Me.RichTextBox6.Location = New System.Drawing.Point(4, 125)
        Me.RichTextBox6.Name = "RichTextBox6"
        Me.RichTextBox6.ReadOnly = True
        Me.RichTextBox6.Size = New System.Drawing.Size(346, 87)
        Me.RichTextBox6.TabIndex = 6
        Me.RichTextBox6.Text = "a. Salaries" & Global.Microsoft.VisualBasic.ChrW(10) & "b. Rent" & Global.Microsoft.VisualBasic.ChrW(10) & "c. Postage" & Global.Microsoft.VisualBasic.ChrW(10) & "d. Stationery (max)" & Global.Microsoft.VisualBasic.ChrW(10) & "e. Office Maintena" & _
            "nce/electricity" & Global.Microsoft.VisualBasic.ChrW(10) & "f-Expense on Entertainment, Inverter, LCD"
        '
        'RichTextBox19
        '
        Me.RichTextBox19.Enabled = False
        Me.RichTextBox19.Location = New System.Drawing.Point(356, 407)
        Me.RichTextBox19.Name = "RichTextBox19"
        Me.RichTextBox19.ReadOnly = True
        Me.RichTextBox19.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox19.TabIndex = 21
        Me.RichTextBox19.Text = "    50,00,000"
        '
        'RichTextBox20
        '
        Me.RichTextBox20.Enabled = False
        Me.RichTextBox20.Location = New System.Drawing.Point(4, 407)
        Me.RichTextBox20.Name = "RichTextBox20"
        Me.RichTextBox20.ReadOnly = True
        Me.RichTextBox20.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox20.TabIndex = 20
        Me.RichTextBox20.Text = "9. MHR authority (sum assured) [corp. Club 1 crore]"
        '
        'RichTextBox21
        '
        Me.RichTextBox21.Enabled = False
        Me.RichTextBox21.Location = New System.Drawing.Point(355, 431)
        Me.RichTextBox21.Name = "RichTextBox21"
        Me.RichTextBox21.ReadOnly = True
        Me.RichTextBox21.Size = New System.Drawing.Size(129, 20)
        Me.RichTextBox21.TabIndex = 23
        Me.RichTextBox21.Text = "    Yes"
        '
        'RichTextBox22
        '
        Me.RichTextBox22.Enabled = False
        Me.RichTextBox22.Location = New System.Drawing.Point(4, 431)
        Me.RichTextBox22.Name = "RichTextBox22"
        Me.RichTextBox22.ReadOnly = True
        Me.RichTextBox22.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox22.TabIndex = 22
        Me.RichTextBox22.Text = "10. May receive loan/claim cheque under authority"
        '
        'RichTextBox23
        '
        Me.RichTextBox23.Enabled = False
        Me.RichTextBox23.Location = New System.Drawing.Point(356, 457)
        Me.RichTextBox23.Name = "RichTextBox23"
        Me.RichTextBox23.ReadOnly = True
        Me.RichTextBox23.Size = New System.Drawing.Size(128, 40)
        Me.RichTextBox23.TabIndex = 25
        Me.RichTextBox23.Text = "    Econ.Air Fare/II tier" & Global.Microsoft.VisualBasic.ChrW(10) & "    AC, III tier AC"
        '
        'RichTextBox24
        '
        Me.RichTextBox24.Enabled = False
        Me.RichTextBox24.Location = New System.Drawing.Point(4, 457)
        Me.RichTextBox24.Name = "RichTextBox24"
        Me.RichTextBox24.ReadOnly = True
        Me.RichTextBox24.Size = New System.Drawing.Size(346, 40)
        Me.RichTextBox24.TabIndex = 24
        Me.RichTextBox24.Text = "11. Travelling Expenses (air/railway fare)"
        '
        'RichTextBox25
        '
        Me.RichTextBox25.Enabled = False
        Me.RichTextBox25.Location = New System.Drawing.Point(840, 399)
        Me.RichTextBox25.Name = "RichTextBox25"
        Me.RichTextBox25.ReadOnly = True
        Me.RichTextBox25.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox25.TabIndex = 27
        Me.RichTextBox25.Text = "    1"
        '
        'RichTextBox26
        '
        Me.RichTextBox26.Enabled = False
        Me.RichTextBox26.Location = New System.Drawing.Point(489, 399)
        Me.RichTextBox26.Name = "RichTextBox26"
        Me.RichTextBox26.ReadOnly = True
        Me.RichTextBox26.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox26.TabIndex = 26
        Me.RichTextBox26.Text = "21. Table Diaries/Pictorial Calendars"
        '
        'RichTextBox27
        '
        Me.RichTextBox27.Enabled = False
        Me.RichTextBox27.Location = New System.Drawing.Point(840, 334)
        Me.RichTextBox27.Name = "RichTextBox27"
        Me.RichTextBox27.ReadOnly = True
        Me.RichTextBox27.Size = New System.Drawing.Size(129, 20)
        Me.RichTextBox27.TabIndex = 29
        Me.RichTextBox27.Text = "   6000/- p.a."
        '
        'RichTextBox28
        '
        Me.RichTextBox28.Enabled = False
        Me.RichTextBox28.Location = New System.Drawing.Point(490, 334)
        Me.RichTextBox28.Name = "RichTextBox28"
        Me.RichTextBox28.ReadOnly = True
        Me.RichTextBox28.Size = New System.Drawing.Size(345, 20)
        Me.RichTextBox28.TabIndex = 28
        Me.RichTextBox28.Text = "19. Telephone facility – rental/local call charges"
        '
        'RichTextBox29
        '
        Me.RichTextBox29.Enabled = False
        Me.RichTextBox29.Location = New System.Drawing.Point(840, 360)
        Me.RichTextBox29.Name = "RichTextBox29"
        Me.RichTextBox29.ReadOnly = True
        Me.RichTextBox29.Size = New System.Drawing.Size(129, 33)
        Me.RichTextBox29.TabIndex = 49
        Me.RichTextBox29.Text = "    YES"
        '
        'RichTextBox30
        '
        Me.RichTextBox30.Enabled = False
        Me.RichTextBox30.Location = New System.Drawing.Point(490, 360)
        Me.RichTextBox30.Name = "RichTextBox30"
        Me.RichTextBox30.ReadOnly = True
        Me.RichTextBox30.Size = New System.Drawing.Size(345, 33)
        Me.RichTextBox30.TabIndex = 48
        Me.RichTextBox30.Text = "20. Interest free advance for purchase of office " & Global.Microsoft.VisualBasic.ChrW(10) & "      equipment (subject of bu" & _
            "dget)"
        '
        'RichTextBox31
        '
        Me.RichTextBox31.Enabled = False
        Me.RichTextBox31.Location = New System.Drawing.Point(841, 308)
        Me.RichTextBox31.Name = "RichTextBox31"
        Me.RichTextBox31.ReadOnly = True
        Me.RichTextBox31.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox31.TabIndex = 47
        Me.RichTextBox31.Text = "    2,40,000"
        '
        'RichTextBox32
        '
        Me.RichTextBox32.Enabled = False
        Me.RichTextBox32.Location = New System.Drawing.Point(490, 308)
        Me.RichTextBox32.Name = "RichTextBox32"
        Me.RichTextBox32.ReadOnly = True
        Me.RichTextBox32.Size = New System.Drawing.Size(345, 20)
        Me.RichTextBox32.TabIndex = 46
        Me.RichTextBox32.Text = "18. Group Term Assurance (upto age 65) in lieu of annual momento"
        '
        'RichTextBox33
        '
        Me.RichTextBox33.Enabled = False
        Me.RichTextBox33.Location = New System.Drawing.Point(840, 451)
        Me.RichTextBox33.Name = "RichTextBox33"
        Me.RichTextBox33.ReadOnly = True
        Me.RichTextBox33.Size = New System.Drawing.Size(129, 20)
        Me.RichTextBox33.TabIndex = 45
        Me.RichTextBox33.Text = "    YES"
        '
        'RichTextBox34
        '
        Me.RichTextBox34.Enabled = False
        Me.RichTextBox34.Location = New System.Drawing.Point(490, 451)
        Me.RichTextBox34.Name = "RichTextBox34"
        Me.RichTextBox34.ReadOnly = True
        Me.RichTextBox34.Size = New System.Drawing.Size(345, 20)
        Me.RichTextBox34.TabIndex = 44
        Me.RichTextBox34.Text = "23. LIC GUEST HOUSE (as applicable to employees of corporation"
        '
        'RichTextBox35
        '
        Me.RichTextBox35.Enabled = False
        Me.RichTextBox35.Location = New System.Drawing.Point(840, 254)
        Me.RichTextBox35.Name = "RichTextBox35"
        Me.RichTextBox35.ReadOnly = True
        Me.RichTextBox35.Size = New System.Drawing.Size(129, 48)
        Me.RichTextBox35.TabIndex = 43
        Me.RichTextBox35.Text = "    YES"
        '
        'RichTextBox36
        '
        Me.RichTextBox36.Enabled = False
        Me.RichTextBox36.Location = New System.Drawing.Point(490, 254)
        Me.RichTextBox36.Name = "RichTextBox36"
        Me.RichTextBox36.ReadOnly = True
        Me.RichTextBox36.Size = New System.Drawing.Size(345, 48)
        Me.RichTextBox36.TabIndex = 42
        Me.RichTextBox36.Text = resources.GetString("RichTextBox36.Text")
        '
        'RichTextBox37
        '
        Me.RichTextBox37.Enabled = False
        Me.RichTextBox37.Location = New System.Drawing.Point(840, 228)
        Me.RichTextBox37.Name = "RichTextBox37"
        Me.RichTextBox37.ReadOnly = True
        Me.RichTextBox37.Size = New System.Drawing.Size(129, 20)
        Me.RichTextBox37.TabIndex = 41
        Me.RichTextBox37.Text = "    YES"
        '
        'RichTextBox38
        '
        Me.RichTextBox38.Enabled = False
        Me.RichTextBox38.Location = New System.Drawing.Point(490, 228)
        Me.RichTextBox38.Name = "RichTextBox38"
        Me.RichTextBox38.ReadOnly = True
        Me.RichTextBox38.Size = New System.Drawing.Size(345, 20)
        Me.RichTextBox38.TabIndex = 40
        Me.RichTextBox38.Text = "16. Computer advance"
        '
        'RichTextBox39
        '
        Me.RichTextBox39.Enabled = False
        Me.RichTextBox39.Location = New System.Drawing.Point(841, 191)
        Me.RichTextBox39.Name = "RichTextBox39"
        Me.RichTextBox39.ReadOnly = True
        Me.RichTextBox39.Size = New System.Drawing.Size(128, 31)
        Me.RichTextBox39.TabIndex = 39
        Me.RichTextBox39.Text = "    Car/motor " & Global.Microsoft.VisualBasic.ChrW(10) & "    cycle/scooter"
        '
        'RichTextBox40
        '
        Me.RichTextBox40.Enabled = False
        Me.RichTextBox40.Location = New System.Drawing.Point(490, 191)
        Me.RichTextBox40.Name = "RichTextBox40"
        Me.RichTextBox40.ReadOnly = True
        Me.RichTextBox40.Size = New System.Drawing.Size(345, 31)
        Me.RichTextBox40.TabIndex = 38
        Me.RichTextBox40.Text = "15. Interest free vehicle advance (subject to rules)"
        '
        'RichTextBox41
        '
        Me.RichTextBox41.Enabled = False
        Me.RichTextBox41.Location = New System.Drawing.Point(841, 425)
        Me.RichTextBox41.Name = "RichTextBox41"
        Me.RichTextBox41.ReadOnly = True
        Me.RichTextBox41.Size = New System.Drawing.Size(129, 20)
        Me.RichTextBox41.TabIndex = 37
        Me.RichTextBox41.Text = "    YES"
        '
        'RichTextBox42
        '
        Me.RichTextBox42.Enabled = False
        Me.RichTextBox42.Location = New System.Drawing.Point(490, 425)
        Me.RichTextBox42.Name = "RichTextBox42"
        Me.RichTextBox42.ReadOnly = True
        Me.RichTextBox42.Size = New System.Drawing.Size(345, 20)
        Me.RichTextBox42.TabIndex = 36
        Me.RichTextBox42.Text = "22. ""Yogakshema"" complimentary copy"
        '
        'RichTextBox43
        '
        Me.RichTextBox43.Enabled = False
        Me.RichTextBox43.Location = New System.Drawing.Point(840, 151)
        Me.RichTextBox43.Name = "RichTextBox43"
        Me.RichTextBox43.ReadOnly = True
        Me.RichTextBox43.Size = New System.Drawing.Size(129, 34)
        Me.RichTextBox43.TabIndex = 35
        Me.RichTextBox43.Text = "   4,00,000 (4,50,000)"
        '
        'RichTextBox44
        '
        Me.RichTextBox44.Enabled = False
        Me.RichTextBox44.Location = New System.Drawing.Point(490, 151)
        Me.RichTextBox44.Name = "RichTextBox44"
        Me.RichTextBox44.ReadOnly = True
        Me.RichTextBox44.Size = New System.Drawing.Size(345, 34)
        Me.RichTextBox44.TabIndex = 34
        Me.RichTextBox44.Text = "14. Housing loan at 5% interest till membership continues." & Global.Microsoft.VisualBasic.ChrW(10) & "      (Extended loan at 7." & _
            "5% interest)"
        '
        'RichTextBox45
        '
        Me.RichTextBox45.Enabled = False
        Me.RichTextBox45.Location = New System.Drawing.Point(840, 125)
        Me.RichTextBox45.Name = "RichTextBox45"
        Me.RichTextBox45.ReadOnly = True
        Me.RichTextBox45.Size = New System.Drawing.Size(129, 20)
        Me.RichTextBox45.TabIndex = 33
        Me.RichTextBox45.Text = "    2500/-"
        '
        'RichTextBox46
        '
        Me.RichTextBox46.Enabled = False
        Me.RichTextBox46.Location = New System.Drawing.Point(490, 125)
        Me.RichTextBox46.Name = "RichTextBox46"
        Me.RichTextBox46.ReadOnly = True
        Me.RichTextBox46.Size = New System.Drawing.Size(345, 20)
        Me.RichTextBox46.TabIndex = 32
        Me.RichTextBox46.Text = "13. Out of pocket expenses for annual conventions (outstation)"
        '
        'RichTextBox47
        '
        Me.RichTextBox47.Enabled = False
        Me.RichTextBox47.Location = New System.Drawing.Point(840, 88)
        Me.RichTextBox47.Name = "RichTextBox47"
        Me.RichTextBox47.ReadOnly = True
        Me.RichTextBox47.Size = New System.Drawing.Size(129, 32)
        Me.RichTextBox47.TabIndex = 31
        Me.RichTextBox47.Text = "    1270/240/200"
        '
        'RichTextBox48
        '
        Me.RichTextBox48.Enabled = False
        Me.RichTextBox48.Location = New System.Drawing.Point(490, 88)
        Me.RichTextBox48.Name = "RichTextBox48"
        Me.RichTextBox48.ReadOnly = True
        Me.RichTextBox48.Size = New System.Drawing.Size(345, 32)
        Me.RichTextBox48.TabIndex = 30
        Me.RichTextBox48.Text = "12. Daily Allowance on tour A/B/C city Daily allowance for other agents"
        '
        'RichTextBox49
        '
        Me.RichTextBox49.BackColor = System.Drawing.Color.White
        Me.RichTextBox49.Enabled = False
        Me.RichTextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox49.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox49.Location = New System.Drawing.Point(840, 53)
        Me.RichTextBox49.Name = "RichTextBox49"
        Me.RichTextBox49.ReadOnly = True
        Me.RichTextBox49.Size = New System.Drawing.Size(129, 31)
        Me.RichTextBox49.TabIndex = 51
        Me.RichTextBox49.Text = "  BENEFITS"
        '
        'RichTextBox50
        '
        Me.RichTextBox50.BackColor = System.Drawing.Color.White
        Me.RichTextBox50.Enabled = False
        Me.RichTextBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox50.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox50.Location = New System.Drawing.Point(490, 52)
        Me.RichTextBox50.Name = "RichTextBox50"
        Me.RichTextBox50.ReadOnly = True
        Me.RichTextBox50.Size = New System.Drawing.Size(345, 31)
        Me.RichTextBox50.TabIndex = 50
        Me.RichTextBox50.Text = "                 Particulars"
        '
        'RichTextBox51
        '
        Me.RichTextBox51.Enabled = False
        Me.RichTextBox51.Location = New System.Drawing.Point(356, 346)
        Me.RichTextBox51.Name = "RichTextBox51"
        Me.RichTextBox51.ReadOnly = True
        Me.RichTextBox51.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox51.TabIndex = 107
        Me.RichTextBox51.Text = "    250"
        '
        'RichTextBox52
        '
        Me.RichTextBox52.Enabled = False
        Me.RichTextBox52.Location = New System.Drawing.Point(4, 346)
        Me.RichTextBox52.Name = "RichTextBox52"
        Me.RichTextBox52.ReadOnly = True
        Me.RichTextBox52.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox52.TabIndex = 106
        Me.RichTextBox52.Text = "7. Visiting cards (numbers)"
        '
        'RichTextBox53
        '
        Me.RichTextBox53.Enabled = False
        Me.RichTextBox53.Location = New System.Drawing.Point(841, 476)
        Me.RichTextBox53.Name = "RichTextBox53"
        Me.RichTextBox53.ReadOnly = True
        Me.RichTextBox53.Size = New System.Drawing.Size(128, 20)
        Me.RichTextBox53.TabIndex = 109
        Me.RichTextBox53.Text = "    No"
        '
        'RichTextBox54
        '
        Me.RichTextBox54.Enabled = False
        Me.RichTextBox54.Location = New System.Drawing.Point(489, 476)
        Me.RichTextBox54.Name = "RichTextBox54"
        Me.RichTextBox54.ReadOnly = True
        Me.RichTextBox54.Size = New System.Drawing.Size(346, 20)
        Me.RichTextBox54.TabIndex = 108
        Me.RichTextBox54.Text = "Distinguished Club member"
        '
        'CLUB_CM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(977, 507)
        Me.Controls.Add(Me.RichTextBox53)
        Me.Controls.Add(Me.RichTextBox54)
        Me.Controls.Add(Me.RichTextBox51)
        Me.Controls.Add(Me.RichTextBox52)
        Me.Controls.Add(Me.RichTextBox49)
        Me.Controls.Add(Me.RichTextBox50)
        Me.Controls.Add(Me.RichTextBox29)
        Me.Controls.Add(Me.RichTextBox30)
        Me.Controls.Add(Me.RichTextBox31)
        Me.Controls.Add(Me.RichTextBox32)
        Me.Controls.Add(Me.RichTextBox33)
        Me.Controls.Add(Me.RichTextBox34)
        Me.Controls.Add(Me.RichTextBox35)
        Me.Controls.Add(Me.RichTextBox36)
        Me.Controls.Add(Me.RichTextBox37)
        Me.Controls.Add(Me.RichTextBox38)
        Me.Controls.Add(Me.RichTextBox39)
        Me.Controls.Add(Me.RichTextBox40)
        Me.Controls.Add(Me.RichTextBox41)
        Me.Controls.Add(Me.RichTextBox42)
        Me.Controls.Add(Me.RichTextBox43)
        Me.Controls.Add(Me.RichTextBox44)
        Me.Controls.Add(Me.RichTextBox45)
        Me.Controls.Add(Me.RichTextBox46)
        Me.Controls.Add(Me.RichTextBox47)
        Me.Controls.Add(Me.RichTextBox48)
        Me.Controls.Add(Me.RichTextBox27)
        Me.Controls.Add(Me.RichTextBox28)
        Me.Controls.Add(Me.RichTextBox25)
        Me.Controls.Add(Me.RichTextBox26)
        Me.Controls.Add(Me.RichTextBox23)
        Me.Controls.Add(Me.RichTextBox24)
        Me.Controls.Add(Me.RichTextBox21)
        Me.Controls.Add(Me.RichTextBox22)
        Me.Controls.Add(Me.RichTextBox19)
        Me.Controls.Add(Me.RichTextBox20)
        Me.Controls.Add(Me.RichTextBox17)
        Me.Controls.Add(Me.RichTextBox18)
        Me.Controls.Add(Me.RichTextBox15)
        Me.Controls.Add(Me.RichTextBox16)
        Me.Controls.Add(Me.RichTextBox13)
        Me.Controls.Add(Me.RichTextBox14)
        Me.Controls.Add(Me.RichTextBox11)
        Me.Controls.Add(Me.RichTextBox12)
        Me.Controls.Add(Me.RichTextBox9)
        Me.Controls.Add(Me.RichTextBox10)
        Me.Controls.Add(Me.RichTextBox7)
        Me.Controls.Add(Me.RichTextBox8)
        Me.Controls.Add(Me.RichTextBox5)
        Me.Controls.Add(Me.RichTextBox6)
        Me.Controls.Add(Me.RichTextBox3)
        Me.Controls.Add(Me.RichTextBox4)
        Me.Controls.Add(Me.RichTextBox2)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CLUB_CM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CM  -  CLUB MEMBERSHIP BENEFITS"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox7 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox8 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox9 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox10 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox11 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox12 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox13 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox14 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox15 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox16 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox17 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox18 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox6 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox19 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox20 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox21 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox22 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox23 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox24 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox25 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox26 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox27 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox28 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox29 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox30 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox31 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox32 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox33 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox34 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox35 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox36 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox37 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox38 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox39 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox40 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox41 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox42 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox43 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox44 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox45 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox46 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox47 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox48 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox49 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox50 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox51 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox52 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox53 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox54 As System.Windows.Forms.RichTextBox
End Class
