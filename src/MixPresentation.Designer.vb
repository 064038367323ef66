<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MixPresentation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MixPresentation))
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.PicCover = New System.Windows.Forms.PictureBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Acopy = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GDComboAgencyCode = New System.Windows.Forms.ComboBox()
        Me.btnCompose = New System.Windows.Forms.Button()
        Me.LblPlanType = New System.Windows.Forms.Label()
        Me.PicPDF = New System.Windows.Forms.PictureBox()
        Me.CashFlowMix = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clName = New System.Windows.Forms.Label()
        Me.PlanSummary = New System.Windows.Forms.DataGridView()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlanName = New System.Windows.Forms.Label()
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CashFlowMix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlanSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(467, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(167, 30)
        Me.Button3.TabIndex = 624
        Me.Button3.Text = "Show Presentation"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(294, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(167, 28)
        Me.Button2.TabIndex = 623
        Me.Button2.Text = "Change Cover Page"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(23, 72)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(768, 499)
        Me.WebBrowser1.TabIndex = 622
        '
        'PicCover
        '
        Me.PicCover.Location = New System.Drawing.Point(650, 111)
        Me.PicCover.Name = "PicCover"
        Me.PicCover.Size = New System.Drawing.Size(132, 150)
        Me.PicCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCover.TabIndex = 621
        Me.PicCover.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Maroon
        Me.CheckBox1.Location = New System.Drawing.Point(13, 47)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 19)
        Me.CheckBox1.TabIndex = 620
        Me.CheckBox1.Text = "Surrender Value"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Acopy
        '
        Me.Acopy.AutoSize = True
        Me.Acopy.BackColor = System.Drawing.Color.Transparent
        Me.Acopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acopy.ForeColor = System.Drawing.Color.Maroon
        Me.Acopy.Location = New System.Drawing.Point(13, 28)
        Me.Acopy.Name = "Acopy"
        Me.Acopy.Size = New System.Drawing.Size(97, 19)
        Me.Acopy.TabIndex = 619
        Me.Acopy.Text = "Agent Copy"
        Me.Acopy.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Modern No. 20", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(11, 7)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 616
        Me.Label3.Text = "Agency Code"
        '
        'GDComboAgencyCode
        '
        Me.GDComboAgencyCode.FormattingEnabled = True
        Me.GDComboAgencyCode.Location = New System.Drawing.Point(121, 7)
        Me.GDComboAgencyCode.Margin = New System.Windows.Forms.Padding(2)
        Me.GDComboAgencyCode.Name = "GDComboAgencyCode"
        Me.GDComboAgencyCode.Size = New System.Drawing.Size(161, 21)
        Me.GDComboAgencyCode.TabIndex = 617
        '
        'btnCompose
        '
        Me.btnCompose.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnCompose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCompose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCompose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCompose.ForeColor = System.Drawing.Color.White
        Me.btnCompose.Location = New System.Drawing.Point(637, 2)
        Me.btnCompose.Name = "btnCompose"
        Me.btnCompose.Size = New System.Drawing.Size(158, 30)
        Me.btnCompose.TabIndex = 603
        Me.btnCompose.Text = "Save Presentation"
        Me.btnCompose.UseVisualStyleBackColor = False
        '
        'LblPlanType
        '
        Me.LblPlanType.AutoSize = True
        Me.LblPlanType.Location = New System.Drawing.Point(739, 74)
        Me.LblPlanType.Name = "LblPlanType"
        Me.LblPlanType.Size = New System.Drawing.Size(40, 13)
        Me.LblPlanType.TabIndex = 625
        Me.LblPlanType.Text = "Endow"
        '
        'PicPDF
        '
        Me.PicPDF.Location = New System.Drawing.Point(307, 9)
        Me.PicPDF.Name = "PicPDF"
        Me.PicPDF.Size = New System.Drawing.Size(14, 19)
        Me.PicPDF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicPDF.TabIndex = 627
        Me.PicPDF.TabStop = False
        '
        'CashFlowMix
        '
        Me.CashFlowMix.AllowUserToAddRows = False
        Me.CashFlowMix.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CashFlowMix.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.CashFlowMix.Location = New System.Drawing.Point(819, 210)
        Me.CashFlowMix.Name = "CashFlowMix"
        Me.CashFlowMix.Size = New System.Drawing.Size(222, 277)
        Me.CashFlowMix.TabIndex = 628
        '
        'Column1
        '
        Me.Column1.HeaderText = "Year"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Age"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "RiskCover Normal"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "RiskCover Acc."
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Premium"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "Tax Saved"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Net Premium"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Surrender Value"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Loan Value"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        Me.Column10.HeaderText = "Maturity Value"
        Me.Column10.Name = "Column10"
        '
        'clName
        '
        Me.clName.AutoSize = True
        Me.clName.Location = New System.Drawing.Point(291, 94)
        Me.clName.Name = "clName"
        Me.clName.Size = New System.Drawing.Size(35, 13)
        Me.clName.TabIndex = 629
        Me.clName.Text = "Name"
        '
        'PlanSummary
        '
        Me.PlanSummary.AllowUserToAddRows = False
        Me.PlanSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PlanSummary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column11, Me.Column19, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18})
        Me.PlanSummary.Location = New System.Drawing.Point(819, 100)
        Me.PlanSummary.Name = "PlanSummary"
        Me.PlanSummary.Size = New System.Drawing.Size(521, 104)
        Me.PlanSummary.TabIndex = 630
        '
        'Column11
        '
        Me.Column11.HeaderText = "Sr. No."
        Me.Column11.Name = "Column11"
        '
        'Column19
        '
        Me.Column19.HeaderText = "Plan/Term/PPT"
        Me.Column19.Name = "Column19"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Sum Assured"
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.HeaderText = "Yearly"
        Me.Column13.Name = "Column13"
        '
        'Column14
        '
        Me.Column14.HeaderText = "Half-Yly"
        Me.Column14.Name = "Column14"
        '
        'Column15
        '
        Me.Column15.HeaderText = "Quarterly"
        Me.Column15.Name = "Column15"
        '
        'Column16
        '
        Me.Column16.HeaderText = "ECS/SSS"
        Me.Column16.Name = "Column16"
        '
        'Column17
        '
        Me.Column17.HeaderText = "Monthly"
        Me.Column17.Name = "Column17"
        '
        'Column18
        '
        Me.Column18.HeaderText = "Single"
        Me.Column18.Name = "Column18"
        '
        'PlanName
        '
        Me.PlanName.AutoSize = True
        Me.PlanName.Location = New System.Drawing.Point(328, 94)
        Me.PlanName.Name = "PlanName"
        Me.PlanName.Size = New System.Drawing.Size(56, 13)
        Me.PlanName.TabIndex = 631
        Me.PlanName.Text = "PlanName"
        '
        'MixPresentation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumTurquoise
        Me.ClientSize = New System.Drawing.Size(808, 592)
        Me.Controls.Add(Me.PlanSummary)
        Me.Controls.Add(Me.CashFlowMix)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.PlanName)
        Me.Controls.Add(Me.clName)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PicCover)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Acopy)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GDComboAgencyCode)
        Me.Controls.Add(Me.btnCompose)
        Me.Controls.Add(Me.LblPlanType)
        Me.Controls.Add(Me.PicPDF)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MixPresentation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Presentation"
        CType(Me.PicCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPDF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CashFlowMix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlanSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents PicCover As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Acopy As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents btnCompose As System.Windows.Forms.Button
    Friend WithEvents LblPlanType As System.Windows.Forms.Label
    Friend WithEvents PicPDF As System.Windows.Forms.PictureBox
    Friend WithEvents CashFlowMix As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clName As System.Windows.Forms.Label
    Friend WithEvents PlanSummary As System.Windows.Forms.DataGridView
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlanName As System.Windows.Forms.Label

End Class
