<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PSAGENTMAIN
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StockToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookingDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstimateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpenseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents OutstandingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents RegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountGroupToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CategoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GSTRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WaiterMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickPaymentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickPaymentToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickRecieptToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpanseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlinePaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhatsNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateBarCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FamilyMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubAgentMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanCardLocatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NAVUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewBusinessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BirthDayDueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarriageAnniversaryDueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClubMembershipEligibilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateMaturityDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartPaymentReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpecialPlanPresentationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboPlanPresentationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JeevanSeltavexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JeevanShantiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JeevanArogya904ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VPBY828ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiscontinuePlansToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlanComparisonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicFormsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BonusRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClubMembershipRulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClubMembershipBenefitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsuranceToNonResidentIndiansToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NonMedicalSpecialSchemeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ECircularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlanParametersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAllDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportLicCDDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportDataFromExcelSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BonusRateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineRegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgentPolicyDataUploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PolicyDataFromTextFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFromServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
