<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReRegistration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReRegistration))
        Me.Label27 = New System.Windows.Forms.Label()
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnOld = New System.Windows.Forms.Button()
        Me.btnOTP = New System.Windows.Forms.Button()
        Me.txtSoft = New System.Windows.Forms.ComboBox()
        Me.txtOTP = New System.Windows.Forms.TextBox()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(83, 79)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 15)
        Me.Label27.TabIndex = 171
        Me.Label27.Text = "Software"
        '
        'WebBrowser3
        '
        Me.WebBrowser3.Location = New System.Drawing.Point(96, 220)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.ScriptErrorsSuppressed = True
        Me.WebBrowser3.Size = New System.Drawing.Size(579, 116)
        Me.WebBrowser3.TabIndex = 170
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Goldenrod
        Me.Panel6.Location = New System.Drawing.Point(51, 142)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(771, 20)
        Me.Panel6.TabIndex = 169
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(225, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(274, 20)
        Me.Label21.TabIndex = 110
        Me.Label21.Text = "Re-Registration(System Change)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(93, 189)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 15)
        Me.Label18.TabIndex = 122
        Me.Label18.Text = "Enter OTP Code"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(83, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(161, 15)
        Me.Label16.TabIndex = 120
        Me.Label16.Text = "Mobile No. (Registered)"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.btnBack)
        Me.Panel3.Controls.Add(Me.btnOld)
        Me.Panel3.Controls.Add(Me.btnOTP)
        Me.Panel3.Controls.Add(Me.txtSoft)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.WebBrowser3)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.txtOTP)
        Me.Panel3.Controls.Add(Me.txtMobile)
        Me.Panel3.Location = New System.Drawing.Point(-12, -2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(742, 468)
        Me.Panel3.TabIndex = 132
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(343, 256)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox3.TabIndex = 177
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(428, 354)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(205, 23)
        Me.btnBack.TabIndex = 174
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnOld
        '
        Me.btnOld.Location = New System.Drawing.Point(112, 354)
        Me.btnOld.Name = "btnOld"
        Me.btnOld.Size = New System.Drawing.Size(233, 23)
        Me.btnOld.TabIndex = 173
        Me.btnOld.Text = "Registered Now"
        Me.btnOld.UseVisualStyleBackColor = True
        '
        'btnOTP
        '
        Me.btnOTP.Location = New System.Drawing.Point(257, 102)
        Me.btnOTP.Name = "btnOTP"
        Me.btnOTP.Size = New System.Drawing.Size(216, 23)
        Me.btnOTP.TabIndex = 165
        Me.btnOTP.Text = "Send OTP"
        Me.btnOTP.UseVisualStyleBackColor = True
        '
        'txtSoft
        '
        Me.txtSoft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtSoft.FormattingEnabled = True
        Me.txtSoft.Items.AddRange(New Object() {"Perfect Agent Plus", "Perfect CLIA Plus", "Perfect DO Plus"})
        Me.txtSoft.Location = New System.Drawing.Point(257, 73)
        Me.txtSoft.Name = "txtSoft"
        Me.txtSoft.Size = New System.Drawing.Size(216, 21)
        Me.txtSoft.TabIndex = 172
        '
        'txtOTP
        '
        Me.txtOTP.Location = New System.Drawing.Point(257, 184)
        Me.txtOTP.MaxLength = 10
        Me.txtOTP.Name = "txtOTP"
        Me.txtOTP.Size = New System.Drawing.Size(216, 20)
        Me.txtOTP.TabIndex = 113
        Me.txtOTP.Tag = ""
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(257, 47)
        Me.txtMobile.MaxLength = 10
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(216, 20)
        Me.txtMobile.TabIndex = 111
        Me.txtMobile.Tag = ""
        '
        'ReRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(718, 462)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ReRegistration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReRegistration"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnOld As System.Windows.Forms.Button
    Friend WithEvents btnOTP As System.Windows.Forms.Button
    Friend WithEvents txtSoft As System.Windows.Forms.ComboBox
    Friend WithEvents txtOTP As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
End Class
