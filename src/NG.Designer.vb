<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NG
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
        Me.RBMain = New System.Windows.Forms.RadioButton()
        Me.RB6 = New System.Windows.Forms.RadioButton()
        Me.RB7 = New System.Windows.Forms.RadioButton()
        Me.RB8 = New System.Windows.Forms.RadioButton()
        Me.RB9 = New System.Windows.Forms.RadioButton()
        Me.RB10 = New System.Windows.Forms.RadioButton()
        Me.statusNew = New System.Windows.Forms.TextBox()
        Me.revival = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'RBMain
        '
        Me.RBMain.Location = New System.Drawing.Point(12, 12)
        Me.RBMain.Name = "RBMain"
        Me.RBMain.Size = New System.Drawing.Size(200, 17)
        Me.RBMain.TabIndex = 0
        Me.RBMain.Text = "<html><head><script type=""text/javascript"">AAAAAAAAAA</script></head><body></body></html>"
        '
        'RB6
        '
        Me.RB6.Location = New System.Drawing.Point(12, 35)
        Me.RB6.Name = "RB6"
        Me.RB6.Size = New System.Drawing.Size(200, 17)
        Me.RB6.TabIndex = 1
        Me.RB6.Text = ""
        '
        'RB7
        '
        Me.RB7.Location = New System.Drawing.Point(12, 58)
        Me.RB7.Name = "RB7"
        Me.RB7.Size = New System.Drawing.Size(200, 17)
        Me.RB7.TabIndex = 2
        Me.RB7.Text = ""
        '
        'RB8
        '
        Me.RB8.Location = New System.Drawing.Point(12, 81)
        Me.RB8.Name = "RB8"
        Me.RB8.Size = New System.Drawing.Size(200, 17)
        Me.RB8.TabIndex = 3
        Me.RB8.Text = ""
        '
        'RB9
        '
        Me.RB9.Location = New System.Drawing.Point(12, 104)
        Me.RB9.Name = "RB9"
        Me.RB9.Size = New System.Drawing.Size(200, 17)
        Me.RB9.TabIndex = 4
        Me.RB9.Text = ""
        '
        'RB10
        '
        Me.RB10.Location = New System.Drawing.Point(12, 127)
        Me.RB10.Name = "RB10"
        Me.RB10.Size = New System.Drawing.Size(200, 17)
        Me.RB10.TabIndex = 5
        Me.RB10.Text = ""
        '
        'statusNew
        '
        Me.statusNew.Location = New System.Drawing.Point(230, 12)
        Me.statusNew.Multiline = True
        Me.statusNew.Name = "statusNew"
        Me.statusNew.Size = New System.Drawing.Size(300, 200)
        Me.statusNew.TabIndex = 6
        Me.statusNew.Text = "Date : {date}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Name : {Name}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Policy No : {PolicyNo}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "DOC : {DOCDate}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Age : {Age}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Sum Assured : {SA}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Plan : {PlanNo} {PlanName}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Term / PPT : {Term} / {PPT}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Premium : {Premium} (With Tax : {TAX}) {Mode}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "FUP : {FUP}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Last Paid : {LAST}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Maturity : {Mat}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Status : {Status}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "NACH Monthly : {NFET}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Branch : {Branch}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Agent : {AgentName}"
        '
        'revival
        '
        Me.revival.Location = New System.Drawing.Point(230, 220)
        Me.revival.Multiline = True
        Me.revival.Name = "revival"
        Me.revival.Size = New System.Drawing.Size(300, 60)
        Me.revival.TabIndex = 7
        Me.revival.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Revival : {NoOfIns} Instalments, Late Fee {LateFee}, Total {TotalPremium} (Valid Upto {ValidUpto})" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Revival Possible Till : {ValidTill}"
        '
        'NG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 292)
        Me.Controls.Add(Me.revival)
        Me.Controls.Add(Me.statusNew)
        Me.Controls.Add(Me.RB10)
        Me.Controls.Add(Me.RB9)
        Me.Controls.Add(Me.RB8)
        Me.Controls.Add(Me.RB7)
        Me.Controls.Add(Me.RB6)
        Me.Controls.Add(Me.RBMain)
        Me.Name = "NG"
        Me.Text = "NG"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RBMain As System.Windows.Forms.RadioButton
    Friend WithEvents RB6 As System.Windows.Forms.RadioButton
    Friend WithEvents RB7 As System.Windows.Forms.RadioButton
    Friend WithEvents RB8 As System.Windows.Forms.RadioButton
    Friend WithEvents RB9 As System.Windows.Forms.RadioButton
    Friend WithEvents RB10 As System.Windows.Forms.RadioButton
    Friend WithEvents statusNew As System.Windows.Forms.TextBox
    Friend WithEvents revival As System.Windows.Forms.TextBox
End Class
