<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class calBLS01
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
        Me.ComboPolicy = New System.Windows.Forms.ComboBox()
        Me.ComboMode = New System.Windows.Forms.ComboBox()
        Me.txtPlan = New System.Windows.Forms.TextBox()
        Me.txtPolTerm = New System.Windows.Forms.TextBox()
        Me.txtPPT = New System.Windows.Forms.TextBox()
        Me.txtDOC = New System.Windows.Forms.TextBox()
        Me.txtFUP = New System.Windows.Forms.TextBox()
        Me.txttoday = New System.Windows.Forms.TextBox()
        Me.btnCalculateSelect = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ComboPolicy
        '
        Me.ComboPolicy.FormattingEnabled = True
        Me.ComboPolicy.Location = New System.Drawing.Point(91, 63)
        Me.ComboPolicy.Name = "ComboPolicy"
        Me.ComboPolicy.Size = New System.Drawing.Size(121, 21)
        Me.ComboPolicy.TabIndex = 0
        '
        'ComboMode
        '
        Me.ComboMode.FormattingEnabled = True
        Me.ComboMode.Location = New System.Drawing.Point(91, 107)
        Me.ComboMode.Name = "ComboMode"
        Me.ComboMode.Size = New System.Drawing.Size(121, 21)
        Me.ComboMode.TabIndex = 1
        '
        'txtPlan
        '
        Me.txtPlan.Location = New System.Drawing.Point(91, 147)
        Me.txtPlan.Name = "txtPlan"
        Me.txtPlan.Size = New System.Drawing.Size(100, 20)
        Me.txtPlan.TabIndex = 2
        '
        'txtPolTerm
        '
        Me.txtPolTerm.Location = New System.Drawing.Point(91, 183)
        Me.txtPolTerm.Name = "txtPolTerm"
        Me.txtPolTerm.Size = New System.Drawing.Size(100, 20)
        Me.txtPolTerm.TabIndex = 3
        '
        'txtPPT
        '
        Me.txtPPT.Location = New System.Drawing.Point(91, 209)
        Me.txtPPT.Name = "txtPPT"
        Me.txtPPT.Size = New System.Drawing.Size(100, 20)
        Me.txtPPT.TabIndex = 4
        '
        'txtDOC
        '
        Me.txtDOC.Location = New System.Drawing.Point(91, 250)
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.Size = New System.Drawing.Size(100, 20)
        Me.txtDOC.TabIndex = 5
        '
        'txtFUP
        '
        Me.txtFUP.Location = New System.Drawing.Point(91, 294)
        Me.txtFUP.Name = "txtFUP"
        Me.txtFUP.Size = New System.Drawing.Size(100, 20)
        Me.txtFUP.TabIndex = 6
        '
        'txttoday
        '
        Me.txttoday.Location = New System.Drawing.Point(91, 320)
        Me.txttoday.Name = "txttoday"
        Me.txttoday.Size = New System.Drawing.Size(100, 20)
        Me.txttoday.TabIndex = 7
        '
        'btnCalculateSelect
        '
        Me.btnCalculateSelect.Location = New System.Drawing.Point(100, 373)
        Me.btnCalculateSelect.Name = "btnCalculateSelect"
        Me.btnCalculateSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnCalculateSelect.TabIndex = 8
        Me.btnCalculateSelect.Text = "Button1"
        Me.btnCalculateSelect.UseVisualStyleBackColor = True
        '
        'calBLS01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 408)
        Me.Controls.Add(Me.btnCalculateSelect)
        Me.Controls.Add(Me.txttoday)
        Me.Controls.Add(Me.txtFUP)
        Me.Controls.Add(Me.txtDOC)
        Me.Controls.Add(Me.txtPPT)
        Me.Controls.Add(Me.txtPolTerm)
        Me.Controls.Add(Me.txtPlan)
        Me.Controls.Add(Me.ComboMode)
        Me.Controls.Add(Me.ComboPolicy)
        Me.Name = "calBLS01"
        Me.Text = "calBLS01"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboPolicy As System.Windows.Forms.ComboBox
    Friend WithEvents ComboMode As System.Windows.Forms.ComboBox
    Friend WithEvents txtPlan As System.Windows.Forms.TextBox
    Friend WithEvents txtPolTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtPPT As System.Windows.Forms.TextBox
    Friend WithEvents txtDOC As System.Windows.Forms.TextBox
    Friend WithEvents txtFUP As System.Windows.Forms.TextBox
    Friend WithEvents txttoday As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculateSelect As System.Windows.Forms.Button
End Class
