<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class partpayment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(partpayment))
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Psearch = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Ppolicy = New System.Windows.Forms.TextBox()
        Me.Agent = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FUP = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.POtherDetails = New System.Windows.Forms.TextBox()
        Me.PAgentCode = New System.Windows.Forms.TextBox()
        Me.PRebate = New System.Windows.Forms.TextBox()
        Me.PAmtDeposit = New System.Windows.Forms.TextBox()
        Me.PBalance = New System.Windows.Forms.TextBox()
        Me.PPremium = New System.Windows.Forms.TextBox()
        Me.PMode33 = New System.Windows.Forms.TextBox()
        Me.Pppt = New System.Windows.Forms.TextBox()
        Me.Pterm = New System.Windows.Forms.TextBox()
        Me.PFUP2 = New System.Windows.Forms.TextBox()
        Me.Pplan = New System.Windows.Forms.TextBox()
        Me.PCommDate2 = New System.Windows.Forms.TextBox()
        Me.PName = New System.Windows.Forms.TextBox()
        Me.PFUP = New System.Windows.Forms.DateTimePicker()
        Me.PCommDate = New System.Windows.Forms.DateTimePicker()
        Me.PMode = New System.Windows.Forms.ComboBox()
        Me.CCode = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PPayDate = New System.Windows.Forms.DateTimePicker()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.DarkRed
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(504, 437)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(135, 28)
        Me.Button6.TabIndex = 669
        Me.Button6.Text = "Clear"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DarkRed
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(342, 437)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(135, 28)
        Me.Button4.TabIndex = 668
        Me.Button4.Text = "Delete"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'DataGridView2
        '
        Me.DataGridView2.Location = New System.Drawing.Point(10, 266)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(653, 158)
        Me.DataGridView2.TabIndex = 667
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.DarkRed
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(183, 437)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(135, 28)
        Me.Button3.TabIndex = 666
        Me.Button3.Text = "Update"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkRed
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(24, 437)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 28)
        Me.Button1.TabIndex = 663
        Me.Button1.Text = "Save "
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.CadetBlue
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Location = New System.Drawing.Point(10, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(653, 211)
        Me.Panel2.TabIndex = 662
        Me.Panel2.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Firebrick
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(609, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(31, 29)
        Me.Button2.TabIndex = 63
        Me.Button2.Text = "X"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(301, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(67, 15)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = "Policy No"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(383, 4)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(136, 20)
        Me.TextBox5.TabIndex = 61
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(12, 7)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 15)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "Name"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(66, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(182, 20)
        Me.TextBox4.TabIndex = 59
        '
        'DataGridView1
        '
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.Silver
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.Location = New System.Drawing.Point(10, 30)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(632, 172)
        Me.DataGridView1.TabIndex = 57
        '
        'Psearch
        '
        Me.Psearch.BackColor = System.Drawing.Color.DarkRed
        Me.Psearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Psearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Psearch.ForeColor = System.Drawing.Color.White
        Me.Psearch.Location = New System.Drawing.Point(487, 225)
        Me.Psearch.Name = "Psearch"
        Me.Psearch.Size = New System.Drawing.Size(176, 39)
        Me.Psearch.TabIndex = 661
        Me.Psearch.Text = "Search"
        Me.Psearch.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(7, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 660
        Me.Label3.Text = "Policy No."
        '
        'Ppolicy
        '
        Me.Ppolicy.Location = New System.Drawing.Point(103, 72)
        Me.Ppolicy.Name = "Ppolicy"
        Me.Ppolicy.Size = New System.Drawing.Size(161, 20)
        Me.Ppolicy.TabIndex = 659
        '
        'Agent
        '
        Me.Agent.AutoSize = True
        Me.Agent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agent.ForeColor = System.Drawing.Color.White
        Me.Agent.Location = New System.Drawing.Point(388, 192)
        Me.Agent.Name = "Agent"
        Me.Agent.Size = New System.Drawing.Size(81, 13)
        Me.Agent.TabIndex = 658
        Me.Agent.Text = "Other Details"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(388, 159)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 657
        Me.Label13.Text = "Agent Code"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(388, 119)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 656
        Me.Label12.Text = "Rebate"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(388, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 655
        Me.Label11.Text = "Amt. Deposit"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(388, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 654
        Me.Label10.Text = "Balance"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.DimGray
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(390, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 13)
        Me.Label9.TabIndex = 653
        Me.Label9.Text = "Pay Date"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(7, 243)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 652
        Me.Label8.Text = "Premium AMT."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(7, 213)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 651
        Me.Label7.Text = "Mode"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(220, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 650
        Me.Label6.Text = "PPT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(165, 163)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 649
        Me.Label5.Text = "Term"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(111, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 648
        Me.Label4.Text = "Plan"
        '
        'FUP
        '
        Me.FUP.AutoSize = True
        Me.FUP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FUP.ForeColor = System.Drawing.Color.White
        Me.FUP.Location = New System.Drawing.Point(7, 138)
        Me.FUP.Name = "FUP"
        Me.FUP.Size = New System.Drawing.Size(31, 13)
        Me.FUP.TabIndex = 647
        Me.FUP.Text = "FUP"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(7, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 646
        Me.Label2.Text = "Comm. Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(7, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 645
        Me.Label1.Text = "Name"
        '
        'POtherDetails
        '
        Me.POtherDetails.Location = New System.Drawing.Point(487, 189)
        Me.POtherDetails.Name = "POtherDetails"
        Me.POtherDetails.Size = New System.Drawing.Size(176, 20)
        Me.POtherDetails.TabIndex = 644
        '
        'PAgentCode
        '
        Me.PAgentCode.Location = New System.Drawing.Point(487, 152)
        Me.PAgentCode.Name = "PAgentCode"
        Me.PAgentCode.Size = New System.Drawing.Size(176, 20)
        Me.PAgentCode.TabIndex = 643
        '
        'PRebate
        '
        Me.PRebate.Location = New System.Drawing.Point(487, 116)
        Me.PRebate.Name = "PRebate"
        Me.PRebate.Size = New System.Drawing.Size(176, 20)
        Me.PRebate.TabIndex = 642
        '
        'PAmtDeposit
        '
        Me.PAmtDeposit.Location = New System.Drawing.Point(487, 80)
        Me.PAmtDeposit.Name = "PAmtDeposit"
        Me.PAmtDeposit.Size = New System.Drawing.Size(176, 20)
        Me.PAmtDeposit.TabIndex = 641
        '
        'PBalance
        '
        Me.PBalance.Location = New System.Drawing.Point(487, 43)
        Me.PBalance.Name = "PBalance"
        Me.PBalance.Size = New System.Drawing.Size(176, 20)
        Me.PBalance.TabIndex = 640
        '
        'PPremium
        '
        Me.PPremium.Location = New System.Drawing.Point(103, 240)
        Me.PPremium.Name = "PPremium"
        Me.PPremium.Size = New System.Drawing.Size(161, 20)
        Me.PPremium.TabIndex = 639
        '
        'PMode33
        '
        Me.PMode33.Location = New System.Drawing.Point(743, 377)
        Me.PMode33.Name = "PMode33"
        Me.PMode33.Size = New System.Drawing.Size(161, 20)
        Me.PMode33.TabIndex = 638
        '
        'Pppt
        '
        Me.Pppt.Location = New System.Drawing.Point(213, 181)
        Me.Pppt.Name = "Pppt"
        Me.Pppt.Size = New System.Drawing.Size(51, 20)
        Me.Pppt.TabIndex = 637
        '
        'Pterm
        '
        Me.Pterm.Location = New System.Drawing.Point(160, 181)
        Me.Pterm.Name = "Pterm"
        Me.Pterm.Size = New System.Drawing.Size(47, 20)
        Me.Pterm.TabIndex = 636
        '
        'PFUP2
        '
        Me.PFUP2.Location = New System.Drawing.Point(714, 327)
        Me.PFUP2.Name = "PFUP2"
        Me.PFUP2.Size = New System.Drawing.Size(161, 20)
        Me.PFUP2.TabIndex = 635
        '
        'Pplan
        '
        Me.Pplan.Location = New System.Drawing.Point(103, 181)
        Me.Pplan.Name = "Pplan"
        Me.Pplan.Size = New System.Drawing.Size(51, 20)
        Me.Pplan.TabIndex = 634
        '
        'PCommDate2
        '
        Me.PCommDate2.Location = New System.Drawing.Point(743, 244)
        Me.PCommDate2.Name = "PCommDate2"
        Me.PCommDate2.Size = New System.Drawing.Size(161, 20)
        Me.PCommDate2.TabIndex = 633
        '
        'PName
        '
        Me.PName.Location = New System.Drawing.Point(103, 42)
        Me.PName.Name = "PName"
        Me.PName.Size = New System.Drawing.Size(161, 20)
        Me.PName.TabIndex = 632
        '
        'PFUP
        '
        Me.PFUP.Location = New System.Drawing.Point(101, 132)
        Me.PFUP.Name = "PFUP"
        Me.PFUP.Size = New System.Drawing.Size(123, 20)
        Me.PFUP.TabIndex = 671
        '
        'PCommDate
        '
        Me.PCommDate.Location = New System.Drawing.Point(101, 101)
        Me.PCommDate.Name = "PCommDate"
        Me.PCommDate.Size = New System.Drawing.Size(123, 20)
        Me.PCommDate.TabIndex = 672
        '
        'PMode
        '
        Me.PMode.FormattingEnabled = True
        Me.PMode.Items.AddRange(New Object() {"Yearly", "Half-Yearly"})
        Me.PMode.Location = New System.Drawing.Point(101, 210)
        Me.PMode.Name = "PMode"
        Me.PMode.Size = New System.Drawing.Size(121, 21)
        Me.PMode.TabIndex = 670
        '
        'CCode
        '
        Me.CCode.Location = New System.Drawing.Point(103, 13)
        Me.CCode.Name = "CCode"
        Me.CCode.Size = New System.Drawing.Size(64, 20)
        Me.CCode.TabIndex = 664
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(7, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 665
        Me.Label14.Text = "Cus. Code"
        '
        'PPayDate
        '
        Me.PPayDate.Location = New System.Drawing.Point(487, 10)
        Me.PPayDate.Name = "PPayDate"
        Me.PPayDate.Size = New System.Drawing.Size(116, 20)
        Me.PPayDate.TabIndex = 673
        '
        'partpayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(677, 474)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Psearch)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Ppolicy)
        Me.Controls.Add(Me.Agent)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FUP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.POtherDetails)
        Me.Controls.Add(Me.PAgentCode)
        Me.Controls.Add(Me.PRebate)
        Me.Controls.Add(Me.PAmtDeposit)
        Me.Controls.Add(Me.PBalance)
        Me.Controls.Add(Me.PPremium)
        Me.Controls.Add(Me.PMode33)
        Me.Controls.Add(Me.Pppt)
        Me.Controls.Add(Me.Pterm)
        Me.Controls.Add(Me.PFUP2)
        Me.Controls.Add(Me.Pplan)
        Me.Controls.Add(Me.PCommDate2)
        Me.Controls.Add(Me.PName)
        Me.Controls.Add(Me.PFUP)
        Me.Controls.Add(Me.PCommDate)
        Me.Controls.Add(Me.PMode)
        Me.Controls.Add(Me.CCode)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.PPayDate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "partpayment"
        Me.Text = "Part Payment"
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Psearch As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Ppolicy As System.Windows.Forms.TextBox
    Friend WithEvents Agent As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FUP As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents POtherDetails As System.Windows.Forms.TextBox
    Friend WithEvents PAgentCode As System.Windows.Forms.TextBox
    Friend WithEvents PRebate As System.Windows.Forms.TextBox
    Friend WithEvents PAmtDeposit As System.Windows.Forms.TextBox
    Friend WithEvents PBalance As System.Windows.Forms.TextBox
    Friend WithEvents PPremium As System.Windows.Forms.TextBox
    Friend WithEvents PMode33 As System.Windows.Forms.TextBox
    Friend WithEvents Pppt As System.Windows.Forms.TextBox
    Friend WithEvents Pterm As System.Windows.Forms.TextBox
    Friend WithEvents PFUP2 As System.Windows.Forms.TextBox
    Friend WithEvents Pplan As System.Windows.Forms.TextBox
    Friend WithEvents PCommDate2 As System.Windows.Forms.TextBox
    Friend WithEvents PName As System.Windows.Forms.TextBox
    Friend WithEvents PFUP As System.Windows.Forms.DateTimePicker
    Friend WithEvents PCommDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents PMode As System.Windows.Forms.ComboBox
    Friend WithEvents CCode As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PPayDate As System.Windows.Forms.DateTimePicker
End Class
