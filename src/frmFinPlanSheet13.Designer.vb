<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinPlanSheet13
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinPlanSheet13))
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtInterestRate = New System.Windows.Forms.TextBox()
        Me.txtDepositAmount = New System.Windows.Forms.TextBox()
        Me.ComboMonths = New System.Windows.Forms.ComboBox()
        Me.txtInstalment = New System.Windows.Forms.TextBox()
        Me.ComboDuration = New System.Windows.Forms.ComboBox()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(297, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 15)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "MONTHS"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(300, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "YEARS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(61, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Discount Rate"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(56, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Single Amount Deposit Needed"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(56, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 15)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = " Withdrawn End Of  Every"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(56, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Pension Amount Required "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(56, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(163, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = " Pension  Required Year"
        '
        'txtInterestRate
        '
        Me.txtInterestRate.Location = New System.Drawing.Point(272, 135)
        Me.txtInterestRate.Name = "txtInterestRate"
        Me.txtInterestRate.Size = New System.Drawing.Size(107, 20)
        Me.txtInterestRate.TabIndex = 2
        '
        'txtDepositAmount
        '
        Me.txtDepositAmount.Location = New System.Drawing.Point(273, 217)
        Me.txtDepositAmount.Name = "txtDepositAmount"
        Me.txtDepositAmount.Size = New System.Drawing.Size(106, 20)
        Me.txtDepositAmount.TabIndex = 4
        '
        'ComboMonths
        '
        Me.ComboMonths.FormattingEnabled = True
        Me.ComboMonths.Location = New System.Drawing.Point(272, 102)
        Me.ComboMonths.Name = "ComboMonths"
        Me.ComboMonths.Size = New System.Drawing.Size(107, 21)
        Me.ComboMonths.TabIndex = 1
        '
        'txtInstalment
        '
        Me.txtInstalment.Location = New System.Drawing.Point(272, 40)
        Me.txtInstalment.Name = "txtInstalment"
        Me.txtInstalment.Size = New System.Drawing.Size(107, 20)
        Me.txtInstalment.TabIndex = 0
        '
        'ComboDuration
        '
        Me.ComboDuration.FormattingEnabled = True
        Me.ComboDuration.Location = New System.Drawing.Point(272, 183)
        Me.ComboDuration.Name = "ComboDuration"
        Me.ComboDuration.Size = New System.Drawing.Size(107, 21)
        Me.ComboDuration.TabIndex = 3
        '
        'cmdCalculate
        '
        Me.cmdCalculate.BackColor = System.Drawing.Color.PaleGreen
        Me.cmdCalculate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCalculate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalculate.ForeColor = System.Drawing.Color.Black
        Me.cmdCalculate.Location = New System.Drawing.Point(119, 295)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(244, 31)
        Me.cmdCalculate.TabIndex = 5
        Me.cmdCalculate.Text = "Please Click Here"
        Me.cmdCalculate.UseVisualStyleBackColor = False
        '
        'frmFinPlanSheet13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(455, 404)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtInterestRate)
        Me.Controls.Add(Me.txtDepositAmount)
        Me.Controls.Add(Me.ComboMonths)
        Me.Controls.Add(Me.txtInstalment)
        Me.Controls.Add(Me.ComboDuration)
        Me.Controls.Add(Me.cmdCalculate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFinPlanSheet13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Single Deposit Fix Pension"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtInterestRate As System.Windows.Forms.TextBox
    Friend WithEvents txtDepositAmount As System.Windows.Forms.TextBox
    Friend WithEvents ComboMonths As System.Windows.Forms.ComboBox
    Friend WithEvents txtInstalment As System.Windows.Forms.TextBox
    Friend WithEvents ComboDuration As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
End Class
