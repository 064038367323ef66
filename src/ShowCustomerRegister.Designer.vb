<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowCustomerRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowCustomerRegister))
        Me.txtAnnualisedPremium = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCountOfPolicies = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.D1Customers = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnShowPolicyHolders = New System.Windows.Forms.Button()
        Me.txtSelectedFamilyCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFamNameOrCode = New System.Windows.Forms.TextBox()
        Me.D1Policies = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtSelectedCusCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnShowAllPoliciesofSelectedCustomer = New System.Windows.Forms.Button()
        CType(Me.D1Customers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D1Policies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAnnualisedPremium
        '
        Me.txtAnnualisedPremium.Location = New System.Drawing.Point(832, 329)
        Me.txtAnnualisedPremium.Name = "txtAnnualisedPremium"
        Me.txtAnnualisedPremium.Size = New System.Drawing.Size(59, 20)
        Me.txtAnnualisedPremium.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(697, 333)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Annualised Premium"
        '
        'txtCountOfPolicies
        '
        Me.txtCountOfPolicies.Location = New System.Drawing.Point(596, 329)
        Me.txtCountOfPolicies.Name = "txtCountOfPolicies"
        Me.txtCountOfPolicies.Size = New System.Drawing.Size(59, 20)
        Me.txtCountOfPolicies.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(485, 333)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Number of Policies"
        '
        'D1Customers
        '
        Me.D1Customers.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.D1Customers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1Customers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.D1Customers.Location = New System.Drawing.Point(2, 3)
        Me.D1Customers.Name = "D1Customers"
        Me.D1Customers.Size = New System.Drawing.Size(218, 312)
        Me.D1Customers.TabIndex = 4
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Customer Code"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Name Title"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 130
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "D.O.B."
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'btnShowPolicyHolders
        '
        Me.btnShowPolicyHolders.Location = New System.Drawing.Point(2, 117)
        Me.btnShowPolicyHolders.Name = "btnShowPolicyHolders"
        Me.btnShowPolicyHolders.Size = New System.Drawing.Size(187, 23)
        Me.btnShowPolicyHolders.TabIndex = 5
        Me.btnShowPolicyHolders.Text = "Policy Holders(Customers)"
        Me.btnShowPolicyHolders.UseVisualStyleBackColor = True
        '
        'txtSelectedFamilyCode
        '
        Me.txtSelectedFamilyCode.Location = New System.Drawing.Point(375, 110)
        Me.txtSelectedFamilyCode.Name = "txtSelectedFamilyCode"
        Me.txtSelectedFamilyCode.Size = New System.Drawing.Size(59, 20)
        Me.txtSelectedFamilyCode.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(251, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Selected Family Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(223, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(211, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Enter Name of Family Head or  Family Code"
        '
        'txtFamNameOrCode
        '
        Me.txtFamNameOrCode.Location = New System.Drawing.Point(440, 181)
        Me.txtFamNameOrCode.Name = "txtFamNameOrCode"
        Me.txtFamNameOrCode.Size = New System.Drawing.Size(59, 20)
        Me.txtFamNameOrCode.TabIndex = 9
        '
        'D1Policies
        '
        Me.D1Policies.BackgroundColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.D1Policies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.D1Policies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.D1Policies.Location = New System.Drawing.Point(226, 3)
        Me.D1Policies.Name = "D1Policies"
        Me.D1Policies.Size = New System.Drawing.Size(730, 312)
        Me.D1Policies.TabIndex = 10
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Policy Number"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 90
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 130
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Plan / Term"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 90
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Sum Assured"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 90
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "DOC"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 70
        '
        'Column6
        '
        Me.Column6.HeaderText = "Mode"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "Mode Premium"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 80
        '
        'Column8
        '
        Me.Column8.HeaderText = "Annualised Premium"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 80
        '
        'Column9
        '
        Me.Column9.HeaderText = "F.U.P."
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 70
        '
        'Column10
        '
        Me.Column10.HeaderText = "Year of Maturity"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 60
        '
        'txtSelectedCusCode
        '
        Me.txtSelectedCusCode.Location = New System.Drawing.Point(130, 333)
        Me.txtSelectedCusCode.Name = "txtSelectedCusCode"
        Me.txtSelectedCusCode.Size = New System.Drawing.Size(59, 20)
        Me.txtSelectedCusCode.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(-1, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Selected Customer Code"
        '
        'btnShowAllPoliciesofSelectedCustomer
        '
        Me.btnShowAllPoliciesofSelectedCustomer.BackColor = System.Drawing.Color.LightCoral
        Me.btnShowAllPoliciesofSelectedCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShowAllPoliciesofSelectedCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowAllPoliciesofSelectedCustomer.ForeColor = System.Drawing.Color.White
        Me.btnShowAllPoliciesofSelectedCustomer.Location = New System.Drawing.Point(195, 328)
        Me.btnShowAllPoliciesofSelectedCustomer.Name = "btnShowAllPoliciesofSelectedCustomer"
        Me.btnShowAllPoliciesofSelectedCustomer.Size = New System.Drawing.Size(218, 29)
        Me.btnShowAllPoliciesofSelectedCustomer.TabIndex = 13
        Me.btnShowAllPoliciesofSelectedCustomer.Text = "Show Customer Register"
        Me.btnShowAllPoliciesofSelectedCustomer.UseVisualStyleBackColor = False
        '
        'ShowCustomerRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(968, 380)
        Me.Controls.Add(Me.D1Customers)
        Me.Controls.Add(Me.btnShowAllPoliciesofSelectedCustomer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSelectedCusCode)
        Me.Controls.Add(Me.D1Policies)
        Me.Controls.Add(Me.txtFamNameOrCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSelectedFamilyCode)
        Me.Controls.Add(Me.btnShowPolicyHolders)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCountOfPolicies)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAnnualisedPremium)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ShowCustomerRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Show Customer Policy Register"
        CType(Me.D1Customers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D1Policies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAnnualisedPremium As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCountOfPolicies As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents D1Customers As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnShowPolicyHolders As System.Windows.Forms.Button
    Friend WithEvents txtSelectedFamilyCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFamNameOrCode As System.Windows.Forms.TextBox
    Friend WithEvents D1Policies As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtSelectedCusCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnShowAllPoliciesofSelectedCustomer As System.Windows.Forms.Button
End Class
