<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinPlanSheet3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFinPlanSheet3))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMlyPension = New System.Windows.Forms.TextBox()
        Me.cmdReCal = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMlyPremium = New System.Windows.Forms.TextBox()
        Me.txtYlyPremium = New System.Windows.Forms.TextBox()
        Me.txtDefPeriod = New System.Windows.Forms.TextBox()
        Me.txtAIR = New System.Windows.Forms.TextBox()
        Me.txtCorpusBuilt = New System.Windows.Forms.TextBox()
        Me.txtROC = New System.Windows.Forms.TextBox()
        Me.txtYlyPension = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(19, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Monthly Premium"
        '
        'txtMlyPension
        '
        Me.txtMlyPension.Location = New System.Drawing.Point(230, 206)
        Me.txtMlyPension.Name = "txtMlyPension"
        Me.txtMlyPension.Size = New System.Drawing.Size(100, 20)
        Me.txtMlyPension.TabIndex = 7
        '
        'cmdReCal
        '
        Me.cmdReCal.BackColor = System.Drawing.Color.SeaShell
        Me.cmdReCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdReCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReCal.ForeColor = System.Drawing.Color.Maroon
        Me.cmdReCal.Location = New System.Drawing.Point(27, 303)
        Me.cmdReCal.Name = "cmdReCal"
        Me.cmdReCal.Size = New System.Drawing.Size(295, 37)
        Me.cmdReCal.TabIndex = 8
        Me.cmdReCal.Text = "Calculate"
        Me.cmdReCal.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(19, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Annualised Premium"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(19, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Deferment Period "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(19, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(179, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Accumulation Interest Rate"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(19, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 15)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Corpus Built"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(19, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(181, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Percentage  Rate of Return"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(19, 184)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Annualised Pension"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(19, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 15)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Monthly Pension"
        '
        'txtMlyPremium
        '
        Me.txtMlyPremium.Location = New System.Drawing.Point(230, 33)
        Me.txtMlyPremium.Name = "txtMlyPremium"
        Me.txtMlyPremium.Size = New System.Drawing.Size(100, 20)
        Me.txtMlyPremium.TabIndex = 0
        '
        'txtYlyPremium
        '
        Me.txtYlyPremium.Location = New System.Drawing.Point(230, 57)
        Me.txtYlyPremium.Name = "txtYlyPremium"
        Me.txtYlyPremium.Size = New System.Drawing.Size(100, 20)
        Me.txtYlyPremium.TabIndex = 1
        '
        'txtDefPeriod
        '
        Me.txtDefPeriod.Location = New System.Drawing.Point(230, 81)
        Me.txtDefPeriod.Name = "txtDefPeriod"
        Me.txtDefPeriod.Size = New System.Drawing.Size(100, 20)
        Me.txtDefPeriod.TabIndex = 2
        '
        'txtAIR
        '
        Me.txtAIR.Location = New System.Drawing.Point(230, 106)
        Me.txtAIR.Name = "txtAIR"
        Me.txtAIR.Size = New System.Drawing.Size(100, 20)
        Me.txtAIR.TabIndex = 3
        '
        'txtCorpusBuilt
        '
        Me.txtCorpusBuilt.Location = New System.Drawing.Point(230, 131)
        Me.txtCorpusBuilt.Name = "txtCorpusBuilt"
        Me.txtCorpusBuilt.Size = New System.Drawing.Size(100, 20)
        Me.txtCorpusBuilt.TabIndex = 4
        '
        'txtROC
        '
        Me.txtROC.Location = New System.Drawing.Point(230, 157)
        Me.txtROC.Name = "txtROC"
        Me.txtROC.Size = New System.Drawing.Size(100, 20)
        Me.txtROC.TabIndex = 5
        '
        'txtYlyPension
        '
        Me.txtYlyPension.Location = New System.Drawing.Point(230, 182)
        Me.txtYlyPension.Name = "txtYlyPension"
        Me.txtYlyPension.Size = New System.Drawing.Size(100, 20)
        Me.txtYlyPension.TabIndex = 6
        '
        'frmFinPlanSheet3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(375, 391)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMlyPension)
        Me.Controls.Add(Me.cmdReCal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMlyPremium)
        Me.Controls.Add(Me.txtYlyPremium)
        Me.Controls.Add(Me.txtDefPeriod)
        Me.Controls.Add(Me.txtAIR)
        Me.Controls.Add(Me.txtCorpusBuilt)
        Me.Controls.Add(Me.txtROC)
        Me.Controls.Add(Me.txtYlyPension)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFinPlanSheet3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Life Time Pension"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMlyPension As System.Windows.Forms.TextBox
    Friend WithEvents cmdReCal As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMlyPremium As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyPremium As System.Windows.Forms.TextBox
    Friend WithEvents txtDefPeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtAIR As System.Windows.Forms.TextBox
    Friend WithEvents txtCorpusBuilt As System.Windows.Forms.TextBox
    Friend WithEvents txtROC As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyPension As System.Windows.Forms.TextBox
End Class
