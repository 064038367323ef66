<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerMaster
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
        Me.btnClear = New System.Windows.Forms.Button
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblNameTitle = New System.Windows.Forms.Label
        Me.txtCustomerCode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnShowExtendedCustMaster = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnCLOSE = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ComboNameTitle = New System.Windows.Forms.ComboBox
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(452, 296)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 26
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(158, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(220, 20)
        Me.txtName.TabIndex = 21
        '
        'lblNameTitle
        '
        Me.lblNameTitle.AutoSize = True
        Me.lblNameTitle.Location = New System.Drawing.Point(25, 14)
        Me.lblNameTitle.Name = "lblNameTitle"
        Me.lblNameTitle.Size = New System.Drawing.Size(35, 13)
        Me.lblNameTitle.TabIndex = 20
        Me.lblNameTitle.Text = "Name"
        '
        'txtCustomerCode
        '
        Me.txtCustomerCode.Location = New System.Drawing.Point(515, 12)
        Me.txtCustomerCode.Name = "txtCustomerCode"
        Me.txtCustomerCode.Size = New System.Drawing.Size(85, 20)
        Me.txtCustomerCode.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(385, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Customer Code"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'btnShowExtendedCustMaster
        '
        Me.btnShowExtendedCustMaster.Location = New System.Drawing.Point(212, 312)
        Me.btnShowExtendedCustMaster.Name = "btnShowExtendedCustMaster"
        Me.btnShowExtendedCustMaster.Size = New System.Drawing.Size(75, 23)
        Me.btnShowExtendedCustMaster.TabIndex = 27
        Me.btnShowExtendedCustMaster.Text = "Button1"
        Me.btnShowExtendedCustMaster.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 275)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(403, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "SELECT THE POLICY HOLDER TO WHOM PRESENTATION HAS TO BE MADE."
        '
        'btnCLOSE
        '
        Me.btnCLOSE.Location = New System.Drawing.Point(329, 294)
        Me.btnCLOSE.Name = "btnCLOSE"
        Me.btnCLOSE.Size = New System.Drawing.Size(68, 27)
        Me.btnCLOSE.TabIndex = 24
        Me.btnCLOSE.Text = "Close"
        Me.btnCLOSE.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.Location = New System.Drawing.Point(6, 50)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(687, 222)
        Me.DataGridView1.TabIndex = 23
        '
        'ComboNameTitle
        '
        Me.ComboNameTitle.FormattingEnabled = True
        Me.ComboNameTitle.Location = New System.Drawing.Point(76, 11)
        Me.ComboNameTitle.Name = "ComboNameTitle"
        Me.ComboNameTitle.Size = New System.Drawing.Size(74, 21)
        Me.ComboNameTitle.TabIndex = 22
        '
        'CustomerMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 420)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblNameTitle)
        Me.Controls.Add(Me.txtCustomerCode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnShowExtendedCustMaster)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ComboNameTitle)
        Me.Name = "CustomerMaster"
        Me.Text = "Perfect"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblNameTitle As System.Windows.Forms.Label
    Friend WithEvents txtCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnShowExtendedCustMaster As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboNameTitle As System.Windows.Forms.ComboBox
End Class
