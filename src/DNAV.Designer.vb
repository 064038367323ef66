<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DNAV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DNAV))
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDownLoadNAV = New System.Windows.Forms.Button()
        Me.PrgBar = New System.Windows.Forms.ProgressBar()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.btnSelectNAV = New System.Windows.Forms.Button()
        Me.lblHelp = New System.Windows.Forms.Label()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'D1
        '
        Me.D1.AllowUserToAddRows = False
        Me.D1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.D1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.D1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.D1.Location = New System.Drawing.Point(12, 2)
        Me.D1.Name = "D1"
        Me.D1.RowHeadersVisible = False
        Me.D1.Size = New System.Drawing.Size(544, 408)
        Me.D1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Plan Name"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Fund Type"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Launch Date"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "NAV Date"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        Me.Column5.HeaderText = "NAV"
        Me.Column5.Name = "Column5"
        '
        'btnDownLoadNAV
        '
        Me.btnDownLoadNAV.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnDownLoadNAV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDownLoadNAV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownLoadNAV.ForeColor = System.Drawing.Color.White
        Me.btnDownLoadNAV.Location = New System.Drawing.Point(165, 416)
        Me.btnDownLoadNAV.Name = "btnDownLoadNAV"
        Me.btnDownLoadNAV.Size = New System.Drawing.Size(235, 23)
        Me.btnDownLoadNAV.TabIndex = 2
        Me.btnDownLoadNAV.Text = "Start NAV Download"
        Me.btnDownLoadNAV.UseVisualStyleBackColor = False
        '
        'PrgBar
        '
        Me.PrgBar.Location = New System.Drawing.Point(774, 184)
        Me.PrgBar.Name = "PrgBar"
        Me.PrgBar.Size = New System.Drawing.Size(260, 23)
        Me.PrgBar.TabIndex = 3
        '
        'WB
        '
        Me.WB.Location = New System.Drawing.Point(800, 133)
        Me.WB.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WB.Name = "WB"
        Me.WB.Size = New System.Drawing.Size(129, 25)
        Me.WB.TabIndex = 4
        '
        'btnSelectNAV
        '
        Me.btnSelectNAV.BackColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.btnSelectNAV.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSelectNAV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectNAV.ForeColor = System.Drawing.Color.White
        Me.btnSelectNAV.Location = New System.Drawing.Point(495, 663)
        Me.btnSelectNAV.Name = "btnSelectNAV"
        Me.btnSelectNAV.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectNAV.TabIndex = 5
        Me.btnSelectNAV.Text = "Cal. Fund Value"
        Me.btnSelectNAV.UseVisualStyleBackColor = False
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.Location = New System.Drawing.Point(215, 293)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(10, 13)
        Me.lblHelp.TabIndex = 6
        Me.lblHelp.Text = ":"
        '
        'DNAV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(591, 460)
        Me.Controls.Add(Me.D1)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.btnSelectNAV)
        Me.Controls.Add(Me.WB)
        Me.Controls.Add(Me.PrgBar)
        Me.Controls.Add(Me.btnDownLoadNAV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "DNAV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update NAV"
        Me.TopMost = True
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDownLoadNAV As System.Windows.Forms.Button
    Friend WithEvents PrgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents WB As System.Windows.Forms.WebBrowser
    Friend WithEvents btnSelectNAV As System.Windows.Forms.Button
    Friend WithEvents lblHelp As System.Windows.Forms.Label
End Class
