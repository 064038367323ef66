<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFixDurationPension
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFixDurationPension))
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmdReCal = New System.Windows.Forms.Button()
        Me.txtSinglePayment = New System.Windows.Forms.TextBox()
        Me.txtIntRate = New System.Windows.Forms.TextBox()
        Me.txtCorpusReqd = New System.Windows.Forms.TextBox()
        Me.txtMlyPenReqd = New System.Windows.Forms.TextBox()
        Me.txtAfterYears = New System.Windows.Forms.TextBox()
        Me.txtInflationRate = New System.Windows.Forms.TextBox()
        Me.txtMlyAmtAfterInflation = New System.Windows.Forms.TextBox()
        Me.txtAnnualInstalment = New System.Windows.Forms.TextBox()
        Me.txtHlyInstalment = New System.Windows.Forms.TextBox()
        Me.txtQlyInstalment = New System.Windows.Forms.TextBox()
        Me.txtMlyInstalment = New System.Windows.Forms.TextBox()
        Me.txtWeeklyInstalment = New System.Windows.Forms.TextBox()
        Me.txtReturnRate = New System.Windows.Forms.TextBox()
        Me.txtPensionDuration = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(323, 215)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 15)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Single Payment Reqd"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(322, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(191, 15)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Yly Interest Rate on Deposits"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(3, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(171, 15)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Pension Corpus Required"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(3, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(180, 15)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Monthly Pension Required "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(3, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "After (Years) from NOW "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(3, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 15)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Inflation Rate"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(3, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 15)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Mly Pension Amt After Inflation"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(323, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Annual Instalment Reqd."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(323, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 15)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Half Yearly Instalment Reqd."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(323, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(178, 15)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Quarterly Instalment Reqd."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(323, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 15)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Monthly Instalment Reqd"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(323, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(161, 15)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Weekly Instalment Reqd"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(3, 208)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(198, 15)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Expected Rate of Yly interest  "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(3, 69)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(180, 15)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Pension Duration [in years]"
        '
        'cmdReCal
        '
        Me.cmdReCal.BackColor = System.Drawing.Color.White
        Me.cmdReCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdReCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReCal.ForeColor = System.Drawing.Color.DarkRed
        Me.cmdReCal.Location = New System.Drawing.Point(190, 300)
        Me.cmdReCal.Name = "cmdReCal"
        Me.cmdReCal.Size = New System.Drawing.Size(288, 33)
        Me.cmdReCal.TabIndex = 14
        Me.cmdReCal.Text = "Calculate"
        Me.cmdReCal.UseVisualStyleBackColor = False
        '
        'txtSinglePayment
        '
        Me.txtSinglePayment.Location = New System.Drawing.Point(535, 216)
        Me.txtSinglePayment.Name = "txtSinglePayment"
        Me.txtSinglePayment.Size = New System.Drawing.Size(100, 20)
        Me.txtSinglePayment.TabIndex = 13
        '
        'txtIntRate
        '
        Me.txtIntRate.Location = New System.Drawing.Point(535, 36)
        Me.txtIntRate.Name = "txtIntRate"
        Me.txtIntRate.Size = New System.Drawing.Size(100, 20)
        Me.txtIntRate.TabIndex = 7
        '
        'txtCorpusReqd
        '
        Me.txtCorpusReqd.Location = New System.Drawing.Point(211, 236)
        Me.txtCorpusReqd.Name = "txtCorpusReqd"
        Me.txtCorpusReqd.Size = New System.Drawing.Size(100, 20)
        Me.txtCorpusReqd.TabIndex = 6
        '
        'txtMlyPenReqd
        '
        Me.txtMlyPenReqd.Location = New System.Drawing.Point(211, 33)
        Me.txtMlyPenReqd.Name = "txtMlyPenReqd"
        Me.txtMlyPenReqd.Size = New System.Drawing.Size(100, 20)
        Me.txtMlyPenReqd.TabIndex = 0
        '
        'txtAfterYears
        '
        Me.txtAfterYears.Location = New System.Drawing.Point(211, 98)
        Me.txtAfterYears.Name = "txtAfterYears"
        Me.txtAfterYears.Size = New System.Drawing.Size(100, 20)
        Me.txtAfterYears.TabIndex = 2
        '
        'txtInflationRate
        '
        Me.txtInflationRate.Location = New System.Drawing.Point(211, 133)
        Me.txtInflationRate.Name = "txtInflationRate"
        Me.txtInflationRate.Size = New System.Drawing.Size(100, 20)
        Me.txtInflationRate.TabIndex = 3
        '
        'txtMlyAmtAfterInflation
        '
        Me.txtMlyAmtAfterInflation.Location = New System.Drawing.Point(211, 165)
        Me.txtMlyAmtAfterInflation.Name = "txtMlyAmtAfterInflation"
        Me.txtMlyAmtAfterInflation.Size = New System.Drawing.Size(100, 20)
        Me.txtMlyAmtAfterInflation.TabIndex = 4
        '
        'txtAnnualInstalment
        '
        Me.txtAnnualInstalment.Location = New System.Drawing.Point(535, 66)
        Me.txtAnnualInstalment.Name = "txtAnnualInstalment"
        Me.txtAnnualInstalment.Size = New System.Drawing.Size(100, 20)
        Me.txtAnnualInstalment.TabIndex = 8
        '
        'txtHlyInstalment
        '
        Me.txtHlyInstalment.Location = New System.Drawing.Point(535, 96)
        Me.txtHlyInstalment.Name = "txtHlyInstalment"
        Me.txtHlyInstalment.Size = New System.Drawing.Size(100, 20)
        Me.txtHlyInstalment.TabIndex = 9
        '
        'txtQlyInstalment
        '
        Me.txtQlyInstalment.Location = New System.Drawing.Point(535, 126)
        Me.txtQlyInstalment.Name = "txtQlyInstalment"
        Me.txtQlyInstalment.Size = New System.Drawing.Size(100, 20)
        Me.txtQlyInstalment.TabIndex = 10
        '
        'txtMlyInstalment
        '
        Me.txtMlyInstalment.Location = New System.Drawing.Point(535, 156)
        Me.txtMlyInstalment.Name = "txtMlyInstalment"
        Me.txtMlyInstalment.Size = New System.Drawing.Size(98, 20)
        Me.txtMlyInstalment.TabIndex = 11
        '
        'txtWeeklyInstalment
        '
        Me.txtWeeklyInstalment.Location = New System.Drawing.Point(535, 186)
        Me.txtWeeklyInstalment.Name = "txtWeeklyInstalment"
        Me.txtWeeklyInstalment.Size = New System.Drawing.Size(98, 20)
        Me.txtWeeklyInstalment.TabIndex = 12
        '
        'txtReturnRate
        '
        Me.txtReturnRate.Location = New System.Drawing.Point(211, 202)
        Me.txtReturnRate.Name = "txtReturnRate"
        Me.txtReturnRate.Size = New System.Drawing.Size(103, 20)
        Me.txtReturnRate.TabIndex = 5
        '
        'txtPensionDuration
        '
        Me.txtPensionDuration.Location = New System.Drawing.Point(211, 68)
        Me.txtPensionDuration.Name = "txtPensionDuration"
        Me.txtPensionDuration.Size = New System.Drawing.Size(65, 20)
        Me.txtPensionDuration.TabIndex = 1
        '
        'frmFixDurationPension
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(647, 456)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmdReCal)
        Me.Controls.Add(Me.txtSinglePayment)
        Me.Controls.Add(Me.txtIntRate)
        Me.Controls.Add(Me.txtCorpusReqd)
        Me.Controls.Add(Me.txtMlyPenReqd)
        Me.Controls.Add(Me.txtAfterYears)
        Me.Controls.Add(Me.txtInflationRate)
        Me.Controls.Add(Me.txtMlyAmtAfterInflation)
        Me.Controls.Add(Me.txtAnnualInstalment)
        Me.Controls.Add(Me.txtHlyInstalment)
        Me.Controls.Add(Me.txtQlyInstalment)
        Me.Controls.Add(Me.txtMlyInstalment)
        Me.Controls.Add(Me.txtWeeklyInstalment)
        Me.Controls.Add(Me.txtReturnRate)
        Me.Controls.Add(Me.txtPensionDuration)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFixDurationPension"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fix Duration Pension"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmdReCal As System.Windows.Forms.Button
    Friend WithEvents txtSinglePayment As System.Windows.Forms.TextBox
    Friend WithEvents txtIntRate As System.Windows.Forms.TextBox
    Friend WithEvents txtCorpusReqd As System.Windows.Forms.TextBox
    Friend WithEvents txtMlyPenReqd As System.Windows.Forms.TextBox
    Friend WithEvents txtAfterYears As System.Windows.Forms.TextBox
    Friend WithEvents txtInflationRate As System.Windows.Forms.TextBox
    Friend WithEvents txtMlyAmtAfterInflation As System.Windows.Forms.TextBox
    Friend WithEvents txtAnnualInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtMlyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtWeeklyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtReturnRate As System.Windows.Forms.TextBox
    Friend WithEvents txtPensionDuration As System.Windows.Forms.TextBox
End Class
