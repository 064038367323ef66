<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inputtoPresentationNEW_EP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inputtoPresentationNEW_EP))
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnModifyPP = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnGenPPP = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboTaxRate = New System.Windows.Forms.ComboBox()
        Me.btnShowULIP = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnCLOSE = New System.Windows.Forms.Button()
        Me.btnDELETE = New System.Windows.Forms.Button()
        Me.btnGenerationPresentation = New System.Windows.Forms.Button()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDoModification = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Column3
        '
        Me.Column3.HeaderText = "Select"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 50
        '
        'btnModifyPP
        '
        Me.btnModifyPP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnModifyPP.Location = New System.Drawing.Point(504, 553)
        Me.btnModifyPP.Name = "btnModifyPP"
        Me.btnModifyPP.Size = New System.Drawing.Size(75, 38)
        Me.btnModifyPP.TabIndex = 115
        Me.btnModifyPP.Text = "Button1"
        Me.btnModifyPP.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(783, 564)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 17)
        Me.PictureBox1.TabIndex = 113
        Me.PictureBox1.TabStop = False
        '
        'btnGenPPP
        '
        Me.btnGenPPP.BackColor = System.Drawing.SystemColors.HighlightText
        Me.btnGenPPP.BackgroundImage = CType(resources.GetObject("btnGenPPP.BackgroundImage"), System.Drawing.Image)
        Me.btnGenPPP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGenPPP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGenPPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenPPP.ForeColor = System.Drawing.Color.Maroon
        Me.btnGenPPP.Location = New System.Drawing.Point(514, 420)
        Me.btnGenPPP.Name = "btnGenPPP"
        Me.btnGenPPP.Size = New System.Drawing.Size(245, 26)
        Me.btnGenPPP.TabIndex = 112
        Me.btnGenPPP.Text = "Make Family Plans"
        Me.btnGenPPP.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(319, 428)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 15)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "Tax Slab"
        '
        'ComboTaxRate
        '
        Me.ComboTaxRate.FormattingEnabled = True
        Me.ComboTaxRate.Location = New System.Drawing.Point(317, 460)
        Me.ComboTaxRate.Name = "ComboTaxRate"
        Me.ComboTaxRate.Size = New System.Drawing.Size(67, 21)
        Me.ComboTaxRate.TabIndex = 110
        '
        'btnShowULIP
        '
        Me.btnShowULIP.BackColor = System.Drawing.SystemColors.HighlightText
        Me.btnShowULIP.BackgroundImage = CType(resources.GetObject("btnShowULIP.BackgroundImage"), System.Drawing.Image)
        Me.btnShowULIP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnShowULIP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShowULIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowULIP.ForeColor = System.Drawing.Color.Maroon
        Me.btnShowULIP.Location = New System.Drawing.Point(158, 565)
        Me.btnShowULIP.Name = "btnShowULIP"
        Me.btnShowULIP.Size = New System.Drawing.Size(114, 26)
        Me.btnShowULIP.TabIndex = 109
        Me.btnShowULIP.Text = "ULIP CASH FLOW"
        Me.btnShowULIP.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(385, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 15)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Earlier Presentations"
        '
        'Column12
        '
        Me.Column12.HeaderText = "Name"
        Me.Column12.Name = "Column12"
        '
        'btnCLOSE
        '
        Me.btnCLOSE.BackColor = System.Drawing.SystemColors.HighlightText
        Me.btnCLOSE.BackgroundImage = CType(resources.GetObject("btnCLOSE.BackgroundImage"), System.Drawing.Image)
        Me.btnCLOSE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCLOSE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLOSE.ForeColor = System.Drawing.Color.Maroon
        Me.btnCLOSE.Location = New System.Drawing.Point(871, 455)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(114, 26)
        Me.btnCLOSE.TabIndex = 107
        Me.btnCLOSE.Text = "CLOSE"
        Me.btnCLOSE.UseVisualStyleBackColor = False
        '
        'btnDELETE
        '
        Me.btnDELETE.BackColor = System.Drawing.SystemColors.HighlightText
        Me.btnDELETE.BackgroundImage = CType(resources.GetObject("btnDELETE.BackgroundImage"), System.Drawing.Image)
        Me.btnDELETE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDELETE.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDELETE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDELETE.ForeColor = System.Drawing.Color.Maroon
        Me.btnDELETE.Location = New System.Drawing.Point(871, 420)
        Me.btnDELETE.Name = "btnDELETE"
        Me.btnDELETE.Size = New System.Drawing.Size(114, 26)
        Me.btnDELETE.TabIndex = 106
        Me.btnDELETE.Text = "Remove"
        Me.btnDELETE.UseVisualStyleBackColor = False
        '
        'btnGenerationPresentation
        '
        Me.btnGenerationPresentation.BackColor = System.Drawing.SystemColors.HighlightText
        Me.btnGenerationPresentation.BackgroundImage = CType(resources.GetObject("btnGenerationPresentation.BackgroundImage"), System.Drawing.Image)
        Me.btnGenerationPresentation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnGenerationPresentation.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGenerationPresentation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerationPresentation.ForeColor = System.Drawing.Color.Maroon
        Me.btnGenerationPresentation.Location = New System.Drawing.Point(514, 455)
        Me.btnGenerationPresentation.Name = "btnGenerationPresentation"
        Me.btnGenerationPresentation.Size = New System.Drawing.Size(245, 26)
        Me.btnGenerationPresentation.TabIndex = 104
        Me.btnGenerationPresentation.Text = "Show Presentation"
        Me.btnGenerationPresentation.UseVisualStyleBackColor = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "CSR NO"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Acc Sum Assd"
        Me.Column5.Name = "Column5"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Base Sum Assd"
        Me.Column4.Name = "Column4"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Plan Code / Terms"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 90
        '
        'D1
        '
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column2, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column3})
        Me.D1.Location = New System.Drawing.Point(0, 37)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(980, 356)
        Me.D1.TabIndex = 105
        '
        'Column6
        '
        Me.Column6.HeaderText = "Term Sum Assd"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "CIR sum Assd"
        Me.Column7.Name = "Column7"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mode"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = "Premium"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "PSR 1"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 80
        '
        'Column10
        '
        Me.Column10.HeaderText = "PSR 2"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 80
        '
        'btnDoModification
        '
        Me.btnDoModification.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDoModification.Location = New System.Drawing.Point(645, 553)
        Me.btnDoModification.Name = "btnDoModification"
        Me.btnDoModification.Size = New System.Drawing.Size(110, 37)
        Me.btnDoModification.TabIndex = 114
        Me.btnDoModification.Text = "Modification"
        Me.btnDoModification.UseVisualStyleBackColor = True
        '
        'inputtoPresentationNEW_EP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1090, 591)
        Me.Controls.Add(Me.btnModifyPP)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnGenPPP)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ComboTaxRate)
        Me.Controls.Add(Me.btnShowULIP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnDELETE)
        Me.Controls.Add(Me.btnGenerationPresentation)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.btnDoModification)
        Me.Name = "inputtoPresentationNEW_EP"
        Me.Text = "Perfect"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnModifyPP As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnGenPPP As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboTaxRate As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowULIP As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents btnGenerationPresentation As System.Windows.Forms.Button
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDoModification As System.Windows.Forms.Button
End Class
