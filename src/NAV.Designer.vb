<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NAV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NAV))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Waitpic = New System.Windows.Forms.PictureBox()
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(640, 703)
        Me.WebBrowser1.TabIndex = 0
        '
        'Waitpic
        '
        Me.Waitpic.ErrorImage = Nothing
        Me.Waitpic.Image = CType(resources.GetObject("Waitpic.Image"), System.Drawing.Image)
        Me.Waitpic.InitialImage = Nothing
        Me.Waitpic.Location = New System.Drawing.Point(120, 285)
        Me.Waitpic.Margin = New System.Windows.Forms.Padding(4)
        Me.Waitpic.Name = "Waitpic"
        Me.Waitpic.Size = New System.Drawing.Size(400, 133)
        Me.Waitpic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Waitpic.TabIndex = 619
        Me.Waitpic.TabStop = False
        Me.Waitpic.Visible = False
        '
        'NAV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(640, 703)
        Me.Controls.Add(Me.Waitpic)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "NAV"
        Me.Text = "NAV"
        Me.TopMost = True
        CType(Me.Waitpic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Waitpic As System.Windows.Forms.PictureBox
End Class
