<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Clubbenefits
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCM = New System.Windows.Forms.Button()
        Me.btnZM = New System.Windows.Forms.Button()
        Me.btnDM = New System.Windows.Forms.Button()
        Me.btnBM = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Club Membership Benefits"
        '
        'btnCM
        '
        Me.btnCM.Location = New System.Drawing.Point(20, 45)
        Me.btnCM.Name = "btnCM"
        Me.btnCM.Size = New System.Drawing.Size(310, 28)
        Me.btnCM.TabIndex = 1
        Me.btnCM.Text = "CM  -  CLUB MEMBERSHIP BENEFITS"
        Me.btnCM.UseVisualStyleBackColor = True
        '
        'btnZM
        '
        Me.btnZM.Location = New System.Drawing.Point(20, 83)
        Me.btnZM.Name = "btnZM"
        Me.btnZM.Size = New System.Drawing.Size(310, 28)
        Me.btnZM.TabIndex = 2
        Me.btnZM.Text = "ZM  -  CLUB MEMBERSHIP BENEFITS"
        Me.btnZM.UseVisualStyleBackColor = True
        '
        'btnDM
        '
        Me.btnDM.Location = New System.Drawing.Point(20, 121)
        Me.btnDM.Name = "btnDM"
        Me.btnDM.Size = New System.Drawing.Size(310, 28)
        Me.btnDM.TabIndex = 3
        Me.btnDM.Text = "DM  -  CLUB MEMBERSHIP BENEFITS"
        Me.btnDM.UseVisualStyleBackColor = True
        '
        'btnBM
        '
        Me.btnBM.Location = New System.Drawing.Point(20, 159)
        Me.btnBM.Name = "btnBM"
        Me.btnBM.Size = New System.Drawing.Size(310, 28)
        Me.btnBM.TabIndex = 4
        Me.btnBM.Text = "BM  -  CLUB MEMBERSHIP BENEFITS"
        Me.btnBM.UseVisualStyleBackColor = True
        '
        'Clubbenefits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 230)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCM)
        Me.Controls.Add(Me.btnZM)
        Me.Controls.Add(Me.btnDM)
        Me.Controls.Add(Me.btnBM)
        Me.Name = "Clubbenefits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Club Membership Benefits"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCM As System.Windows.Forms.Button
    Friend WithEvents btnZM As System.Windows.Forms.Button
    Friend WithEvents btnDM As System.Windows.Forms.Button
    Friend WithEvents btnBM As System.Windows.Forms.Button
End Class
