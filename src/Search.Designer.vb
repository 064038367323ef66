<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Search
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
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1Col7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(60, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 20)
        Me.txtName.TabIndex = 1
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridView1Col1, Me.DataGridView1Col2, Me.DataGridView1Col3, Me.DataGridView1Col4, Me.DataGridView1Col5, Me.DataGridView1Col6, Me.DataGridView1Col7})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(736, 393)
        Me.DataGridView1.TabIndex = 2
        '
        'DataGridView1Col1
        '
        Me.DataGridView1Col1.HeaderText = "CSR No"
        Me.DataGridView1Col1.Name = "DataGridView1Col1"
        '
        'DataGridView1Col2
        '
        Me.DataGridView1Col2.HeaderText = "PSR No 1"
        Me.DataGridView1Col2.Name = "DataGridView1Col2"
        '
        'DataGridView1Col3
        '
        Me.DataGridView1Col3.HeaderText = "PSR No 2"
        Me.DataGridView1Col3.Name = "DataGridView1Col3"
        '
        'DataGridView1Col4
        '
        Me.DataGridView1Col4.HeaderText = "Name"
        Me.DataGridView1Col4.Name = "DataGridView1Col4"
        '
        'DataGridView1Col5
        '
        Me.DataGridView1Col5.HeaderText = "Plan"
        Me.DataGridView1Col5.Name = "DataGridView1Col5"
        '
        'DataGridView1Col6
        '
        Me.DataGridView1Col6.HeaderText = "Term"
        Me.DataGridView1Col6.Name = "DataGridView1Col6"
        '
        'DataGridView1Col7
        '
        Me.DataGridView1Col7.HeaderText = "Sum Assured"
        Me.DataGridView1Col7.Name = "DataGridView1Col7"
        '
        'Search
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "Search"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Existing Quotations"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1Col7 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
