<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinPlanSheet2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinPlanSheet2))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtReturnRate = New System.Windows.Forms.TextBox()
        Me.txtWeeklyInstalment = New System.Windows.Forms.TextBox()
        Me.txtMlyInstalment = New System.Windows.Forms.TextBox()
        Me.txtQlyInstalment = New System.Windows.Forms.TextBox()
        Me.txtHlyInstalment = New System.Windows.Forms.TextBox()
        Me.txtAnnualInstalment = New System.Windows.Forms.TextBox()
        Me.txtMlyAmtAfterInflation = New System.Windows.Forms.TextBox()
        Me.txtInflationRate = New System.Windows.Forms.TextBox()
        Me.txtAfterYears = New System.Windows.Forms.TextBox()
        Me.txtMlyPenReqd = New System.Windows.Forms.TextBox()
        Me.txtYlyAmtAfterInflation = New System.Windows.Forms.TextBox()
        Me.txtCorpusReqd = New System.Windows.Forms.TextBox()
        Me.txtIntRate = New System.Windows.Forms.TextBox()
        Me.txtSinglePayment = New System.Windows.Forms.TextBox()
        Me.cmdReCal = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkRed
        Me.Label12.Location = New System.Drawing.Point(25, 260)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(167, 15)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Expected Rate of Return "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkRed
        Me.Label11.Location = New System.Drawing.Point(369, 263)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(161, 15)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Weekly Instalment Reqd"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkRed
        Me.Label10.Location = New System.Drawing.Point(368, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(166, 15)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Monthly Instalment Reqd"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkRed
        Me.Label9.Location = New System.Drawing.Point(370, 162)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(178, 15)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Quarterly Instalment Reqd."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkRed
        Me.Label8.Location = New System.Drawing.Point(369, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(189, 15)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Half Yearly Instalment Reqd."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkRed
        Me.Label7.Location = New System.Drawing.Point(369, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(164, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Annual Instalment Reqd."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkRed
        Me.Label6.Location = New System.Drawing.Point(25, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Mly Pension Amt After Inflation"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkRed
        Me.Label4.Location = New System.Drawing.Point(25, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 15)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Inflation Rate"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(25, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 15)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "After (Years)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(25, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 15)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Monthly Pension Required"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkRed
        Me.Label5.Location = New System.Drawing.Point(25, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(206, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Yly Pension Amt  After  Inflation"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkRed
        Me.Label1.Location = New System.Drawing.Point(25, 298)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 15)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Pension  Required"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DarkRed
        Me.Label14.Location = New System.Drawing.Point(369, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(216, 15)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Yearly Interest Rate on Deposits "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DarkRed
        Me.Label17.Location = New System.Drawing.Point(370, 293)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(145, 15)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Single Payment Reqd"
        '
        'txtReturnRate
        '
        Me.txtReturnRate.Location = New System.Drawing.Point(258, 254)
        Me.txtReturnRate.Name = "txtReturnRate"
        Me.txtReturnRate.Size = New System.Drawing.Size(97, 20)
        Me.txtReturnRate.TabIndex = 5
        '
        'txtWeeklyInstalment
        '
        Me.txtWeeklyInstalment.Location = New System.Drawing.Point(587, 258)
        Me.txtWeeklyInstalment.Name = "txtWeeklyInstalment"
        Me.txtWeeklyInstalment.Size = New System.Drawing.Size(105, 20)
        Me.txtWeeklyInstalment.TabIndex = 12
        '
        'txtMlyInstalment
        '
        Me.txtMlyInstalment.Location = New System.Drawing.Point(586, 198)
        Me.txtMlyInstalment.Name = "txtMlyInstalment"
        Me.txtMlyInstalment.Size = New System.Drawing.Size(105, 20)
        Me.txtMlyInstalment.TabIndex = 11
        '
        'txtQlyInstalment
        '
        Me.txtQlyInstalment.Location = New System.Drawing.Point(587, 159)
        Me.txtQlyInstalment.Name = "txtQlyInstalment"
        Me.txtQlyInstalment.Size = New System.Drawing.Size(105, 20)
        Me.txtQlyInstalment.TabIndex = 10
        '
        'txtHlyInstalment
        '
        Me.txtHlyInstalment.Location = New System.Drawing.Point(587, 82)
        Me.txtHlyInstalment.Name = "txtHlyInstalment"
        Me.txtHlyInstalment.Size = New System.Drawing.Size(105, 20)
        Me.txtHlyInstalment.TabIndex = 9
        '
        'txtAnnualInstalment
        '
        Me.txtAnnualInstalment.Location = New System.Drawing.Point(587, 54)
        Me.txtAnnualInstalment.Name = "txtAnnualInstalment"
        Me.txtAnnualInstalment.Size = New System.Drawing.Size(105, 20)
        Me.txtAnnualInstalment.TabIndex = 8
        '
        'txtMlyAmtAfterInflation
        '
        Me.txtMlyAmtAfterInflation.Location = New System.Drawing.Point(258, 159)
        Me.txtMlyAmtAfterInflation.Name = "txtMlyAmtAfterInflation"
        Me.txtMlyAmtAfterInflation.Size = New System.Drawing.Size(97, 20)
        Me.txtMlyAmtAfterInflation.TabIndex = 3
        '
        'txtInflationRate
        '
        Me.txtInflationRate.Location = New System.Drawing.Point(258, 85)
        Me.txtInflationRate.Name = "txtInflationRate"
        Me.txtInflationRate.Size = New System.Drawing.Size(97, 20)
        Me.txtInflationRate.TabIndex = 2
        '
        'txtAfterYears
        '
        Me.txtAfterYears.Location = New System.Drawing.Point(258, 54)
        Me.txtAfterYears.Name = "txtAfterYears"
        Me.txtAfterYears.Size = New System.Drawing.Size(97, 20)
        Me.txtAfterYears.TabIndex = 1
        '
        'txtMlyPenReqd
        '
        Me.txtMlyPenReqd.Location = New System.Drawing.Point(258, 26)
        Me.txtMlyPenReqd.Name = "txtMlyPenReqd"
        Me.txtMlyPenReqd.Size = New System.Drawing.Size(97, 20)
        Me.txtMlyPenReqd.TabIndex = 0
        '
        'txtYlyAmtAfterInflation
        '
        Me.txtYlyAmtAfterInflation.Location = New System.Drawing.Point(258, 198)
        Me.txtYlyAmtAfterInflation.Name = "txtYlyAmtAfterInflation"
        Me.txtYlyAmtAfterInflation.Size = New System.Drawing.Size(97, 20)
        Me.txtYlyAmtAfterInflation.TabIndex = 4
        '
        'txtCorpusReqd
        '
        Me.txtCorpusReqd.Location = New System.Drawing.Point(258, 293)
        Me.txtCorpusReqd.Name = "txtCorpusReqd"
        Me.txtCorpusReqd.Size = New System.Drawing.Size(97, 20)
        Me.txtCorpusReqd.TabIndex = 6
        '
        'txtIntRate
        '
        Me.txtIntRate.Location = New System.Drawing.Point(587, 26)
        Me.txtIntRate.Name = "txtIntRate"
        Me.txtIntRate.Size = New System.Drawing.Size(105, 20)
        Me.txtIntRate.TabIndex = 7
        '
        'txtSinglePayment
        '
        Me.txtSinglePayment.Location = New System.Drawing.Point(587, 286)
        Me.txtSinglePayment.Name = "txtSinglePayment"
        Me.txtSinglePayment.Size = New System.Drawing.Size(105, 20)
        Me.txtSinglePayment.TabIndex = 13
        '
        'cmdReCal
        '
        Me.cmdReCal.BackColor = System.Drawing.Color.LightSeaGreen
        Me.cmdReCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdReCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReCal.ForeColor = System.Drawing.Color.White
        Me.cmdReCal.Location = New System.Drawing.Point(174, 369)
        Me.cmdReCal.Name = "cmdReCal"
        Me.cmdReCal.Size = New System.Drawing.Size(384, 38)
        Me.cmdReCal.TabIndex = 14
        Me.cmdReCal.Text = "Calculate"
        Me.cmdReCal.UseVisualStyleBackColor = False
        '
        'frmFinPlanSheet2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(748, 468)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtReturnRate)
        Me.Controls.Add(Me.txtWeeklyInstalment)
        Me.Controls.Add(Me.txtMlyInstalment)
        Me.Controls.Add(Me.txtQlyInstalment)
        Me.Controls.Add(Me.txtHlyInstalment)
        Me.Controls.Add(Me.txtAnnualInstalment)
        Me.Controls.Add(Me.txtMlyAmtAfterInflation)
        Me.Controls.Add(Me.txtInflationRate)
        Me.Controls.Add(Me.txtAfterYears)
        Me.Controls.Add(Me.txtMlyPenReqd)
        Me.Controls.Add(Me.txtYlyAmtAfterInflation)
        Me.Controls.Add(Me.txtCorpusReqd)
        Me.Controls.Add(Me.txtIntRate)
        Me.Controls.Add(Me.txtSinglePayment)
        Me.Controls.Add(Me.cmdReCal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFinPlanSheet2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Life Time Pension"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtReturnRate As System.Windows.Forms.TextBox
    Friend WithEvents txtWeeklyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtMlyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtAnnualInstalment As System.Windows.Forms.TextBox
    Friend WithEvents txtMlyAmtAfterInflation As System.Windows.Forms.TextBox
    Friend WithEvents txtInflationRate As System.Windows.Forms.TextBox
    Friend WithEvents txtAfterYears As System.Windows.Forms.TextBox
    Friend WithEvents txtMlyPenReqd As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyAmtAfterInflation As System.Windows.Forms.TextBox
    Friend WithEvents txtCorpusReqd As System.Windows.Forms.TextBox
    Friend WithEvents txtIntRate As System.Windows.Forms.TextBox
    Friend WithEvents txtSinglePayment As System.Windows.Forms.TextBox
    Friend WithEvents cmdReCal As System.Windows.Forms.Button
End Class
