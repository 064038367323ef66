<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OLFUPUpdate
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
        Me.GDComboAgencyCode = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPolicy = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNewFUP = New System.Windows.Forms.TextBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Agency Code"
        '
        'GDComboAgencyCode
        '
        Me.GDComboAgencyCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GDComboAgencyCode.Location = New System.Drawing.Point(110, 12)
        Me.GDComboAgencyCode.Name = "GDComboAgencyCode"
        Me.GDComboAgencyCode.Size = New System.Drawing.Size(150, 21)
        Me.GDComboAgencyCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Policy Number"
        '
        'txtPolicy
        '
        Me.txtPolicy.Location = New System.Drawing.Point(370, 12)
        Me.txtPolicy.Name = "txtPolicy"
        Me.txtPolicy.Size = New System.Drawing.Size(120, 20)
        Me.txtPolicy.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(500, 9)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 25)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView1Col1, Me.DataGridView1Col2, Me.DataGridView1Col3, Me.DataGridView1Col4, Me.DataGridView1Col5, Me.DataGridView1Col6})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(736, 340)
        Me.DataGridView1.TabIndex = 5
        '
        'DataGridView1Col1
        '
        Me.DataGridView1Col1.HeaderText = "Policy No"
        Me.DataGridView1Col1.Name = "DataGridView1Col1"
        '
        'DataGridView1Col2
        '
        Me.DataGridView1Col2.HeaderText = "Name"
        Me.DataGridView1Col2.Name = "DataGridView1Col2"
        '
        'DataGridView1Col3
        '
        Me.DataGridView1Col3.HeaderText = "Plan"
        Me.DataGridView1Col3.Name = "DataGridView1Col3"
        '
        'DataGridView1Col4
        '
        Me.DataGridView1Col4.HeaderText = "Mode"
        Me.DataGridView1Col4.Name = "DataGridView1Col4"
        '
        'DataGridView1Col5
        '
        Me.DataGridView1Col5.HeaderText = "Premium"
        Me.DataGridView1Col5.Name = "DataGridView1Col5"
        '
        'DataGridView1Col6
        '
        Me.DataGridView1Col6.HeaderText = "FUP"
        Me.DataGridView1Col6.Name = "DataGridView1Col6"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(12, 405)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "New F.U.P. (dd/MM/yyyy)"
        '
        'txtNewFUP
        '
        Me.txtNewFUP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtNewFUP.Location = New System.Drawing.Point(160, 402)
        Me.txtNewFUP.Name = "txtNewFUP"
        Me.txtNewFUP.Size = New System.Drawing.Size(100, 20)
        Me.txtNewFUP.TabIndex = 7
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Location = New System.Drawing.Point(280, 398)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(120, 28)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.Text = "Update F.U.P."
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'OLFUPUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 470)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GDComboAgencyCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPolicy)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNewFUP)
        Me.Controls.Add(Me.btnUpdate)
        Me.Name = "OLFUPUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OffLine F.U.P. Update"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPolicy As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNewFUP As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
End Class
