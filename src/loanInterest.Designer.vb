<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class loanInterest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(loanInterest))
        Me.btnUpdateLoanInt = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLIDname = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ComboLIDcalDD = New System.Windows.Forms.ComboBox()
        Me.ComboLIDcalMM = New System.Windows.Forms.ComboBox()
        Me.ComboLIDcalYYYY = New System.Windows.Forms.ComboBox()
        Me.ComboLIDpolicyNo = New System.Windows.Forms.ComboBox()
        Me.txtLIDinterestAMOUNT = New System.Windows.Forms.TextBox()
        Me.ComboLIDdocYYYY = New System.Windows.Forms.ComboBox()
        Me.ComboLIDdocMM = New System.Windows.Forms.ComboBox()
        Me.ComboLIDdocDD = New System.Windows.Forms.ComboBox()
        Me.txtLIDintRATE = New System.Windows.Forms.TextBox()
        Me.ComboLIDyyyy = New System.Windows.Forms.ComboBox()
        Me.ComboLIDmm = New System.Windows.Forms.ComboBox()
        Me.ComboLIDdd = New System.Windows.Forms.ComboBox()
        Me.txtLIDLoanAmount = New System.Windows.Forms.TextBox()
        Me.btnCALCULATE = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnUpdateLoanInt
        '
        Me.btnUpdateLoanInt.BackColor = System.Drawing.Color.LightCoral
        Me.btnUpdateLoanInt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUpdateLoanInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateLoanInt.ForeColor = System.Drawing.Color.White
        Me.btnUpdateLoanInt.Location = New System.Drawing.Point(539, 79)
        Me.btnUpdateLoanInt.Name = "btnUpdateLoanInt"
        Me.btnUpdateLoanInt.Size = New System.Drawing.Size(145, 23)
        Me.btnUpdateLoanInt.TabIndex = 48
        Me.btnUpdateLoanInt.Text = "UPDATE LOAN INT"
        Me.btnUpdateLoanInt.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(264, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 15)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "O/S Interest"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(498, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 15)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Int. Rate"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(9, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "As On"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(264, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "D.O.C."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(9, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 15)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Loan Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(498, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 15)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Loan Amount"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(264, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Policy No."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Name"
        '
        'txtLIDname
        '
        Me.txtLIDname.Location = New System.Drawing.Point(91, 14)
        Me.txtLIDname.Name = "txtLIDname"
        Me.txtLIDname.Size = New System.Drawing.Size(166, 20)
        Me.txtLIDname.TabIndex = 39
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(8, 113)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(677, 234)
        Me.DataGridView1.TabIndex = 38
        '
        'ComboLIDcalDD
        '
        Me.ComboLIDcalDD.FormattingEnabled = True
        Me.ComboLIDcalDD.Location = New System.Drawing.Point(91, 85)
        Me.ComboLIDcalDD.Name = "ComboLIDcalDD"
        Me.ComboLIDcalDD.Size = New System.Drawing.Size(45, 21)
        Me.ComboLIDcalDD.TabIndex = 37
        '
        'ComboLIDcalMM
        '
        Me.ComboLIDcalMM.FormattingEnabled = True
        Me.ComboLIDcalMM.Location = New System.Drawing.Point(140, 85)
        Me.ComboLIDcalMM.Name = "ComboLIDcalMM"
        Me.ComboLIDcalMM.Size = New System.Drawing.Size(49, 21)
        Me.ComboLIDcalMM.TabIndex = 36
        '
        'ComboLIDcalYYYY
        '
        Me.ComboLIDcalYYYY.FormattingEnabled = True
        Me.ComboLIDcalYYYY.Location = New System.Drawing.Point(194, 85)
        Me.ComboLIDcalYYYY.Name = "ComboLIDcalYYYY"
        Me.ComboLIDcalYYYY.Size = New System.Drawing.Size(61, 21)
        Me.ComboLIDcalYYYY.TabIndex = 35
        '
        'ComboLIDpolicyNo
        '
        Me.ComboLIDpolicyNo.FormattingEnabled = True
        Me.ComboLIDpolicyNo.Location = New System.Drawing.Point(346, 14)
        Me.ComboLIDpolicyNo.Name = "ComboLIDpolicyNo"
        Me.ComboLIDpolicyNo.Size = New System.Drawing.Size(146, 21)
        Me.ComboLIDpolicyNo.TabIndex = 34
        '
        'txtLIDinterestAMOUNT
        '
        Me.txtLIDinterestAMOUNT.Location = New System.Drawing.Point(346, 87)
        Me.txtLIDinterestAMOUNT.Name = "txtLIDinterestAMOUNT"
        Me.txtLIDinterestAMOUNT.Size = New System.Drawing.Size(146, 20)
        Me.txtLIDinterestAMOUNT.TabIndex = 33
        '
        'ComboLIDdocYYYY
        '
        Me.ComboLIDdocYYYY.FormattingEnabled = True
        Me.ComboLIDdocYYYY.Location = New System.Drawing.Point(437, 51)
        Me.ComboLIDdocYYYY.Name = "ComboLIDdocYYYY"
        Me.ComboLIDdocYYYY.Size = New System.Drawing.Size(55, 21)
        Me.ComboLIDdocYYYY.TabIndex = 32
        '
        'ComboLIDdocMM
        '
        Me.ComboLIDdocMM.FormattingEnabled = True
        Me.ComboLIDdocMM.Location = New System.Drawing.Point(388, 51)
        Me.ComboLIDdocMM.Name = "ComboLIDdocMM"
        Me.ComboLIDdocMM.Size = New System.Drawing.Size(46, 21)
        Me.ComboLIDdocMM.TabIndex = 31
        '
        'ComboLIDdocDD
        '
        Me.ComboLIDdocDD.FormattingEnabled = True
        Me.ComboLIDdocDD.Location = New System.Drawing.Point(347, 51)
        Me.ComboLIDdocDD.Name = "ComboLIDdocDD"
        Me.ComboLIDdocDD.Size = New System.Drawing.Size(36, 21)
        Me.ComboLIDdocDD.TabIndex = 30
        '
        'txtLIDintRATE
        '
        Me.txtLIDintRATE.Location = New System.Drawing.Point(586, 51)
        Me.txtLIDintRATE.Name = "txtLIDintRATE"
        Me.txtLIDintRATE.Size = New System.Drawing.Size(38, 20)
        Me.txtLIDintRATE.TabIndex = 29
        '
        'ComboLIDyyyy
        '
        Me.ComboLIDyyyy.FormattingEnabled = True
        Me.ComboLIDyyyy.Location = New System.Drawing.Point(194, 50)
        Me.ComboLIDyyyy.Name = "ComboLIDyyyy"
        Me.ComboLIDyyyy.Size = New System.Drawing.Size(61, 21)
        Me.ComboLIDyyyy.TabIndex = 28
        '
        'ComboLIDmm
        '
        Me.ComboLIDmm.FormattingEnabled = True
        Me.ComboLIDmm.Location = New System.Drawing.Point(140, 50)
        Me.ComboLIDmm.Name = "ComboLIDmm"
        Me.ComboLIDmm.Size = New System.Drawing.Size(49, 21)
        Me.ComboLIDmm.TabIndex = 27
        '
        'ComboLIDdd
        '
        Me.ComboLIDdd.FormattingEnabled = True
        Me.ComboLIDdd.Location = New System.Drawing.Point(91, 50)
        Me.ComboLIDdd.Name = "ComboLIDdd"
        Me.ComboLIDdd.Size = New System.Drawing.Size(45, 21)
        Me.ComboLIDdd.TabIndex = 26
        '
        'txtLIDLoanAmount
        '
        Me.txtLIDLoanAmount.Location = New System.Drawing.Point(586, 15)
        Me.txtLIDLoanAmount.Name = "txtLIDLoanAmount"
        Me.txtLIDLoanAmount.Size = New System.Drawing.Size(98, 20)
        Me.txtLIDLoanAmount.TabIndex = 25
        '
        'btnCALCULATE
        '
        Me.btnCALCULATE.Location = New System.Drawing.Point(561, 215)
        Me.btnCALCULATE.Name = "btnCALCULATE"
        Me.btnCALCULATE.Size = New System.Drawing.Size(75, 23)
        Me.btnCALCULATE.TabIndex = 49
        Me.btnCALCULATE.Text = "Button1"
        Me.btnCALCULATE.UseVisualStyleBackColor = True
        '
        'loanInterest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CadetBlue
        Me.ClientSize = New System.Drawing.Size(694, 358)
        Me.Controls.Add(Me.btnUpdateLoanInt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLIDname)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ComboLIDcalDD)
        Me.Controls.Add(Me.ComboLIDcalMM)
        Me.Controls.Add(Me.ComboLIDcalYYYY)
        Me.Controls.Add(Me.ComboLIDpolicyNo)
        Me.Controls.Add(Me.txtLIDinterestAMOUNT)
        Me.Controls.Add(Me.ComboLIDdocYYYY)
        Me.Controls.Add(Me.ComboLIDdocMM)
        Me.Controls.Add(Me.ComboLIDdocDD)
        Me.Controls.Add(Me.txtLIDintRATE)
        Me.Controls.Add(Me.ComboLIDyyyy)
        Me.Controls.Add(Me.ComboLIDmm)
        Me.Controls.Add(Me.ComboLIDdd)
        Me.Controls.Add(Me.txtLIDLoanAmount)
        Me.Controls.Add(Me.btnCALCULATE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "loanInterest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loan Interest"
        Me.TopMost = True
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnUpdateLoanInt As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLIDname As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboLIDcalDD As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLIDcalMM As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLIDcalYYYY As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLIDpolicyNo As System.Windows.Forms.ComboBox
    Friend WithEvents txtLIDinterestAMOUNT As System.Windows.Forms.TextBox
    Friend WithEvents ComboLIDdocYYYY As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLIDdocMM As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLIDdocDD As System.Windows.Forms.ComboBox
    Friend WithEvents txtLIDintRATE As System.Windows.Forms.TextBox
    Friend WithEvents ComboLIDyyyy As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLIDmm As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLIDdd As System.Windows.Forms.ComboBox
    Friend WithEvents txtLIDLoanAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnCALCULATE As System.Windows.Forms.Button
End Class
