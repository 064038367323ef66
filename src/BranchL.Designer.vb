<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BranchL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BranchL))
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.Lblprojectedbonusrate = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Waitpic = New System.Windows.Forms.PictureBox()
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt1
        '
        Me.txt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1.Location = New System.Drawing.Point(156, 39)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(163, 21)
        Me.txt1.TabIndex = 401
        '
        'Lblprojectedbonusrate
        '
        Me.Lblprojectedbonusrate.AutoSize = True
        Me.Lblprojectedbonusrate.BackColor = System.Drawing.Color.Transparent
        Me.Lblprojectedbonusrate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblprojectedbonusrate.ForeColor = System.Drawing.Color.Black
        Me.Lblprojectedbonusrate.Location = New System.Drawing.Point(34, 44)
        Me.Lblprojectedbonusrate.Name = "Lblprojectedbonusrate"
        Me.Lblprojectedbonusrate.Size = New System.Drawing.Size(90, 16)
        Me.Lblprojectedbonusrate.TabIndex = 402
        Me.Lblprojectedbonusrate.Text = "Branch Code"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 70)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(469, 420)
        Me.WebBrowser1.TabIndex = 403
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Teal
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(348, 37)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 26)
        Me.Button1.TabIndex = 462
        Me.Button1.Text = "Go"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(158, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 25)
        Me.Label5.TabIndex = 616
        Me.Label5.Text = "Branch Locator"
        '
        'Waitpic
        '
        Me.Waitpic.ErrorImage = Nothing
        Me.Waitpic.Image = CType(resources.GetObject("Waitpic.Image"), System.Drawing.Image)
        Me.Waitpic.InitialImage = Nothing
        Me.Waitpic.Location = New System.Drawing.Point(98, 197)
        Me.Waitpic.Name = "Waitpic"
        Me.Waitpic.Size = New System.Drawing.Size(300, 108)
        Me.Waitpic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Waitpic.TabIndex = 617
        Me.Waitpic.TabStop = False
        Me.Waitpic.Visible = False
        '
        'BranchL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PowderBlue
        Me.ClientSize = New System.Drawing.Size(497, 502)
        Me.Controls.Add(Me.Waitpic)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.Lblprojectedbonusrate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BranchL"
        Me.TopMost = True
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Lblprojectedbonusrate As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Waitpic As PictureBox
End Class
