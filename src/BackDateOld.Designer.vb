<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackDateOld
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackDateOld))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPremium = New System.Windows.Forms.TextBox()
        Me.Combomode = New System.Windows.Forms.ComboBox()
        Me.ComboPlan = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDBIamount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCal = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BackDOC = New System.Windows.Forms.DateTimePicker()
        Me.BackToday = New System.Windows.Forms.DateTimePicker()
        Me.BackStart = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(170, 270)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(111, 20)
        Me.TextBox1.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 273)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Total"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Premium"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 15)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Mode"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 15)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Plan"
        '
        'txtPremium
        '
        Me.txtPremium.Location = New System.Drawing.Point(171, 156)
        Me.txtPremium.Name = "txtPremium"
        Me.txtPremium.Size = New System.Drawing.Size(112, 20)
        Me.txtPremium.TabIndex = 7
        '
        'Combomode
        '
        Me.Combomode.Items.AddRange(New Object() {"Yearly", "Half-Yearly", "Quarterly", "Monthly", "Single"})
        Me.Combomode.FormattingEnabled = True
        Me.Combomode.Location = New System.Drawing.Point(170, 188)
        Me.Combomode.Name = "Combomode"
        Me.Combomode.Size = New System.Drawing.Size(112, 21)
        Me.Combomode.TabIndex = 8
        '
        'ComboPlan
        '
        Me.ComboPlan.Items.AddRange(New Object() {"002", "005", "008", "041", "043", "048", "088", "089", "090", "091", "102", "103", "106", "107", "108", "114", "133", "147", "148", "150", "152", "159", "160", "162", "165", "167", "168", "169", "171", "174", "178", "184", "185", "814", "815", "816", "820", "821", "822", "823"})
        Me.ComboPlan.FormattingEnabled = True
        Me.ComboPlan.Location = New System.Drawing.Point(169, 38)
        Me.ComboPlan.Name = "ComboPlan"
        Me.ComboPlan.Size = New System.Drawing.Size(201, 21)
        Me.ComboPlan.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Back Dating Interest"
        '
        'txtDBIamount
        '
        Me.txtDBIamount.Location = New System.Drawing.Point(170, 232)
        Me.txtDBIamount.Name = "txtDBIamount"
        Me.txtDBIamount.Size = New System.Drawing.Size(111, 20)
        Me.txtDBIamount.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 15)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Today's Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 15)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Commencement Date"
        '
        'btnCal
        '
        Me.btnCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCal.Location = New System.Drawing.Point(169, 317)
        Me.btnCal.Name = "btnCal"
        Me.btnCal.Size = New System.Drawing.Size(201, 34)
        Me.btnCal.TabIndex = 11
        Me.btnCal.Text = "CALCULATE"
        Me.btnCal.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(115, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(206, 25)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Back Date Interest"
        '
        'BackDOC
        '
        Me.BackDOC.Location = New System.Drawing.Point(173, 93)
        Me.BackDOC.Name = "BackDOC"
        Me.BackDOC.Size = New System.Drawing.Size(108, 20)
        Me.BackDOC.TabIndex = 21
        '
        'BackToday
        '
        Me.BackToday.Location = New System.Drawing.Point(173, 127)
        Me.BackToday.Name = "BackToday"
        Me.BackToday.Size = New System.Drawing.Size(108, 20)
        Me.BackToday.TabIndex = 22
        '
        'BackStart
        '
        Me.BackStart.Location = New System.Drawing.Point(456, 268)
        Me.BackStart.Name = "BackStart"
        Me.BackStart.Size = New System.Drawing.Size(92, 20)
        Me.BackStart.TabIndex = 23
        '
        'BackDateOld
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(434, 406)
        Me.Controls.Add(Me.BackStart)
        Me.Controls.Add(Me.BackToday)
        Me.Controls.Add(Me.BackDOC)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPremium)
        Me.Controls.Add(Me.Combomode)
        Me.Controls.Add(Me.ComboPlan)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDBIamount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "BackDateOld"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Back Date Interest"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPremium As System.Windows.Forms.TextBox
    Friend WithEvents Combomode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPlan As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDBIamount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCal As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BackDOC As System.Windows.Forms.DateTimePicker
    Friend WithEvents BackToday As System.Windows.Forms.DateTimePicker
    Friend WithEvents BackStart As System.Windows.Forms.TextBox
End Class
