' Connects the main form's menu items and buttons to the rest of the program. Nearly every handler
' just shows another form through its Visual Basic default instance, so repeated clicks bring back
' one shared window rather than stacking copies. The report entries all reuse the single
' ABC_New_Reports form and tell it which report to present by writing a string code to its
' ReportType before calling Show. One handler opens a PDF kept beside the executable, and a few
' buttons repeat menu entries by showing the same target form. None of the handlers reads or
' changes fields of this form.
Imports System.IO
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Management
Imports System.ServiceProcess
Imports System.Data.Common
Partial Public Class PSAGENTMAIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Report codes are strings, not numbers; the entries in this file use "6" to "14" and map each
    ''' menu item to one code, for example Customer to "6" and Booking Date to "7". ReportType is
    ''' assigned before Show so the value is already in place when the form appears; if the form is
    ''' already open, WinForms does not raise Load again, so how a changed code takes effect depends
    ''' on how ABC_New_Reports reads it.
    ''' </summary>
    Private Sub CustomerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem1.Click
        ABC_New_Reports.ReportType = "6"
        ABC_New_Reports.Show()
    End Sub

    Private Sub VPBY828ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VPBY828ToolStripMenuItem.Click
        Varishthbimayozna.Show()
    End Sub

    Private Sub WhatsNewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WhatsNewToolStripMenuItem.Click
        ' What's New opens PolicyCalender, the same form that Button10 shows further down.
        PolicyCalender.Show()
    End Sub

    Private Sub NonMedicalSpecialSchemeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonMedicalSpecialSchemeToolStripMenuItem.Click
        ' Existence is checked in the folder holding the executable (Application.StartupPath), so
        ' a missing file ends in a message instead of an exception from Process.Start.
        If System.IO.File.Exists(Application.StartupPath & "\Other\NonMedical.pdf") Then
            ' Windows accepts both slash styles, so this forward-slash path names the same file
            ' the backslash check found; the document path is handed to Process.Start to be opened
            ' by the program associated with PDF files.
            Process.Start(Application.StartupPath & "/Other/NonMedical.pdf")
        Else
            ' No other location is tried; the user only sees this notice and nothing is launched.
            MsgBox("File Not Found...")
        End If
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        EP.Show()
    End Sub

    Private Sub CompanyMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyMasterToolStripMenuItem.Click
        CreateCompany.Show()
    End Sub

    Private Sub PanCardLocatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanCardLocatorToolStripMenuItem.Click
        PanCard.Show()
    End Sub

    Private Sub BookingDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BookingDateToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "7"
        ABC_New_Reports.Show()
    End Sub

    Private Sub DiscontinuePlansToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiscontinuePlansToolStripMenuItem.Click
        ' Discontinue Plans opens Mainpr, whose name does not follow the menu item's, so trace
        ' this feature by the form name.
        Mainpr.Show()
    End Sub

    Private Sub GenerateBarCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateBarCodeToolStripMenuItem.Click
        ' Generate Bar Code shares the E_Doc default instance with Button3, so both controls lead
        ' to the same window.
        E_Doc.Show()
    End Sub

    Private Sub ECircularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ECircularToolStripMenuItem.Click

    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        Medical.Show()
    End Sub

    Private Sub SubAgentMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubAgentMasterToolStripMenuItem.Click
        SubAgent.Show()
    End Sub

    Private Sub NAVUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NAVUpdateToolStripMenuItem.Click
        DNAV.Show()
    End Sub

    Private Sub StockToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockToolStripMenuItem1.Click
        ' Only the code differs between these report entries; everything else in each handler is
        ' identical, so adding a report entry means choosing a code ABC_New_Reports handles.
        ABC_New_Reports.ReportType = "8"
        ABC_New_Reports.Show()
    End Sub

    Private Sub PlanComparisonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanComparisonToolStripMenuItem.Click
        Comparision.Show()
    End Sub

    Private Sub ClubMembershipEligibilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClubMembershipEligibilityToolStripMenuItem.Click
        CLUBmember.Show()
    End Sub

    Private Sub PlanParametersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanParametersToolStripMenuItem.Click
        PlanParameter.Show()
    End Sub

    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        Otherpolicylatefee.Show()
    End Sub

    Private Sub PurchaseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseToolStripMenuItem1.Click
        ABC_New_Reports.ReportType = "9"
        ABC_New_Reports.Show()
    End Sub

    Private Sub UpdateMaturityDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMaturityDateToolStripMenuItem.Click
        ' Update Maturity Date opens LSMCalculator rather than a form named after the menu item.
        LSMCalculator.Show()
    End Sub

    Private Sub OutstandingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutstandingToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "10"
        ABC_New_Reports.Show()
    End Sub

    Private Sub PartPaymentReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartPaymentReportToolStripMenuItem.Click
        Partpaymentreport.Show()
    End Sub

    Private Sub PaymentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "11"
        ABC_New_Reports.Show()
    End Sub

    Private Sub NewBusinessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewBusinessToolStripMenuItem.Click
        ' New Business sets code "12", the same code Button7 sets, so both controls reach the same
        ' report view.
        ABC_New_Reports.ReportType = "12"
        ABC_New_Reports.Show()
    End Sub

    Private Sub BirthDayDueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BirthDayDueToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "13"
        ABC_New_Reports.Show()
    End Sub

    Private Sub MarriageAnniversaryDueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarriageAnniversaryDueToolStripMenuItem.Click
        ABC_New_Reports.ReportType = "14"
        ABC_New_Reports.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same target as the Generate Bar Code menu item: the one E_Doc default instance.
        E_Doc.Show()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Same target as the What's New menu item: PolicyCalender.
        PolicyCalender.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Repeats the New Business menu entry exactly, code "12" on the shared report form.
        ABC_New_Reports.ReportType = "12"
        ABC_New_Reports.Show()
    End Sub

    Private Sub ResetPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetPasswordToolStripMenuItem.Click
        SetPass.Show()
    End Sub

    Private Sub DeleteAllDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteAllDataToolStripMenuItem.Click
        ' The handler removes no data itself; it only shows ReFreshMain, so any clearing happens
        ' inside that form.
        ReFreshMain.Show()
    End Sub

    Private Sub ImportLicCDDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportLicCDDataToolStripMenuItem.Click
        LICDATA.Show()
    End Sub

    Private Sub ImportDataFromExcelSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDataFromExcelSheetToolStripMenuItem.Click
        ImportExel.Show()
    End Sub

    Private Sub WebSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebSettingToolStripMenuItem.Click
        WebSetting.Show()
    End Sub

    Private Sub LogoSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoSettingToolStripMenuItem.Click
        LogoSet.Show()
    End Sub

    Private Sub BonusRateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BonusRateToolStripMenuItem1.Click
        CBonusRate.Show()
    End Sub

    Private Sub OnlineRegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineRegistrationToolStripMenuItem.Click
        Registration.Show()
    End Sub

    Private Sub AgentPolicyDataUploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgentPolicyDataUploadToolStripMenuItem.Click
        ' Agent Policy Data Upload shows ForAndroid; the item and form names differ, so search by
        ' form name when tracing this feature.
        ForAndroid.Show()
    End Sub

    Private Sub PolicyDataFromTextFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PolicyDataFromTextFileToolStripMenuItem.Click
        ImportText.Show()
    End Sub

    Private Sub DataFromServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataFromServerToolStripMenuItem.Click
        DataFromServer.Show()
    End Sub

    Private Sub DownloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadToolStripMenuItem.Click
        FrmDownload.Show()
    End Sub
End Class
