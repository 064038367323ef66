<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinPlanSheet11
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinPlanSheet11))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHLV = New System.Windows.Forms.TextBox()
        Me.txtDiscountRate = New System.Windows.Forms.TextBox()
        Me.cmdCalHLV = New System.Windows.Forms.Button()
        Me.OptionIncreasing = New System.Windows.Forms.RadioButton()
        Me.OptionConstant = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboIncome = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAnnualDisposeableIncome = New System.Windows.Forms.TextBox()
        Me.txtYears = New System.Windows.Forms.TextBox()
        Me.txtGrowthRate = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(12, 137)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 15)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Growth Rate"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(9, 213)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 15)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "Human Life Value"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(311, 173)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 15)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "%"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(9, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Discount rate of"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(206, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Year Wise Disposeable Income"
        '
        'txtHLV
        '
        Me.txtHLV.Location = New System.Drawing.Point(249, 208)
        Me.txtHLV.Name = "txtHLV"
        Me.txtHLV.Size = New System.Drawing.Size(95, 20)
        Me.txtHLV.TabIndex = 53
        '
        'txtDiscountRate
        '
        Me.txtDiscountRate.Location = New System.Drawing.Point(249, 171)
        Me.txtDiscountRate.Name = "txtDiscountRate"
        Me.txtDiscountRate.Size = New System.Drawing.Size(54, 20)
        Me.txtDiscountRate.TabIndex = 51
        '
        'cmdCalHLV
        '
        Me.cmdCalHLV.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.cmdCalHLV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCalHLV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalHLV.ForeColor = System.Drawing.Color.White
        Me.cmdCalHLV.Location = New System.Drawing.Point(176, 250)
        Me.cmdCalHLV.Name = "cmdCalHLV"
        Me.cmdCalHLV.Size = New System.Drawing.Size(158, 32)
        Me.cmdCalHLV.TabIndex = 52
        Me.cmdCalHLV.Text = "Calculate"
        Me.cmdCalHLV.UseVisualStyleBackColor = False
        '
        'OptionIncreasing
        '
        Me.OptionIncreasing.AutoSize = True
        Me.OptionIncreasing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionIncreasing.ForeColor = System.Drawing.Color.Maroon
        Me.OptionIncreasing.Location = New System.Drawing.Point(12, 12)
        Me.OptionIncreasing.Name = "OptionIncreasing"
        Me.OptionIncreasing.Size = New System.Drawing.Size(201, 19)
        Me.OptionIncreasing.TabIndex = 50
        Me.OptionIncreasing.TabStop = True
        Me.OptionIncreasing.Text = "Income Increasing Annually"
        Me.OptionIncreasing.UseVisualStyleBackColor = True
        '
        'OptionConstant
        '
        Me.OptionConstant.AutoSize = True
        Me.OptionConstant.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionConstant.ForeColor = System.Drawing.Color.Maroon
        Me.OptionConstant.Location = New System.Drawing.Point(12, 37)
        Me.OptionConstant.Name = "OptionConstant"
        Me.OptionConstant.Size = New System.Drawing.Size(204, 19)
        Me.OptionConstant.TabIndex = 49
        Me.OptionConstant.TabStop = True
        Me.OptionConstant.Text = "Income Uniform through out"
        Me.OptionConstant.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(315, 140)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 15)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "%"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboIncome)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(377, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(345, 290)
        Me.Panel1.TabIndex = 48
        '
        'ComboIncome
        '
        Me.ComboIncome.BackColor = System.Drawing.Color.Gainsboro
        Me.ComboIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboIncome.ForeColor = System.Drawing.Color.Maroon
        Me.ComboIncome.FormattingEnabled = True
        Me.ComboIncome.ItemHeight = 15
        Me.ComboIncome.Location = New System.Drawing.Point(11, 15)
        Me.ComboIncome.Name = "ComboIncome"
        Me.ComboIncome.Size = New System.Drawing.Size(322, 259)
        Me.ComboIncome.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(12, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 15)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Annual Disposeable Income"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(12, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 15)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Income Years Ahead"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(803, 469)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(238, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Disposeable Income = [Annual Income less taxes"
        '
        'txtAnnualDisposeableIncome
        '
        Me.txtAnnualDisposeableIncome.Location = New System.Drawing.Point(249, 67)
        Me.txtAnnualDisposeableIncome.Name = "txtAnnualDisposeableIncome"
        Me.txtAnnualDisposeableIncome.Size = New System.Drawing.Size(95, 20)
        Me.txtAnnualDisposeableIncome.TabIndex = 43
        '
        'txtYears
        '
        Me.txtYears.Location = New System.Drawing.Point(249, 103)
        Me.txtYears.Name = "txtYears"
        Me.txtYears.Size = New System.Drawing.Size(54, 20)
        Me.txtYears.TabIndex = 42
        '
        'txtGrowthRate
        '
        Me.txtGrowthRate.Location = New System.Drawing.Point(249, 137)
        Me.txtGrowthRate.Name = "txtGrowthRate"
        Me.txtGrowthRate.Size = New System.Drawing.Size(54, 20)
        Me.txtGrowthRate.TabIndex = 41
        '
        'frmFinPlanSheet11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(738, 321)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtHLV)
        Me.Controls.Add(Me.txtDiscountRate)
        Me.Controls.Add(Me.cmdCalHLV)
        Me.Controls.Add(Me.OptionIncreasing)
        Me.Controls.Add(Me.OptionConstant)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAnnualDisposeableIncome)
        Me.Controls.Add(Me.txtYears)
        Me.Controls.Add(Me.txtGrowthRate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFinPlanSheet11"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Human Life Value"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtHLV As TextBox
    Friend WithEvents txtDiscountRate As TextBox
    Friend WithEvents cmdCalHLV As Button
    Friend WithEvents OptionIncreasing As RadioButton
    Friend WithEvents OptionConstant As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ComboIncome As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtAnnualDisposeableIncome As TextBox
    Friend WithEvents txtYears As TextBox
    Friend WithEvents txtGrowthRate As TextBox
End Class
