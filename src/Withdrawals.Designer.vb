<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Withdrawals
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
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CBW2 = New System.Windows.Forms.CheckBox()
        Me.CBW1 = New System.Windows.Forms.CheckBox()
        Me.CBW3 = New System.Windows.Forms.CheckBox()
        Me.txtW1Fr = New System.Windows.Forms.TextBox()
        Me.txtW2Fr = New System.Windows.Forms.TextBox()
        Me.txtW3Fr = New System.Windows.Forms.TextBox()
        Me.txtW1To = New System.Windows.Forms.TextBox()
        Me.txtW2To = New System.Windows.Forms.TextBox()
        Me.txtW3To = New System.Windows.Forms.TextBox()
        Me.txtWamt3 = New System.Windows.Forms.TextBox()
        Me.txtWamt1 = New System.Windows.Forms.TextBox()
        Me.txtWamt2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFromAge = New System.Windows.Forms.TextBox()
        Me.txtToAge = New System.Windows.Forms.TextBox()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(272, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "AND"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.CBW2)
        Me.Panel3.Controls.Add(Me.CBW1)
        Me.Panel3.Controls.Add(Me.CBW3)
        Me.Panel3.Controls.Add(Me.txtW1Fr)
        Me.Panel3.Controls.Add(Me.txtW2Fr)
        Me.Panel3.Controls.Add(Me.txtW3Fr)
        Me.Panel3.Controls.Add(Me.txtW1To)
        Me.Panel3.Controls.Add(Me.txtW2To)
        Me.Panel3.Controls.Add(Me.txtW3To)
        Me.Panel3.Controls.Add(Me.txtWamt3)
        Me.Panel3.Controls.Add(Me.txtWamt1)
        Me.Panel3.Controls.Add(Me.txtWamt2)
        Me.Panel3.Location = New System.Drawing.Point(15, 104)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(362, 127)
        Me.Panel3.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(78, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "From Age"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(158, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "To Age"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(247, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Amount"
        '
        'CBW2
        '
        Me.CBW2.AutoSize = True
        Me.CBW2.Location = New System.Drawing.Point(6, 63)
        Me.CBW2.Name = "CBW2"
        Me.CBW2.Size = New System.Drawing.Size(57, 17)
        Me.CBW2.TabIndex = 14
        Me.CBW2.Text = "CBW2"
        Me.CBW2.UseVisualStyleBackColor = True
        '
        'CBW1
        '
        Me.CBW1.AutoSize = True
        Me.CBW1.Location = New System.Drawing.Point(6, 34)
        Me.CBW1.Name = "CBW1"
        Me.CBW1.Size = New System.Drawing.Size(57, 17)
        Me.CBW1.TabIndex = 13
        Me.CBW1.Text = "CBW1"
        Me.CBW1.UseVisualStyleBackColor = True
        '
        'CBW3
        '
        Me.CBW3.AutoSize = True
        Me.CBW3.Location = New System.Drawing.Point(6, 91)
        Me.CBW3.Name = "CBW3"
        Me.CBW3.Size = New System.Drawing.Size(57, 17)
        Me.CBW3.TabIndex = 12
        Me.CBW3.Text = "CBW3"
        Me.CBW3.UseVisualStyleBackColor = True
        '
        'txtW1Fr
        '
        Me.txtW1Fr.Location = New System.Drawing.Point(84, 32)
        Me.txtW1Fr.Name = "txtW1Fr"
        Me.txtW1Fr.Size = New System.Drawing.Size(38, 20)
        Me.txtW1Fr.TabIndex = 5
        '
        'txtW2Fr
        '
        Me.txtW2Fr.Location = New System.Drawing.Point(83, 60)
        Me.txtW2Fr.Name = "txtW2Fr"
        Me.txtW2Fr.Size = New System.Drawing.Size(38, 20)
        Me.txtW2Fr.TabIndex = 11
        '
        'txtW3Fr
        '
        Me.txtW3Fr.Location = New System.Drawing.Point(83, 87)
        Me.txtW3Fr.Name = "txtW3Fr"
        Me.txtW3Fr.Size = New System.Drawing.Size(38, 20)
        Me.txtW3Fr.TabIndex = 10
        '
        'txtW1To
        '
        Me.txtW1To.Location = New System.Drawing.Point(162, 31)
        Me.txtW1To.Name = "txtW1To"
        Me.txtW1To.Size = New System.Drawing.Size(38, 20)
        Me.txtW1To.TabIndex = 9
        '
        'txtW2To
        '
        Me.txtW2To.Location = New System.Drawing.Point(163, 60)
        Me.txtW2To.Name = "txtW2To"
        Me.txtW2To.Size = New System.Drawing.Size(38, 20)
        Me.txtW2To.TabIndex = 8
        '
        'txtW3To
        '
        Me.txtW3To.Location = New System.Drawing.Point(163, 86)
        Me.txtW3To.Name = "txtW3To"
        Me.txtW3To.Size = New System.Drawing.Size(38, 20)
        Me.txtW3To.TabIndex = 7
        '
        'txtWamt3
        '
        Me.txtWamt3.Location = New System.Drawing.Point(237, 86)
        Me.txtWamt3.Name = "txtWamt3"
        Me.txtWamt3.Size = New System.Drawing.Size(86, 20)
        Me.txtWamt3.TabIndex = 5
        '
        'txtWamt1
        '
        Me.txtWamt1.Location = New System.Drawing.Point(237, 32)
        Me.txtWamt1.Name = "txtWamt1"
        Me.txtWamt1.Size = New System.Drawing.Size(84, 20)
        Me.txtWamt1.TabIndex = 6
        '
        'txtWamt2
        '
        Me.txtWamt2.Location = New System.Drawing.Point(237, 59)
        Me.txtWamt2.Name = "txtWamt2"
        Me.txtWamt2.Size = New System.Drawing.Size(84, 20)
        Me.txtWamt2.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(193, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "802 WITHDRAWALS BETWEEN AGE"
        '
        'txtFromAge
        '
        Me.txtFromAge.Location = New System.Drawing.Point(235, 27)
        Me.txtFromAge.Name = "txtFromAge"
        Me.txtFromAge.Size = New System.Drawing.Size(33, 20)
        Me.txtFromAge.TabIndex = 12
        '
        'txtToAge
        '
        Me.txtToAge.Location = New System.Drawing.Point(309, 26)
        Me.txtToAge.Name = "txtToAge"
        Me.txtToAge.Size = New System.Drawing.Size(33, 20)
        Me.txtToAge.TabIndex = 11
        '
        'Withdrawals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 260)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFromAge)
        Me.Controls.Add(Me.txtToAge)
        Me.Name = "Withdrawals"
        Me.Text = "Perfect"
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CBW2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBW1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBW3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtW1Fr As System.Windows.Forms.TextBox
    Friend WithEvents txtW2Fr As System.Windows.Forms.TextBox
    Friend WithEvents txtW3Fr As System.Windows.Forms.TextBox
    Friend WithEvents txtW1To As System.Windows.Forms.TextBox
    Friend WithEvents txtW2To As System.Windows.Forms.TextBox
    Friend WithEvents txtW3To As System.Windows.Forms.TextBox
    Friend WithEvents txtWamt3 As System.Windows.Forms.TextBox
    Friend WithEvents txtWamt1 As System.Windows.Forms.TextBox
    Friend WithEvents txtWamt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFromAge As System.Windows.Forms.TextBox
    Friend WithEvents txtToAge As System.Windows.Forms.TextBox
End Class
