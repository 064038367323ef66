<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Medical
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Medical))
        Me.txtQName = New System.Windows.Forms.TextBox()
        Me.txtqagelbd = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPlan = New System.Windows.Forms.TextBox()
        Me.txtSA = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTRsa = New System.Windows.Forms.TextBox()
        Me.btnNEXT = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSumAtRisk = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCIRsa = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPolTerm = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboMF = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txttitle = New System.Windows.Forms.ComboBox()
        Me.txtDOB = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TodayH = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPlanNamex = New System.Windows.Forms.TextBox()
        Me.txtPPSA = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPPT = New System.Windows.Forms.TextBox()
        Me.btnWhetherMedOrNonMed = New System.Windows.Forms.Button()
        Me.btnREPORTS = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtQName
        '
        Me.txtQName.Location = New System.Drawing.Point(106, 11)
        Me.txtQName.Name = "txtQName"
        Me.txtQName.Size = New System.Drawing.Size(163, 20)
        Me.txtQName.TabIndex = 0
        '
        'txtqagelbd
        '
        Me.txtqagelbd.Location = New System.Drawing.Point(602, 11)
        Me.txtqagelbd.Name = "txtqagelbd"
        Me.txtqagelbd.Size = New System.Drawing.Size(33, 20)
        Me.txtqagelbd.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(574, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Age"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Plan Code"
        '
        'txtPlan
        '
        Me.txtPlan.Location = New System.Drawing.Point(82, 43)
        Me.txtPlan.Name = "txtPlan"
        Me.txtPlan.Size = New System.Drawing.Size(80, 20)
        Me.txtPlan.TabIndex = 5
        '
        'txtSA
        '
        Me.txtSA.Location = New System.Drawing.Point(560, 45)
        Me.txtSA.Name = "txtSA"
        Me.txtSA.Size = New System.Drawing.Size(75, 20)
        Me.txtSA.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(467, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Sum Assured"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(151, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Term Rider S.A."
        '
        'txtTRsa
        '
        Me.txtTRsa.Location = New System.Drawing.Point(266, 83)
        Me.txtTRsa.Name = "txtTRsa"
        Me.txtTRsa.Size = New System.Drawing.Size(87, 20)
        Me.txtTRsa.TabIndex = 9
        '
        'btnNEXT
        '
        Me.btnNEXT.Location = New System.Drawing.Point(796, 317)
        Me.btnNEXT.Name = "btnNEXT"
        Me.btnNEXT.Size = New System.Drawing.Size(172, 31)
        Me.btnNEXT.TabIndex = 10
        Me.btnNEXT.Text = "Finalise Categorisation"
        Me.btnNEXT.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Sum Assured At Risk"
        '
        'txtSumAtRisk
        '
        Me.txtSumAtRisk.Location = New System.Drawing.Point(141, 126)
        Me.txtSumAtRisk.Name = "txtSumAtRisk"
        Me.txtSumAtRisk.Size = New System.Drawing.Size(92, 20)
        Me.txtSumAtRisk.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(239, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "CIR S.A."
        '
        'txtCIRsa
        '
        Me.txtCIRsa.Location = New System.Drawing.Point(309, 130)
        Me.txtCIRsa.Name = "txtCIRsa"
        Me.txtCIRsa.Size = New System.Drawing.Size(80, 20)
        Me.txtCIRsa.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(184, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Pol. Term"
        '
        'txtPolTerm
        '
        Me.txtPolTerm.Location = New System.Drawing.Point(266, 43)
        Me.txtPolTerm.Name = "txtPolTerm"
        Me.txtPolTerm.Size = New System.Drawing.Size(53, 20)
        Me.txtPolTerm.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(379, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(126, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "S.A. during prev. 2 years "
        '
        'ComboMF
        '
        Me.ComboMF.FormattingEnabled = True
        Me.ComboMF.Location = New System.Drawing.Point(68, 80)
        Me.ComboMF.Name = "ComboMF"
        Me.ComboMF.Size = New System.Drawing.Size(67, 21)
        Me.ComboMF.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Sex"
        '
        'txttitle
        '
        Me.txttitle.FormattingEnabled = True
        Me.txttitle.Location = New System.Drawing.Point(49, 11)
        Me.txttitle.Name = "txttitle"
        Me.txttitle.Size = New System.Drawing.Size(53, 21)
        Me.txttitle.TabIndex = 20
        '
        'txtDOB
        '
        Me.txtDOB.CustomFormat = "dd/MM/yyyy"
        Me.txtDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDOB.Location = New System.Drawing.Point(470, 12)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(98, 20)
        Me.txtDOB.TabIndex = 21
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(433, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "D.O.B."
        '
        'TodayH
        '
        Me.TodayH.CustomFormat = "dd/MM/yyyy"
        Me.TodayH.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TodayH.Location = New System.Drawing.Point(335, 11)
        Me.TodayH.Name = "TodayH"
        Me.TodayH.Size = New System.Drawing.Size(92, 20)
        Me.TodayH.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(282, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Today"
        '
        'txtPlanNamex
        '
        Me.txtPlanNamex.Location = New System.Drawing.Point(873, 13)
        Me.txtPlanNamex.Name = "txtPlanNamex"
        Me.txtPlanNamex.Size = New System.Drawing.Size(80, 20)
        Me.txtPlanNamex.TabIndex = 25
        '
        'txtPPSA
        '
        Me.txtPPSA.Location = New System.Drawing.Point(563, 83)
        Me.txtPPSA.Name = "txtPPSA"
        Me.txtPPSA.Size = New System.Drawing.Size(71, 20)
        Me.txtPPSA.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(361, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "PPT"
        '
        'txtPPT
        '
        Me.txtPPT.Location = New System.Drawing.Point(405, 42)
        Me.txtPPT.Name = "txtPPT"
        Me.txtPPT.Size = New System.Drawing.Size(39, 20)
        Me.txtPPT.TabIndex = 28
        '
        'btnWhetherMedOrNonMed
        '
        Me.btnWhetherMedOrNonMed.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnWhetherMedOrNonMed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWhetherMedOrNonMed.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWhetherMedOrNonMed.ForeColor = System.Drawing.Color.White
        Me.btnWhetherMedOrNonMed.Location = New System.Drawing.Point(405, 125)
        Me.btnWhetherMedOrNonMed.Name = "btnWhetherMedOrNonMed"
        Me.btnWhetherMedOrNonMed.Size = New System.Drawing.Size(230, 26)
        Me.btnWhetherMedOrNonMed.TabIndex = 29
        Me.btnWhetherMedOrNonMed.Text = "Click Here"
        Me.btnWhetherMedOrNonMed.UseVisualStyleBackColor = False
        '
        'btnREPORTS
        '
        Me.btnREPORTS.Location = New System.Drawing.Point(697, 393)
        Me.btnREPORTS.Name = "btnREPORTS"
        Me.btnREPORTS.Size = New System.Drawing.Size(255, 48)
        Me.btnREPORTS.TabIndex = 30
        Me.btnREPORTS.Text = "btnREPORTS"
        Me.btnREPORTS.UseVisualStyleBackColor = True
        '
        'Medical
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(653, 298)
        Me.Controls.Add(Me.btnREPORTS)
        Me.Controls.Add(Me.btnWhetherMedOrNonMed)
        Me.Controls.Add(Me.txtPPT)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPPSA)
        Me.Controls.Add(Me.txtPlanNamex)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TodayH)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDOB)
        Me.Controls.Add(Me.txttitle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboMF)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtPolTerm)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtCIRsa)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtSumAtRisk)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnNEXT)
        Me.Controls.Add(Me.txtTRsa)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSA)
        Me.Controls.Add(Me.txtPlan)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtqagelbd)
        Me.Controls.Add(Me.txtQName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Medical"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Medical Requirement"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtQName As System.Windows.Forms.TextBox
    Friend WithEvents txtqagelbd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPlan As System.Windows.Forms.TextBox
    Friend WithEvents txtSA As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTRsa As System.Windows.Forms.TextBox
    Friend WithEvents btnNEXT As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSumAtRisk As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCIRsa As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPolTerm As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboMF As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txttitle As System.Windows.Forms.ComboBox
    Friend WithEvents txtDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TodayH As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPlanNamex As System.Windows.Forms.TextBox
    Friend WithEvents txtPPSA As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPPT As System.Windows.Forms.TextBox
    Friend WithEvents btnWhetherMedOrNonMed As System.Windows.Forms.Button
    Friend WithEvents btnREPORTS As System.Windows.Forms.Button
End Class
