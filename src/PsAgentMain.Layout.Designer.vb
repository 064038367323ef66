Partial Class PSAGENTMAIN
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PSAGENTMAIN))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.StockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BookingDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstimateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpenseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.OutstandingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountGroupToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CategoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSTRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WaiterMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamilyMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubAgentMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickPaymentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickPaymentToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickRecieptToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpanseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanCardLocatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NAVUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewBusinessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BirthDayDueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarriageAnniversaryDueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpecialPlanPresentationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboPlanPresentationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JeevanSeltavexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JeevanShantiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JeevanArogya904ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VPBY828ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscontinuePlansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanComparisonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlinePaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WhatsNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateBarCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClubMembershipEligibilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateMaturityDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartPaymentReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicFormsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BonusRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClubMembershipRulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClubMembershipBenefitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsuranceToNonResidentIndiansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NonMedicalSpecialSchemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ECircularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAllDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportLicCDDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDataFromExcelSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BonusRateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineRegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgentPolicyDataUploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PolicyDataFromTextFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataFromServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StockToolStripMenuItem1
        '
        Me.StockToolStripMenuItem1.Name = "StockToolStripMenuItem1"
        Me.StockToolStripMenuItem1.Size = New System.Drawing.Size(239, 22)
        Me.StockToolStripMenuItem1.Text = "8 - Maturity Due Statement"
        '
        'BookingDateToolStripMenuItem
        '
        Me.BookingDateToolStripMenuItem.Name = "BookingDateToolStripMenuItem"
        Me.BookingDateToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.BookingDateToolStripMenuItem.Text = "7 - Servival Benefits Due"
        '
        'PurchaseToolStripMenuItem1
        '
        Me.PurchaseToolStripMenuItem1.Name = "PurchaseToolStripMenuItem1"
        Me.PurchaseToolStripMenuItem1.Size = New System.Drawing.Size(239, 22)
        Me.PurchaseToolStripMenuItem1.Text = "9 - Reduced Paid Up List"
        '
        'CustomerToolStripMenuItem1
        '
        Me.CustomerToolStripMenuItem1.Name = "CustomerToolStripMenuItem1"
        Me.CustomerToolStripMenuItem1.Size = New System.Drawing.Size(239, 22)
        Me.CustomerToolStripMenuItem1.Text = "6 - Policy Register"
        '
        'SalesToolStripMenuItem
        '
        Me.SalesToolStripMenuItem.Name = "SalesToolStripMenuItem"
        Me.SalesToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.SalesToolStripMenuItem.Text = "2 - Outstanding Statement"
        '
        'EstimateToolStripMenuItem
        '
        Me.EstimateToolStripMenuItem.Name = "EstimateToolStripMenuItem"
        Me.EstimateToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.EstimateToolStripMenuItem.Text = "5 - Multiple Due"
        '
        'ExpenseToolStripMenuItem1
        '
        Me.ExpenseToolStripMenuItem1.Name = "ExpenseToolStripMenuItem1"
        Me.ExpenseToolStripMenuItem1.Size = New System.Drawing.Size(239, 22)
        Me.ExpenseToolStripMenuItem1.Text = "4 - Current Month Lapsed"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(172, 302)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(137, 84)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "E-Documents"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = False
        '
        'OutstandingToolStripMenuItem
        '
        Me.OutstandingToolStripMenuItem.Name = "OutstandingToolStripMenuItem"
        Me.OutstandingToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.OutstandingToolStripMenuItem.Text = "10 - Paid Up List"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.MediumTurquoise
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.87976!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.12023!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox2, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.48198!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.51802!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1364, 749)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button10)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(2, 88)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(348, 659)
        Me.Panel2.TabIndex = 5
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button9.Location = New System.Drawing.Point(12, 202)
        Me.Button9.Margin = New System.Windows.Forms.Padding(2)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(137, 84)
        Me.Button9.TabIndex = 13
        Me.Button9.Text = "Search Policy Details"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(172, 202)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(137, 84)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "Intimation"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.White
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.Location = New System.Drawing.Point(173, 399)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(137, 84)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = " New Business"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.White
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button10.Location = New System.Drawing.Point(13, 399)
        Me.Button10.Margin = New System.Windows.Forms.Padding(2)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(137, 84)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "Premium Calendar"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(172, 105)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(137, 84)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Premium Due"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.White
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.Location = New System.Drawing.Point(11, 11)
        Me.Button8.Margin = New System.Windows.Forms.Padding(2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(137, 84)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Policy Update"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.White
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.Location = New System.Drawing.Point(173, 11)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(137, 84)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Presentation"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(13, 302)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(137, 84)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "Bussiness Performance"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(12, 105)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 84)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Policy Register"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(2, 2)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(348, 82)
        Me.Panel3.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 15)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Licence To :"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.MenuStrip2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(354, 2)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1008, 82)
        Me.Panel4.TabIndex = 3
        '
        'MenuStrip2
        '
        Me.MenuStrip2.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip2.Font = New System.Drawing.Font("Palatino Linotype", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistrationToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.StockToolStripMenuItem, Me.ToolStripMenuItem5, Me.ServiceToolStripMenuItem, Me.ToolStripMenuItem26, Me.ToolStripMenuItem2, Me.SettingsToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip2.Size = New System.Drawing.Size(1008, 64)
        Me.MenuStrip2.TabIndex = 26
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.RegistrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.CompanyToolStripMenuItem, Me.ExpenseToolStripMenuItem, Me.AccountGroupToolStripMenuItem2, Me.CategoryToolStripMenuItem, Me.GSTRateToolStripMenuItem, Me.WaiterMasterToolStripMenuItem, Me.FamilyMasterToolStripMenuItem, Me.CompanyMasterToolStripMenuItem, Me.SubAgentMasterToolStripMenuItem})
        Me.RegistrationToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistrationToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.RegistrationToolStripMenuItem.Image = CType(resources.GetObject("RegistrationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RegistrationToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RegistrationToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        Me.RegistrationToolStripMenuItem.Size = New System.Drawing.Size(75, 58)
        Me.RegistrationToolStripMenuItem.Text = "1-Masters"
        Me.RegistrationToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem1.Text = "1- Agency Master"
        '
        'CompanyToolStripMenuItem
        '
        Me.CompanyToolStripMenuItem.Name = "CompanyToolStripMenuItem"
        Me.CompanyToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CompanyToolStripMenuItem.Text = "2- Branch Master"
        '
        'ExpenseToolStripMenuItem
        '
        Me.ExpenseToolStripMenuItem.Name = "ExpenseToolStripMenuItem"
        Me.ExpenseToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ExpenseToolStripMenuItem.Text = "3- Create Account"
        '
        'AccountGroupToolStripMenuItem2
        '
        Me.AccountGroupToolStripMenuItem2.Name = "AccountGroupToolStripMenuItem2"
        Me.AccountGroupToolStripMenuItem2.Size = New System.Drawing.Size(192, 22)
        Me.AccountGroupToolStripMenuItem2.Text = "4- Account Group"
        '
        'CategoryToolStripMenuItem
        '
        Me.CategoryToolStripMenuItem.Name = "CategoryToolStripMenuItem"
        Me.CategoryToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CategoryToolStripMenuItem.Text = "5- Client Master"
        '
        'GSTRateToolStripMenuItem
        '
        Me.GSTRateToolStripMenuItem.Name = "GSTRateToolStripMenuItem"
        Me.GSTRateToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.GSTRateToolStripMenuItem.Text = "6- Proposal Master"
        '
        'WaiterMasterToolStripMenuItem
        '
        Me.WaiterMasterToolStripMenuItem.Name = "WaiterMasterToolStripMenuItem"
        Me.WaiterMasterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.WaiterMasterToolStripMenuItem.Text = "7- Policy Master"
        '
        'FamilyMasterToolStripMenuItem
        '
        Me.FamilyMasterToolStripMenuItem.Name = "FamilyMasterToolStripMenuItem"
        Me.FamilyMasterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.FamilyMasterToolStripMenuItem.Text = "8- Family Master"
        '
        'CompanyMasterToolStripMenuItem
        '
        Me.CompanyMasterToolStripMenuItem.Name = "CompanyMasterToolStripMenuItem"
        Me.CompanyMasterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CompanyMasterToolStripMenuItem.Text = "9- Company Master"
        '
        'SubAgentMasterToolStripMenuItem
        '
        Me.SubAgentMasterToolStripMenuItem.Name = "SubAgentMasterToolStripMenuItem"
        Me.SubAgentMasterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SubAgentMasterToolStripMenuItem.Text = "10- Sub Agent Master"
        '
        'CustomerToolStripMenuItem
        '
        Me.CustomerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickPaymentToolStripMenuItem1, Me.ToolStripMenuItem7, Me.QuickPaymentToolStripMenuItem2, Me.QuickRecieptToolStripMenuItem2, Me.ExpanseToolStripMenuItem1, Me.PurchaseToolStripMenuItem, Me.PanCardLocatorToolStripMenuItem, Me.NAVUpdateToolStripMenuItem})
        Me.CustomerToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.CustomerToolStripMenuItem.Image = CType(resources.GetObject("CustomerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CustomerToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CustomerToolStripMenuItem.Name = "CustomerToolStripMenuItem"
        Me.CustomerToolStripMenuItem.Size = New System.Drawing.Size(118, 58)
        Me.CustomerToolStripMenuItem.Text = "2- Online Services"
        Me.CustomerToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'QuickPaymentToolStripMenuItem1
        '
        Me.QuickPaymentToolStripMenuItem1.Name = "QuickPaymentToolStripMenuItem1"
        Me.QuickPaymentToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.QuickPaymentToolStripMenuItem1.Text = "1- Policy Update"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem7.Text = "2- FUP Update"
        '
        'QuickPaymentToolStripMenuItem2
        '
        Me.QuickPaymentToolStripMenuItem2.Name = "QuickPaymentToolStripMenuItem2"
        Me.QuickPaymentToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.QuickPaymentToolStripMenuItem2.Text = "3-  Policy Status"
        '
        'QuickRecieptToolStripMenuItem2
        '
        Me.QuickRecieptToolStripMenuItem2.Name = "QuickRecieptToolStripMenuItem2"
        Me.QuickRecieptToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.QuickRecieptToolStripMenuItem2.Text = "4- Branch Locator"
        '
        'ExpanseToolStripMenuItem1
        '
        Me.ExpanseToolStripMenuItem1.Name = "ExpanseToolStripMenuItem1"
        Me.ExpanseToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.ExpanseToolStripMenuItem1.Text = "5- Doctor Locator"
        '
        'PurchaseToolStripMenuItem
        '
        Me.PurchaseToolStripMenuItem.Name = "PurchaseToolStripMenuItem"
        Me.PurchaseToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.PurchaseToolStripMenuItem.Text = "6- Current NAV"
        '
        'PanCardLocatorToolStripMenuItem
        '
        Me.PanCardLocatorToolStripMenuItem.Name = "PanCardLocatorToolStripMenuItem"
        Me.PanCardLocatorToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.PanCardLocatorToolStripMenuItem.Text = "7- Pan Card Locator"
        '
        'NAVUpdateToolStripMenuItem
        '
        Me.NAVUpdateToolStripMenuItem.Name = "NAVUpdateToolStripMenuItem"
        Me.NAVUpdateToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.NAVUpdateToolStripMenuItem.Text = "8- NAV Update"
        '
        'StockToolStripMenuItem
        '
        Me.StockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemsToolStripMenuItem, Me.SalesToolStripMenuItem, Me.AccountToolStripMenuItem, Me.ExpenseToolStripMenuItem1, Me.EstimateToolStripMenuItem, Me.CustomerToolStripMenuItem1, Me.BookingDateToolStripMenuItem, Me.StockToolStripMenuItem1, Me.PurchaseToolStripMenuItem1, Me.OutstandingToolStripMenuItem, Me.PaymentToolStripMenuItem, Me.NewBusinessToolStripMenuItem, Me.BirthDayDueToolStripMenuItem, Me.MarriageAnniversaryDueToolStripMenuItem})
        Me.StockToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StockToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.StockToolStripMenuItem.Image = CType(resources.GetObject("StockToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StockToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StockToolStripMenuItem.Name = "StockToolStripMenuItem"
        Me.StockToolStripMenuItem.Size = New System.Drawing.Size(128, 58)
        Me.StockToolStripMenuItem.Text = "3- Personal Reports"
        Me.StockToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ItemsToolStripMenuItem
        '
        Me.ItemsToolStripMenuItem.Name = "ItemsToolStripMenuItem"
        Me.ItemsToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.ItemsToolStripMenuItem.Text = "1 - Premium Due Statement"
        '
        'AccountToolStripMenuItem
        '
        Me.AccountToolStripMenuItem.Name = "AccountToolStripMenuItem"
        Me.AccountToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.AccountToolStripMenuItem.Text = "3 - Lapsed Policy Statement"
        '
        'PaymentToolStripMenuItem
        '
        Me.PaymentToolStripMenuItem.Name = "PaymentToolStripMenuItem"
        Me.PaymentToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.PaymentToolStripMenuItem.Text = "11 - Inforce Policies List"
        '
        'NewBusinessToolStripMenuItem
        '
        Me.NewBusinessToolStripMenuItem.Name = "NewBusinessToolStripMenuItem"
        Me.NewBusinessToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.NewBusinessToolStripMenuItem.Text = "12 - New Business"
        '
        'BirthDayDueToolStripMenuItem
        '
        Me.BirthDayDueToolStripMenuItem.Name = "BirthDayDueToolStripMenuItem"
        Me.BirthDayDueToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.BirthDayDueToolStripMenuItem.Text = "13 - Birth Day Due"
        '
        'MarriageAnniversaryDueToolStripMenuItem
        '
        Me.MarriageAnniversaryDueToolStripMenuItem.Name = "MarriageAnniversaryDueToolStripMenuItem"
        Me.MarriageAnniversaryDueToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.MarriageAnniversaryDueToolStripMenuItem.Text = "14 - Marriage Anniversary Due"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpecialPlanPresentationsToolStripMenuItem, Me.ComboPlanPresentationsToolStripMenuItem, Me.JeevanSeltavexToolStripMenuItem, Me.JeevanShantiToolStripMenuItem, Me.JeevanArogya904ToolStripMenuItem, Me.VPBY828ToolStripMenuItem, Me.DiscontinuePlansToolStripMenuItem, Me.PlanComparisonToolStripMenuItem})
        Me.ToolStripMenuItem5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(129, 58)
        Me.ToolStripMenuItem5.Text = "5- Plan Presentation"
        Me.ToolStripMenuItem5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SpecialPlanPresentationsToolStripMenuItem
        '
        Me.SpecialPlanPresentationsToolStripMenuItem.Name = "SpecialPlanPresentationsToolStripMenuItem"
        Me.SpecialPlanPresentationsToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.SpecialPlanPresentationsToolStripMenuItem.Text = "1 - Special Plan Presentations"
        '
        'ComboPlanPresentationsToolStripMenuItem
        '
        Me.ComboPlanPresentationsToolStripMenuItem.Name = "ComboPlanPresentationsToolStripMenuItem"
        Me.ComboPlanPresentationsToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.ComboPlanPresentationsToolStripMenuItem.Text = "2 - Combo Plan Presentations"
        '
        'JeevanSeltavexToolStripMenuItem
        '
        Me.JeevanSeltavexToolStripMenuItem.Name = "JeevanSeltavexToolStripMenuItem"
        Me.JeevanSeltavexToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.JeevanSeltavexToolStripMenuItem.Text = "3 - Jeevan Seltavex"
        '
        'JeevanShantiToolStripMenuItem
        '
        Me.JeevanShantiToolStripMenuItem.Name = "JeevanShantiToolStripMenuItem"
        Me.JeevanShantiToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.JeevanShantiToolStripMenuItem.Text = "4 - 850-Jeevan Shanti"
        '
        'JeevanArogya904ToolStripMenuItem
        '
        Me.JeevanArogya904ToolStripMenuItem.Name = "JeevanArogya904ToolStripMenuItem"
        Me.JeevanArogya904ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.JeevanArogya904ToolStripMenuItem.Text = "5 - Jeevan Arogya (904)"
        '
        'VPBY828ToolStripMenuItem
        '
        Me.VPBY828ToolStripMenuItem.Name = "VPBY828ToolStripMenuItem"
        Me.VPBY828ToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.VPBY828ToolStripMenuItem.Text = "6 - V. P. B. Y. (828)"
        '
        'DiscontinuePlansToolStripMenuItem
        '
        Me.DiscontinuePlansToolStripMenuItem.Name = "DiscontinuePlansToolStripMenuItem"
        Me.DiscontinuePlansToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.DiscontinuePlansToolStripMenuItem.Text = "7 - Discontinue Plans"
        '
        'PlanComparisonToolStripMenuItem
        '
        Me.PlanComparisonToolStripMenuItem.Name = "PlanComparisonToolStripMenuItem"
        Me.PlanComparisonToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.PlanComparisonToolStripMenuItem.Text = "8 - Plan Comparison"
        '
        'ServiceToolStripMenuItem
        '
        Me.ServiceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem1, Me.ToolStripMenuItem4, Me.BackupToolStripMenuItem1, Me.SettingToolStripMenuItem1, Me.OnlinePaymentToolStripMenuItem, Me.WhatsNewToolStripMenuItem, Me.GenerateBarCodeToolStripMenuItem, Me.ClubMembershipEligibilityToolStripMenuItem, Me.UpdateMaturityDateToolStripMenuItem, Me.PartPaymentReportToolStripMenuItem})
        Me.ServiceToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ServiceToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ServiceToolStripMenuItem.Image = CType(resources.GetObject("ServiceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ServiceToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ServiceToolStripMenuItem.Name = "ServiceToolStripMenuItem"
        Me.ServiceToolStripMenuItem.Size = New System.Drawing.Size(142, 58)
        Me.ServiceToolStripMenuItem.Text = "4 - Customer Services"
        Me.ServiceToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImportToolStripMenuItem1
        '
        Me.ImportToolStripMenuItem1.Name = "ImportToolStripMenuItem1"
        Me.ImportToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.ImportToolStripMenuItem1.Text = "1- Search Policy Details"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem4.Text = "2- OffLine F.U.P. Update"
        '
        'BackupToolStripMenuItem1
        '
        Me.BackupToolStripMenuItem1.Name = "BackupToolStripMenuItem1"
        Me.BackupToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.BackupToolStripMenuItem1.Text = "3- Bussiness Performance"
        '
        'SettingToolStripMenuItem1
        '
        Me.SettingToolStripMenuItem1.Name = "SettingToolStripMenuItem1"
        Me.SettingToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.SettingToolStripMenuItem1.Text = "4- Intimations"
        '
        'OnlinePaymentToolStripMenuItem
        '
        Me.OnlinePaymentToolStripMenuItem.Name = "OnlinePaymentToolStripMenuItem"
        Me.OnlinePaymentToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.OnlinePaymentToolStripMenuItem.Text = "5- Changed Policies Status"
        '
        'WhatsNewToolStripMenuItem
        '
        Me.WhatsNewToolStripMenuItem.Name = "WhatsNewToolStripMenuItem"
        Me.WhatsNewToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.WhatsNewToolStripMenuItem.Text = "6- Premium Calendar"
        '
        'GenerateBarCodeToolStripMenuItem
        '
        Me.GenerateBarCodeToolStripMenuItem.Name = "GenerateBarCodeToolStripMenuItem"
        Me.GenerateBarCodeToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.GenerateBarCodeToolStripMenuItem.Text = "7- E-Documents"
        '
        'ClubMembershipEligibilityToolStripMenuItem
        '
        Me.ClubMembershipEligibilityToolStripMenuItem.Name = "ClubMembershipEligibilityToolStripMenuItem"
        Me.ClubMembershipEligibilityToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.ClubMembershipEligibilityToolStripMenuItem.Text = "8 - Club Membership Eligibility"
        '
        'UpdateMaturityDateToolStripMenuItem
        '
        Me.UpdateMaturityDateToolStripMenuItem.Name = "UpdateMaturityDateToolStripMenuItem"
        Me.UpdateMaturityDateToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.UpdateMaturityDateToolStripMenuItem.Text = "9 - Update Maturity Date"
        '
        'PartPaymentReportToolStripMenuItem
        '
        Me.PartPaymentReportToolStripMenuItem.Name = "PartPaymentReportToolStripMenuItem"
        Me.PartPaymentReportToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.PartPaymentReportToolStripMenuItem.Text = "10 - Part Payment Report"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LicFormsToolStripMenuItem, Me.BonusRateToolStripMenuItem, Me.ClubMembershipRulesToolStripMenuItem, Me.ClubMembershipBenefitsToolStripMenuItem, Me.InsuranceToNonResidentIndiansToolStripMenuItem, Me.NonMedicalSpecialSchemeToolStripMenuItem, Me.ECircularToolStripMenuItem, Me.PlanParametersToolStripMenuItem})
        Me.ToolStripMenuItem26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem26.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem26.Image = CType(resources.GetObject("ToolStripMenuItem26.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem26.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(122, 58)
        Me.ToolStripMenuItem26.Text = "6 - Master Listings"
        Me.ToolStripMenuItem26.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LicFormsToolStripMenuItem
        '
        Me.LicFormsToolStripMenuItem.Name = "LicFormsToolStripMenuItem"
        Me.LicFormsToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.LicFormsToolStripMenuItem.Text = "1 - Lic Forms"
        '
        'BonusRateToolStripMenuItem
        '
        Me.BonusRateToolStripMenuItem.Name = "BonusRateToolStripMenuItem"
        Me.BonusRateToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.BonusRateToolStripMenuItem.Text = "2 - Bonus Rate"
        '
        'ClubMembershipRulesToolStripMenuItem
        '
        Me.ClubMembershipRulesToolStripMenuItem.Name = "ClubMembershipRulesToolStripMenuItem"
        Me.ClubMembershipRulesToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ClubMembershipRulesToolStripMenuItem.Text = "3 - Club Membership Rules"
        '
        'ClubMembershipBenefitsToolStripMenuItem
        '
        Me.ClubMembershipBenefitsToolStripMenuItem.Name = "ClubMembershipBenefitsToolStripMenuItem"
        Me.ClubMembershipBenefitsToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ClubMembershipBenefitsToolStripMenuItem.Text = "4 - Club Membership Benefits"
        '
        'InsuranceToNonResidentIndiansToolStripMenuItem
        '
        Me.InsuranceToNonResidentIndiansToolStripMenuItem.Name = "InsuranceToNonResidentIndiansToolStripMenuItem"
        Me.InsuranceToNonResidentIndiansToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.InsuranceToNonResidentIndiansToolStripMenuItem.Text = "5 - Insurance To Non-Resident Indians"
        '
        'NonMedicalSpecialSchemeToolStripMenuItem
        '
        Me.NonMedicalSpecialSchemeToolStripMenuItem.Name = "NonMedicalSpecialSchemeToolStripMenuItem"
        Me.NonMedicalSpecialSchemeToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.NonMedicalSpecialSchemeToolStripMenuItem.Text = "6 - Non Medical Special Scheme"
        '
        'ECircularToolStripMenuItem
        '
        Me.ECircularToolStripMenuItem.Name = "ECircularToolStripMenuItem"
        Me.ECircularToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.ECircularToolStripMenuItem.Text = "7 - E-Circular"
        '
        'PlanParametersToolStripMenuItem
        '
        Me.PlanParametersToolStripMenuItem.Name = "PlanParametersToolStripMenuItem"
        Me.PlanParametersToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.PlanParametersToolStripMenuItem.Text = "8 - Plan Parameters"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22})
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(90, 58)
        Me.ToolStripMenuItem2.Text = "7 - Calculator"
        Me.ToolStripMenuItem2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem15.Text = "Loan,Surrender,Maturity Calculator"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem16.Text = "Premium Calculator"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem17.Text = "Late-Fee/Revival Calculator"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem18.Text = "Money Back Revival Calculator"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem19.Text = "Back Date Interest"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem20.Text = "Calculator Earnings"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem21.Text = "Medical Requirement"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem22.Text = "Other Policy Late-Fee/Revival"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetPasswordToolStripMenuItem, Me.DeleteAllDataToolStripMenuItem, Me.ImportLicCDDataToolStripMenuItem, Me.ImportDataFromExcelSheetToolStripMenuItem, Me.WebSettingToolStripMenuItem, Me.LogoSettingToolStripMenuItem, Me.BonusRateToolStripMenuItem1, Me.OnlineRegistrationToolStripMenuItem, Me.AgentPolicyDataUploadToolStripMenuItem, Me.PolicyDataFromTextFileToolStripMenuItem, Me.DataFromServerToolStripMenuItem, Me.DownloadToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(81, 58)
        Me.SettingsToolStripMenuItem.Text = "8 - Settings"
        Me.SettingsToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ResetPasswordToolStripMenuItem
        '
        Me.ResetPasswordToolStripMenuItem.Name = "ResetPasswordToolStripMenuItem"
        Me.ResetPasswordToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ResetPasswordToolStripMenuItem.Text = "1 - Reset Password"
        '
        'DeleteAllDataToolStripMenuItem
        '
        Me.DeleteAllDataToolStripMenuItem.Name = "DeleteAllDataToolStripMenuItem"
        Me.DeleteAllDataToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.DeleteAllDataToolStripMenuItem.Text = "2 - Delete All Data"
        '
        'ImportLicCDDataToolStripMenuItem
        '
        Me.ImportLicCDDataToolStripMenuItem.Name = "ImportLicCDDataToolStripMenuItem"
        Me.ImportLicCDDataToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ImportLicCDDataToolStripMenuItem.Text = "3 - Import Lic CD Data"
        '
        'ImportDataFromExcelSheetToolStripMenuItem
        '
        Me.ImportDataFromExcelSheetToolStripMenuItem.Name = "ImportDataFromExcelSheetToolStripMenuItem"
        Me.ImportDataFromExcelSheetToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ImportDataFromExcelSheetToolStripMenuItem.Text = "4 - Import Data From Excel Sheet"
        '
        'WebSettingToolStripMenuItem
        '
        Me.WebSettingToolStripMenuItem.Name = "WebSettingToolStripMenuItem"
        Me.WebSettingToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.WebSettingToolStripMenuItem.Text = "5 - Web Setting"
        '
        'LogoSettingToolStripMenuItem
        '
        Me.LogoSettingToolStripMenuItem.Name = "LogoSettingToolStripMenuItem"
        Me.LogoSettingToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LogoSettingToolStripMenuItem.Text = "6 - Logo Setting"
        '
        'BonusRateToolStripMenuItem1
        '
        Me.BonusRateToolStripMenuItem1.Name = "BonusRateToolStripMenuItem1"
        Me.BonusRateToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.BonusRateToolStripMenuItem1.Text = "7 - Bonus Rate"
        '
        'OnlineRegistrationToolStripMenuItem
        '
        Me.OnlineRegistrationToolStripMenuItem.Name = "OnlineRegistrationToolStripMenuItem"
        Me.OnlineRegistrationToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.OnlineRegistrationToolStripMenuItem.Text = "8 - Online Registration"
        '
        'AgentPolicyDataUploadToolStripMenuItem
        '
        Me.AgentPolicyDataUploadToolStripMenuItem.Name = "AgentPolicyDataUploadToolStripMenuItem"
        Me.AgentPolicyDataUploadToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.AgentPolicyDataUploadToolStripMenuItem.Text = "9 - Agent Policy Data Upload"
        '
        'PolicyDataFromTextFileToolStripMenuItem
        '
        Me.PolicyDataFromTextFileToolStripMenuItem.Name = "PolicyDataFromTextFileToolStripMenuItem"
        Me.PolicyDataFromTextFileToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.PolicyDataFromTextFileToolStripMenuItem.Text = "10 - Policy Data From Text File"
        '
        'DataFromServerToolStripMenuItem
        '
        Me.DataFromServerToolStripMenuItem.Name = "DataFromServerToolStripMenuItem"
        Me.DataFromServerToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.DataFromServerToolStripMenuItem.Text = "11 - Data From Server"
        '
        'DownloadToolStripMenuItem
        '
        Me.DownloadToolStripMenuItem.Name = "DownloadToolStripMenuItem"
        Me.DownloadToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.DownloadToolStripMenuItem.Text = "12 - Download"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(354, 88)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1008, 659)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'PSAGENTMAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1364, 749)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "PSAGENTMAIN"
        Me.Text = "Perfect Agent Plus"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
