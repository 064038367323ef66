<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2x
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.DGV1Col1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGV1Col9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV1Col1, Me.DGV1Col2, Me.DGV1Col3, Me.DGV1Col4, Me.DGV1Col5, Me.DGV1Col6, Me.DGV1Col7, Me.DGV1Col8, Me.DGV1Col9})
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.ReadOnly = True
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(12, 12)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(876, 426)
        Me.DGV1.TabIndex = 0
        '
        'DGV1Col1
        '
        Me.DGV1Col1.HeaderText = "Title"
        Me.DGV1Col1.Name = "DGV1Col1"
        '
        'DGV1Col2
        '
        Me.DGV1Col2.HeaderText = "Name"
        Me.DGV1Col2.Name = "DGV1Col2"
        '
        'DGV1Col3
        '
        Me.DGV1Col3.HeaderText = "DOB"
        Me.DGV1Col3.Name = "DGV1Col3"
        '
        'DGV1Col4
        '
        Me.DGV1Col4.HeaderText = "Mobile"
        Me.DGV1Col4.Name = "DGV1Col4"
        '
        'DGV1Col5
        '
        Me.DGV1Col5.HeaderText = "Email"
        Me.DGV1Col5.Name = "DGV1Col5"
        '
        'DGV1Col6
        '
        Me.DGV1Col6.HeaderText = "Address"
        Me.DGV1Col6.Name = "DGV1Col6"
        '
        'DGV1Col7
        '
        Me.DGV1Col7.HeaderText = "Customer No"
        Me.DGV1Col7.Name = "DGV1Col7"
        '
        'DGV1Col8
        '
        Me.DGV1Col8.HeaderText = "Family Code"
        Me.DGV1Col8.Name = "DGV1Col8"
        '
        'DGV1Col9
        '
        Me.DGV1Col9.HeaderText = "Relation"
        Me.DGV1Col9.Name = "DGV1Col9"
        '
        'Form2x
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 450)
        Me.Controls.Add(Me.DGV1)
        Me.Name = "Form2x"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customers"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents DGV1Col1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV1Col9 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
