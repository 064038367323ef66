<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registration))
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtActPass = New System.Windows.Forms.TextBox()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnOld = New System.Windows.Forms.Button()
        Me.btnReg = New System.Windows.Forms.Button()
        Me.txtSoft = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtLICcode = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtSysID = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnDemoToFull = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSales = New System.Windows.Forms.TextBox()
        Me.txtDivision = New System.Windows.Forms.TextBox()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.txtCusName = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(338, 350)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox3.TabIndex = 177
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(365, 231)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(69, 15)
        Me.Label28.TabIndex = 176
        Me.Label28.Text = "Password"
        '
        'txtActPass
        '
        Me.txtActPass.Location = New System.Drawing.Point(440, 230)
        Me.txtActPass.MaxLength = 10
        Me.txtActPass.Name = "txtActPass"
        Me.txtActPass.Size = New System.Drawing.Size(135, 20)
        Me.txtActPass.TabIndex = 175
        Me.txtActPass.Tag = ""
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(491, 430)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(100, 23)
        Me.btnBack.TabIndex = 174
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnOld
        '
        Me.btnOld.Location = New System.Drawing.Point(359, 429)
        Me.btnOld.Name = "btnOld"
        Me.btnOld.Size = New System.Drawing.Size(100, 23)
        Me.btnOld.TabIndex = 173
        Me.btnOld.Text = "Show Old ID"
        Me.btnOld.UseVisualStyleBackColor = True
        '
        'btnReg
        '
        Me.btnReg.Location = New System.Drawing.Point(121, 430)
        Me.btnReg.Name = "btnReg"
        Me.btnReg.Size = New System.Drawing.Size(100, 23)
        Me.btnReg.TabIndex = 165
        Me.btnReg.Text = "Registration"
        Me.btnReg.UseVisualStyleBackColor = True
        '
        'txtSoft
        '
        Me.txtSoft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSoft.FormattingEnabled = True
        Me.txtSoft.Items.AddRange(New Object() {"Perfect Agent Plus", "Perfect CLIA Plus", "Perfect DO Plus"})
        Me.txtSoft.Location = New System.Drawing.Point(231, 281)
        Me.txtSoft.Name = "txtSoft"
        Me.txtSoft.Size = New System.Drawing.Size(345, 21)
        Me.txtSoft.TabIndex = 172
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(131, 284)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 15)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "Software"
        '
        'WebBrowser3
        '
        Me.WebBrowser3.Location = New System.Drawing.Point(123, 308)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.ScriptErrorsSuppressed = True
        Me.WebBrowser3.Size = New System.Drawing.Size(468, 116)
        Me.WebBrowser3.TabIndex = 170
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Goldenrod
        Me.Panel6.Controls.Add(Me.Label26)
        Me.Panel6.Location = New System.Drawing.Point(-18, 257)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(813, 20)
        Me.Panel6.TabIndex = 169
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(352, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(115, 15)
        Me.Label26.TabIndex = 171
        Me.Label26.Text = "Select Your Apps"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Goldenrod
        Me.Panel5.Location = New System.Drawing.Point(-34, 151)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(811, 10)
        Me.Panel5.TabIndex = 168
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(134, 69)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 15)
        Me.Label25.TabIndex = 167
        Me.Label25.Text = "Agency Code"
        '
        'txtLICcode
        '
        Me.txtLICcode.Location = New System.Drawing.Point(229, 64)
        Me.txtLICcode.MaxLength = 30
        Me.txtLICcode.Name = "txtLICcode"
        Me.txtLICcode.Size = New System.Drawing.Size(347, 20)
        Me.txtLICcode.TabIndex = 166
        Me.txtLICcode.Tag = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(356, 109)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.TabIndex = 165
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Enabled = False
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(57, 257)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 15)
        Me.Label23.TabIndex = 126
        Me.Label23.Text = "System ID"
        '
        'txtSysID
        '
        Me.txtSysID.Location = New System.Drawing.Point(157, 257)
        Me.txtSysID.MaxLength = 10
        Me.txtSysID.Name = "txtSysID"
        Me.txtSysID.ReadOnly = True
        Me.txtSysID.Size = New System.Drawing.Size(316, 20)
        Me.txtSysID.TabIndex = 125
        Me.txtSysID.Tag = ""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(278, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(156, 20)
        Me.Label21.TabIndex = 110
        Me.Label21.Text = "Basic Registration"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(130, 234)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 15)
        Me.Label20.TabIndex = 124
        Me.Label20.Text = "Sales ID"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(134, 125)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 15)
        Me.Label19.TabIndex = 123
        Me.Label19.Text = "Division"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(131, 202)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 15)
        Me.Label18.TabIndex = 122
        Me.Label18.Text = "Mail ID"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(134, 95)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 15)
        Me.Label17.TabIndex = 121
        Me.Label17.Text = "Branch Code"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(131, 170)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 15)
        Me.Label16.TabIndex = 120
        Me.Label16.Text = "Mobile No."
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel3.Controls.Add(Me.btnDemoToFull)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.txtActPass)
        Me.Panel3.Controls.Add(Me.btnBack)
        Me.Panel3.Controls.Add(Me.btnOld)
        Me.Panel3.Controls.Add(Me.btnReg)
        Me.Panel3.Controls.Add(Me.txtSoft)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.WebBrowser3)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.txtLICcode)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.txtSysID)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.txtSales)
        Me.Panel3.Controls.Add(Me.txtDivision)
        Me.Panel3.Controls.Add(Me.txtMail)
        Me.Panel3.Controls.Add(Me.txtBranch)
        Me.Panel3.Controls.Add(Me.txtMobile)
        Me.Panel3.Controls.Add(Me.txtCusName)
        Me.Panel3.Location = New System.Drawing.Point(3, -1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(728, 468)
        Me.Panel3.TabIndex = 131
        '
        'btnDemoToFull
        '
        Me.btnDemoToFull.Location = New System.Drawing.Point(241, 429)
        Me.btnDemoToFull.Name = "btnDemoToFull"
        Me.btnDemoToFull.Size = New System.Drawing.Size(100, 23)
        Me.btnDemoToFull.TabIndex = 178
        Me.btnDemoToFull.Text = "Demo To Full"
        Me.btnDemoToFull.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(134, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 15)
        Me.Label15.TabIndex = 119
        Me.Label15.Text = "Name"
        '
        'txtSales
        '
        Me.txtSales.Location = New System.Drawing.Point(229, 229)
        Me.txtSales.MaxLength = 10
        Me.txtSales.Name = "txtSales"
        Me.txtSales.Size = New System.Drawing.Size(130, 20)
        Me.txtSales.TabIndex = 115
        Me.txtSales.Tag = ""
        '
        'txtDivision
        '
        Me.txtDivision.Location = New System.Drawing.Point(229, 124)
        Me.txtDivision.Name = "txtDivision"
        Me.txtDivision.ReadOnly = True
        Me.txtDivision.Size = New System.Drawing.Size(347, 20)
        Me.txtDivision.TabIndex = 114
        Me.txtDivision.Tag = ""
        '
        'txtMail
        '
        Me.txtMail.Location = New System.Drawing.Point(231, 197)
        Me.txtMail.MaxLength = 30
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(345, 20)
        Me.txtMail.TabIndex = 113
        Me.txtMail.Tag = ""
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(229, 94)
        Me.txtBranch.MaxLength = 10
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(347, 20)
        Me.txtBranch.TabIndex = 112
        Me.txtBranch.Tag = ""
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(231, 167)
        Me.txtMobile.MaxLength = 10
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(345, 20)
        Me.txtMobile.TabIndex = 111
        Me.txtMobile.Tag = ""
        '
        'txtCusName
        '
        Me.txtCusName.Location = New System.Drawing.Point(229, 37)
        Me.txtCusName.MaxLength = 30
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(347, 20)
        Me.txtCusName.TabIndex = 110
        Me.txtCusName.Tag = ""
        '
        'Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 473)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtActPass As System.Windows.Forms.TextBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnOld As System.Windows.Forms.Button
    Friend WithEvents btnReg As System.Windows.Forms.Button
    Friend WithEvents txtSoft As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtLICcode As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtSysID As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSales As System.Windows.Forms.TextBox
    Friend WithEvents txtDivision As System.Windows.Forms.TextBox
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtCusName As System.Windows.Forms.TextBox
    Friend WithEvents btnDemoToFull As System.Windows.Forms.Button
End Class
