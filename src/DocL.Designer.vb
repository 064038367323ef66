<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocL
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocL))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.Lblprojectedbonusrate = New System.Windows.Forms.Label()
        Me.Waitpic = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.IndianRed
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(352, 45)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 26)
        Me.Button1.TabIndex = 466
        Me.Button1.Text = "Go"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(13, 80)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(469, 420)
        Me.WebBrowser1.TabIndex = 465
        '
        'txt1
        '
        Me.txt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1.Location = New System.Drawing.Point(67, 45)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(251, 21)
        Me.txt1.TabIndex = 463
        '
        'Lblprojectedbonusrate
        '
        Me.Lblprojectedbonusrate.AutoSize = True
        Me.Lblprojectedbonusrate.BackColor = System.Drawing.Color.Transparent
        Me.Lblprojectedbonusrate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblprojectedbonusrate.ForeColor = System.Drawing.Color.White
        Me.Lblprojectedbonusrate.Location = New System.Drawing.Point(15, 45)
        Me.Lblprojectedbonusrate.Name = "Lblprojectedbonusrate"
        Me.Lblprojectedbonusrate.Size = New System.Drawing.Size(32, 16)
        Me.Lblprojectedbonusrate.TabIndex = 464
        Me.Lblprojectedbonusrate.Text = "City"
        '
        'Waitpic
        '
        Me.Waitpic.ErrorImage = Nothing
        Me.Waitpic.Image = CType(resources.GetObject("Waitpic.Image"), System.Drawing.Image)
        Me.Waitpic.InitialImage = Nothing
        Me.Waitpic.Location = New System.Drawing.Point(92, 174)
        Me.Waitpic.Name = "Waitpic"
        Me.Waitpic.Size = New System.Drawing.Size(300, 108)
        Me.Waitpic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Waitpic.TabIndex = 618
        Me.Waitpic.TabStop = False
        Me.Waitpic.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(118, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(213, 32)
        Me.Label2.TabIndex = 619
        Me.Label2.Text = "Doctor Locator"
        '
        'DocL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Teal
        Me.ClientSize = New System.Drawing.Size(494, 515)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Waitpic)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.Lblprojectedbonusrate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DocL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents Lblprojectedbonusrate As System.Windows.Forms.Label
    Friend WithEvents Waitpic As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As Label
End Class
