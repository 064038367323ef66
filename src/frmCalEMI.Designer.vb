<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalEMI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalEMI))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtLoanAmt = New System.Windows.Forms.TextBox()
        Me.txtiRate = New System.Windows.Forms.TextBox()
        Me.txtRterm = New System.Windows.Forms.TextBox()
        Me.txtEMI = New System.Windows.Forms.TextBox()
        Me.comboMode = New System.Windows.Forms.ComboBox()
        Me.cmdSchedule = New System.Windows.Forms.Button()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(42, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 15)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Interest Rate"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(44, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 15)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Loan Amount"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(42, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Repayment Peiod (Years"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(42, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Repayment Mode"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(42, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 15)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "E.M.I."
        '
        'txtLoanAmt
        '
        Me.txtLoanAmt.Location = New System.Drawing.Point(302, 58)
        Me.txtLoanAmt.Name = "txtLoanAmt"
        Me.txtLoanAmt.Size = New System.Drawing.Size(109, 20)
        Me.txtLoanAmt.TabIndex = 0
        '
        'txtiRate
        '
        Me.txtiRate.Location = New System.Drawing.Point(302, 95)
        Me.txtiRate.Name = "txtiRate"
        Me.txtiRate.Size = New System.Drawing.Size(109, 20)
        Me.txtiRate.TabIndex = 1
        '
        'txtRterm
        '
        Me.txtRterm.Location = New System.Drawing.Point(302, 133)
        Me.txtRterm.Name = "txtRterm"
        Me.txtRterm.Size = New System.Drawing.Size(109, 20)
        Me.txtRterm.TabIndex = 2
        '
        'txtEMI
        '
        Me.txtEMI.Location = New System.Drawing.Point(302, 208)
        Me.txtEMI.Name = "txtEMI"
        Me.txtEMI.Size = New System.Drawing.Size(109, 20)
        Me.txtEMI.TabIndex = 4
        '
        'comboMode
        '
        Me.comboMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.comboMode.FormattingEnabled = True
        Me.comboMode.Location = New System.Drawing.Point(302, 171)
        Me.comboMode.Name = "comboMode"
        Me.comboMode.Size = New System.Drawing.Size(109, 21)
        Me.comboMode.TabIndex = 3
        '
        'cmdSchedule
        '
        Me.cmdSchedule.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.cmdSchedule.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSchedule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSchedule.ForeColor = System.Drawing.Color.White
        Me.cmdSchedule.Location = New System.Drawing.Point(232, 262)
        Me.cmdSchedule.Name = "cmdSchedule"
        Me.cmdSchedule.Size = New System.Drawing.Size(179, 30)
        Me.cmdSchedule.TabIndex = 30
        Me.cmdSchedule.Text = "Repayment Schedule"
        Me.cmdSchedule.UseVisualStyleBackColor = False
        '
        'cmdCalculate
        '
        Me.cmdCalculate.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.cmdCalculate.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCalculate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalculate.ForeColor = System.Drawing.Color.White
        Me.cmdCalculate.Location = New System.Drawing.Point(45, 262)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(162, 30)
        Me.cmdCalculate.TabIndex = 5
        Me.cmdCalculate.Text = "Calculate"
        Me.cmdCalculate.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(114, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 25)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "EMI Calculator"
        '
        'frmCalEMI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.ClientSize = New System.Drawing.Size(467, 358)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLoanAmt)
        Me.Controls.Add(Me.txtiRate)
        Me.Controls.Add(Me.txtRterm)
        Me.Controls.Add(Me.txtEMI)
        Me.Controls.Add(Me.comboMode)
        Me.Controls.Add(Me.cmdSchedule)
        Me.Controls.Add(Me.cmdCalculate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCalEMI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EMI Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLoanAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtiRate As System.Windows.Forms.TextBox
    Friend WithEvents txtRterm As System.Windows.Forms.TextBox
    Friend WithEvents txtEMI As System.Windows.Forms.TextBox
    Friend WithEvents comboMode As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSchedule As System.Windows.Forms.Button
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
