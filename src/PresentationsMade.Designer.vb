<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PresentationsMade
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
        Me.DVto = New System.Windows.Forms.DataGridView()
        Me.DVtoCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVtoCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVtoCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVtoCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DVtoCol5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DVto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DVto
        '
        Me.DVto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DVto.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DVtoCol1, Me.DVtoCol2, Me.DVtoCol3, Me.DVtoCol4, Me.DVtoCol5})
        Me.DVto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DVto.Location = New System.Drawing.Point(12, 12)
        Me.DVto.Name = "DVto"
        Me.DVto.Size = New System.Drawing.Size(616, 376)
        Me.DVto.TabIndex = 0
        '
        'DVtoCol1
        '
        Me.DVtoCol1.HeaderText = "Name"
        Me.DVtoCol1.Name = "DVtoCol1"
        '
        'DVtoCol2
        '
        Me.DVtoCol2.HeaderText = "Plan"
        Me.DVtoCol2.Name = "DVtoCol2"
        '
        'DVtoCol3
        '
        Me.DVtoCol3.HeaderText = "Term"
        Me.DVtoCol3.Name = "DVtoCol3"
        '
        'DVtoCol4
        '
        Me.DVtoCol4.HeaderText = "Sum Assured"
        Me.DVtoCol4.Name = "DVtoCol4"
        '
        'DVtoCol5
        '
        Me.DVtoCol5.HeaderText = "CSR No"
        Me.DVtoCol5.Name = "DVtoCol5"
        '
        'PresentationsMade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.DVto)
        Me.Name = "PresentationsMade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Presentations Made"
        CType(Me.DVto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DVto As System.Windows.Forms.DataGridView
    Friend WithEvents DVtoCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVtoCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVtoCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVtoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DVtoCol5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
