' Lists the policies of one agency whose due dates, taken as fixed anniversaries of the DOC date,
' fall inside a chosen date range, and passes that list on for a printable statement.
' btnGenerateSB_Click checks the agency and the range, then joins the Plan functions through
' PlanList into one WHERE clause. It reads NewPolicyMaster row by row and hands each kept row to
' SBlist with DataGridView1. Every date comparison, in SQL and in code, reads text dates by fixed
' position as dd/MM/yyyy. txtPolicies carries the row count from that step to Button1_Click and
' BtnList_Click, so the grid must be generated before a report is requested.
Imports Perfect_Agent_Plus.Common
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Perfect_Agent_Plus.PerFectNew

Public Class SBDue
    
    Dim count As Integer
    Dim conn As OleDbConnection
    Dim m_CountTo As Integer = 0
    Public fstth As System.Threading.Thread
    Public sndth As System.Threading.Thread

    ''' <summary>
    ''' When CountAgency returns 0 the agency combo stays empty, and btnGenerateSB_Click then
    ''' refuses to run with the 'Please Add Agency First' message.
    ''' </summary>
    Private Sub SBDue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CountAgency() = 0 Then
        Else
            FillAgeents(GDComboAgencyCode)
        End If

        ' The first and last day of the current month, in the machine's short date format, which
        ' the pickers parse.
        Dim FRDT As String = CStr(New Date(Today.Year, Today.Month, 1))
        DateFrom.Text = FRDT
        DateTo.Text = CStr(New Date(Today.Year, Today.Month, Date.DaysInMonth(Today.Year, Today.Month)))
    End Sub

    ''' <summary>
    ''' Lets only digits and control keys such as Backspace through; setting Handled to True drops
    ''' the key before it reaches the box.
    ''' </summary>
    Private Sub txt_todd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = False


        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else 'all others
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-control filter as txt_todd_KeyPress.
    ''' </summary>
    Private Sub txt_toyyyy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = False


        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else 'all others
            e.Handled = True
        End If
    End Sub

    Private Sub txtMMfor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim aFlag As Boolean
        ' Accepts only Backspace (code 8) and the digits 0 to 9 (codes 48 to 57). Enter is code
        ' 13, so it is also marked handled here and never types into the box.
        aFlag = (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57))
        If Not aFlag Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' Enter moves focus along txtYYYYfor, GDpolicyNumber, GDComboAgencyCode, btnGenerateSB,
        ' BtnList, chosen by the sender's Name, which is read late-bound. From txtMMfor, Enter is
        ' only swallowed.
        If e.KeyChar = ChrW(Keys.Enter) Then
            If sender.name = "txtMMfor" Then
                e.Handled = True

            ElseIf sender.name = "txtYYYYfor" Then

                GDpolicyNumber.Focus()

                e.Handled = True

            ElseIf sender.name = "GDpolicyNumber" Then
                GDComboAgencyCode.Focus()
                e.Handled = True
            ElseIf sender.name = "GDComboAgencyCode" Then
                btnGenerateSB.Focus()
                e.Handled = True
            ElseIf sender.name = "btnGenerateSB" Then
                BtnList.Focus()
                e.Handled = True

            End If

        End If


    End Sub

    Private Sub txtYYYYfor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim aFlag As Boolean
        ' Same Backspace-and-digit filter as txtMMfor_KeyPress, but without the Enter navigation.
        aFlag = (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57))
        If Not aFlag Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub BtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnList.Click
        ' Runs only after a generate has put a positive count in txtPolicies. The Mid offsets
        ' assume DateFrom shows dd/MM/yyyy, so for 01/06/2024 u.datemm gets "06" and u.dateyy gets
        ' "2024".
        If Val(txtPolicies.Text) > 0 Then
            u.datemm = Mid(DateFrom.Text, 4, 2)
            u.dateyy = Mid(DateFrom.Text, 7, 4)
        End If

    End Sub

    Private Sub BtnLisBtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLisBtnList.Click

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Gives, for example, "( 01/06/2024 - 30/06/2024 )", slicing each date text as dd, MM and
        ' yyyy.
        Dim reportName As String = "( " & Mid(DateFrom.Text, 1, 2) & "/" & Mid(DateFrom.Text, 4, 2) & "/" & Mid(DateFrom.Text, 7, 4) & " - " & Mid(DateTo.Text, 1, 2) & "/" & Mid(DateTo.Text, 4, 2) & "/" & Mid(DateTo.Text, 7, 4) & " )"
        ' Checks the count left in txtPolicies by btnGenerateSB_Click, so an empty or never
        ' generated grid stops here.
        If txtPolicies.Text = "" Or txtPolicies.Text = "0" Then
            MsgBox("Record Not Found.......", vbInformation, u.strCompany)
            Exit Sub
        End If

        saveFileName = "SB Due"
        GeneratePresentationAllReport.b = "SB Due"


        ' The row count passed is the total from txtPolicies. The column index, position and
        ' header arrays each hold ten entries, matching the 10 passed with them.
        GeneratePresentationAllReport.a = TestNew(DataGridView1, CInt(Val(txtPolicies.Text)), 10, {2, 1, 0, 3, 4, 5, 6, 7, 8, 9}, {50, 110, 260, 320, 370, 430, 480, 540, 600, 670}, 70, 25, {"Policy No.", "Policy Holder Name", "S.B. Date", "D.O.C.", "F.U.P.", "S.A.", "Plan/Term/PPT", "S.B. Amount", "Mobile No.", "Agency Code"}, "S.B. Due Statement", reportName, {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})

        GeneratePresentationAllReport.Show()

    End Sub
    ''' <summary>
    ''' The scale keeps date order. Within a year, month*31+day runs from 32 (1 Jan) to 403 (31
    ''' Dec), and 1 Jan of the next year scores 372+32 = 404. A larger number therefore always means
    ''' a later date, although consecutive days do not get consecutive numbers.
    ''' </summary>
    Private Function DOC_AY(ByVal AY As String) As String
        ' Builds a SQL day number as (year - 1950) * 372 + month * 31 + day, with AY years added
        ' to the year. AY is pasted in as text, so it may be a column expression such as
        ' "(Term-3)", as PLan_103 uses.
        Return "((((mid(DOC,7,4)+" & AY & ")-1950)*372) + (mid(DOC,4,2)*31) + mid(DOC,1,2))"
    End Function
    ''' <summary>
    ''' Mid returns text, and the arithmetic relies on VB converting it to numbers implicitly. A
    ''' text not in dd/MM/yyyy form gives a wrong number or a conversion error.
    ''' </summary>
    Private Function DTD(ByVal CD As String) As String
        ' Uses the same scale as DOC_AY so both sides of the SQL comparison line up. CD must be
        ' dd/MM/yyyy. For example, 15/06/2024 gives 74 * 372 + 6 * 31 + 15 = 27729. The result is
        ' returned as text so it can be pasted into SQL.
        Dim DTDM As String = ((Mid(CD, 7, 4) - 1950) * 372) + (Mid(CD, 4, 2) * 31) + Mid(CD, 1, 2)
        Return DTDM
    End Function
    ''' <summary>
    ''' Matches plan codes 820, 75, 125, 128, 156 and 160, and 192 only with Term 20, when the 5th,
    ''' 10th or 15th anniversary of DOC falls between DateFrom and DateTo inclusive. For example,
    ''' DOC 10/03/2019 plus 5 years scores 74*372 + 3*31 + 10 = 27631, which lies between 27622
    ''' (01/03/2024) and 27652 (31/03/2024), so the row matches in a March 2024 range.
    ''' </summary>
    Private Function PLan_820_75_125_128_156_160_192() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim AllPlan As String
        ' Only the first clause opens with three brackets and only the last closes with three, so
        ' the three ORed clauses come back as one bracketed group.
        StrPlan = " (((PlanCode='820' OR PlanCode='75' OR PlanCode='125' OR PlanCode='128' OR PlanCode='156' OR PlanCode='160' OR (PlanCode='192'And Term=20))  And (" & DOC_AY("5") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("5") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='820' OR PlanCode='75' OR PlanCode='125' OR PlanCode='128' OR PlanCode='156' OR PlanCode='160' OR (PlanCode='192'And Term=20))  And (" & DOC_AY("10") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("10") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((PlanCode='820' OR PlanCode='75' OR PlanCode='125' OR PlanCode='128' OR PlanCode='156' OR PlanCode='160' OR (PlanCode='192'And Term=20))  And (" & DOC_AY("15") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("15") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlan = StrPlan & StrPlan1 & StrPlan2
        Return AllPlan
    End Function
    ''' <summary>
    ''' Plan 76 is absent from the 5-year clause, so it matches only at the 10th, 15th and 20th
    ''' anniversaries. The other four codes match at all four.
    ''' </summary>
    Private Function PLan_821_93_126_157_76() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim StrPlan3 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157')  And (" & DOC_AY("5") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("5") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157' OR PlanCode='76')  And (" & DOC_AY("10") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("10") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157' OR PlanCode='76')  And (" & DOC_AY("15") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("15") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan3 = " ((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157' OR PlanCode='76')  And (" & DOC_AY("20") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("20") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlan = StrPlan & StrPlan1 & StrPlan2 & StrPlan3
        Return AllPlan
    End Function
    ''' <summary>
    ''' Plans 124, 155 and 74, and 192 only with Term 15, match at the 5th and 10th anniversaries.
    ''' Term decides which group plan 192 falls in.
    ''' </summary>
    Private Function PLan_124_155_74_192() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='124' OR PlanCode='155' OR PlanCode='74' OR (PlanCode='192'And Term=15))  And (" & DOC_AY("5") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("5") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='124' OR PlanCode='155' OR PlanCode='74' OR (PlanCode='192'And Term=15))  And (" & DOC_AY("10") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("10") & " <= " & DTD(DateTo.Text) & ")))"
        AllPlan = StrPlan & StrPlan1
        Return AllPlan
    End Function
    ''' <summary>
    ''' Matches the 4th and 8th anniversaries.
    ''' </summary>
    Private Function PLan_123_154_73() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='123' OR PlanCode='154' OR PlanCode='73')  And (" & DOC_AY("4") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='123' OR PlanCode='154' OR PlanCode='73')  And (" & DOC_AY("8") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTo.Text) & ")))"
        AllPlan = StrPlan & StrPlan1
        Return AllPlan
    End Function
    ''' <summary>
    ''' Builds one group per Term (15, 12, 9), each testing anniversaries every 3 years below the
    ''' term: 3, 6, 9, 12 for Term 15, then 3, 6, 9 for 12, then 3, 6 for 9. A Term other than these
    ''' three never matches for 816 or 175.
    ''' </summary>
    Private Function PLan_816_175() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim StrPlan3 As String
        Dim StrPlan4 As String
        Dim StrPlan5 As String
        Dim AllPlanStr As String
        Dim AllPlanStr2 As String
        Dim AllPlanStr3 As String
        StrPlan = " (((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("3") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("6") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("9") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("9") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan3 = " ((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("12") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlanStr = StrPlan & StrPlan1 & StrPlan2 & StrPlan3
        StrPlan = " (((Term=12 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("3") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((Term=12 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("6") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((Term=12 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("9") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("9") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlanStr2 = StrPlan & StrPlan1 & StrPlan2
        StrPlan = " (((Term=9 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("3") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((Term=9 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("6") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlanStr3 = StrPlan & StrPlan1
        ' Each group is already bracketed, so the outer brackets only wrap their OR into one term
        ' for PlanList.
        Return " (" & AllPlanStr & " OR " & AllPlanStr2 & " OR " & AllPlanStr3 & ") "
    End Function
    ''' <summary>
    ''' All three codes match at 4, 8 and 12 years. 107 and 108 also match at 15, and 108 alone at
    ''' 18.
    ''' </summary>
    Private Function PLan_106_107_108() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim StrPlan3 As String
        Dim StrPlan4 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='106' OR PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("4") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='106' OR PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("8") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((PlanCode='106' OR PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("12") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan3 = " ((PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("15") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("15") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan4 = " ((PlanCode='108')  And (" & DOC_AY("18") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("18") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlan = StrPlan & StrPlan1 & StrPlan2 & StrPlan3 & StrPlan4
        Return AllPlan
    End Function
    ''' <summary>
    ''' Matches at 18, 20, 22 and 24 years, for any Term.
    ''' </summary>
    Private Function PLan_113() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim StrPlan3 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='113')  And (" & DOC_AY("18") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("18") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='113')  And (" & DOC_AY("20") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("20") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((PlanCode='113')  And (" & DOC_AY("22") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("22") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan3 = " ((PlanCode='113')  And (" & DOC_AY("24") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("24") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlan = StrPlan & StrPlan1 & StrPlan2 & StrPlan3
        Return AllPlan
    End Function
    ''' <summary>
    ''' Matches every 4 years up to 16.
    ''' </summary>
    Private Function PLan_174() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim StrPlan3 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='174')  And (" & DOC_AY("4") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='174')  And (" & DOC_AY("8") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((PlanCode='174')  And (" & DOC_AY("12") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan3 = " ((PlanCode='174')  And (" & DOC_AY("16") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("16") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlan = StrPlan & StrPlan1 & StrPlan2 & StrPlan3
        Return AllPlan
    End Function
    ''' <summary>
    ''' Same layout as PLan_816_175 with a 4-year step: Term 20 matches at 4, 8, 12 and 16; Term 16
    ''' at 4, 8 and 12; Term 12 at 4 and 8.
    ''' </summary>
    Private Function PLan_179() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim StrPlan3 As String
        Dim StrPlan4 As String
        Dim StrPlan5 As String
        Dim AllPlanStr As String
        Dim AllPlanStr2 As String
        Dim AllPlanStr3 As String
        StrPlan = " (((Term=20 And PlanCode='179')  And (" & DOC_AY("4") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((Term=20 And PlanCode='179')  And (" & DOC_AY("8") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((Term=20 And PlanCode='179')  And (" & DOC_AY("12") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan3 = " ((Term=20 And PlanCode='179')  And (" & DOC_AY("16") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("16") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlanStr = StrPlan & StrPlan1 & StrPlan2 & StrPlan3
        StrPlan = " (((Term=16 And PlanCode='179')  And (" & DOC_AY("4") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((Term=16 And PlanCode='179')  And (" & DOC_AY("8") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((Term=16 And PlanCode='179')  And (" & DOC_AY("12") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlanStr2 = StrPlan & StrPlan1 & StrPlan2
        StrPlan = " (((Term=12 And PlanCode='179')  And (" & DOC_AY("4") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((Term=12 And PlanCode='179')  And (" & DOC_AY("8") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlanStr3 = StrPlan & StrPlan1
        Return " (" & AllPlanStr & " OR " & AllPlanStr2 & " OR " & AllPlanStr3 & ") "
    End Function
    ''' <summary>
    ''' Matches at 3, 6 and 9 years.
    ''' </summary>
    Private Function PLan_196() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='196')  And (" & DOC_AY("3") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='196')  And (" & DOC_AY("6") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((PlanCode='196')  And (" & DOC_AY("9") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("9") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlan = StrPlan & StrPlan1 & StrPlan2
        Return AllPlan
    End Function
    ''' <summary>
    ''' The years come from the row's own Term, so for Term 20 the tested anniversaries are 17, 18
    ''' and 19.
    ''' </summary>
    Private Function PLan_103() As String
        Dim StrPlan As String
        Dim StrPlan1 As String
        Dim StrPlan2 As String
        Dim AllPlan As String
        StrPlan = " (((PlanCode='103')  And (" & DOC_AY("(Term-3)") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("(Term-3)") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan1 = " ((PlanCode='103')  And (" & DOC_AY("(Term-2)") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("(Term-2)") & " <= " & DTD(DateTo.Text) & ")) OR "
        StrPlan2 = " ((PlanCode='103')  And (" & DOC_AY("(Term-1)") & " >= " & DTD(DateFrom.Text) & ") And (" & DOC_AY("(Term-1)") & " <= " & DTD(DateTo.Text) & "))) "
        AllPlan = StrPlan & StrPlan1 & StrPlan2
        Return AllPlan
    End Function
    ''' <summary>
    ''' The outer brackets matter. The query appends "and AgencyCode=?" after this text, and without
    ''' them AND would bind only to the last group, letting the other plans through for any agency.
    ''' A policy with several anniversaries in a wide range still comes back once, since all clauses
    ''' sit in one WHERE.
    ''' </summary>
    Private Function PlanList() As String
        'PLan_CODES
        ' PlanList holds no "?" placeholders, because the dates are pasted in as numbers. This
        ' keeps AgencyCode as the only positional OLE DB parameter in the final query.
        Return "(" & PLan_820_75_125_128_156_160_192() & " OR " & PLan_821_93_126_157_76() & " OR " & PLan_124_155_74_192() & " OR " & PLan_123_154_73() & " OR " & PLan_816_175() & " OR " & PLan_106_107_108() & " OR " & PLan_113() & " OR " & PLan_174() & " OR " & PLan_179() & " OR " & PLan_196() & " OR " & PLan_103() & ")"
    End Function

    ''' <summary>
    ''' Steps run in order: the agency check, the date-order check, a count of the agency's
    ''' policies, then the plan query, whose kept rows go to SBlist.
    ''' </summary>
    Private Sub btnGenerateSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateSB.Click
        If GDComboAgencyCode.Text = "" Then
            MsgBox("Please Add Agency First.......", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Dim StrtA As Integer
        Dim EndA As Integer
        ' Rebuilds each date as yyyyMMdd and converts it to Integer, so 01/06/2024 becomes
        ' 20240601 and a plain numeric compare follows calendar order.
        StrtA = Mid(DateFrom.Text, 7, 4) & Mid(DateFrom.Text, 4, 2) & Mid(DateFrom.Text, 1, 2)
        EndA = Mid(DateTo.Text, 7, 4) & Mid(DateTo.Text, 4, 2) & Mid(DateTo.Text, 1, 2)


        If StrtA > EndA Then
            MsgBox("'From Date' Not Greater Than 'To Date'...", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        DataGridView1.Rows.Clear()

        Dim conn1 As OleDbConnection
        conn1 = New OleDbConnection(u.strConnAgent)
        Dim ds As DataSet
        Dim dt As DataTable

        ds = New DataSet
        dt = New DataTable
        Dim DA1 As OleDbDataAdapter
        DA1 = New OleDbDataAdapter("select PolCode,CusDOB from NewCustomarMaster", conn1)
        DA1.Fill(ds, "Customermaster")
        dt = ds.Tables("Customermaster")
        Dim RecCount As Integer = 0

        Dim cmd1 As OleDbCommand
        Dim sql1 As String
        ' A short count query first, so an agency with no policies at all is reported without
        ' running the long plan query.
        sql1 = "Select count(*) from  NewPolicyMaster where AgencyCode=?"
        Dim dr As OleDbDataReader
        Dim con As OleDbConnection = New OleDbConnection(u.strConnAgent)
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        cmd1 = New OleDbCommand(sql1, con)
        ' OLE DB binds parameters by position, not by name, so this value fills the single ?
        ' placeholder.
        cmd1.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        dr = cmd1.ExecuteReader
        While dr.Read
            ' The count comes back as one row, and its text is converted to Integer when stored.
            RecCount = CStr(dr.Item(0))
        End While
        con.Close()
        con.Dispose()
        con = Nothing
        If RecCount = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        DataGridView1.Rows.Clear()
        Dim cmd As OleDbCommand
        Dim sql As String
        Dim RowCount As Integer = 0

        Dim DOC As String
        Dim FUP As String

        ' The ORDER BY rebuilds DOC as yyyyMMdd text so that a text sort is chronological. The one
        ' ? is AgencyCode, bound below.
        sql = "Select * from  NewPolicyMaster where " & PlanList() & " and AgencyCode=? order by mid(DOC,7,4)&mid(DOC,4,2)&mid(DOC,1,2) asc"
        Dim dr1 As OleDbDataReader
        Dim conn2 As OleDbConnection = New OleDbConnection(u.strConnAgent)

        If conn2.State = ConnectionState.Closed Then
            conn2.Open()
        End If


        Try
        cmd = New OleDbCommand(sql, conn2)
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        dr1 = cmd.ExecuteReader()
        Dim SASA As String
        Dim Termm As String
        Dim PPTT As String
        Dim Datemm As String
        Dim sb2Y As String
        Dim sb5Y As String


        While dr1.Read

            ProgressBar1.Visible = True
            ' The bar steps once per row read, including rows later skipped, and restarts from 0
            ' at 100. It shows activity rather than progress through a known total.
            ProgressBar1.PerformStep()

            If ProgressBar1.Value = 100 Then ProgressBar1.Value = 0
            DOC = dr1("DOC")
            FUP = dr1("FUP")
            Termm = dr1("Term")
            SASA = dr1("SumAssured")

            ' sb5Y starts as Yes and is set to No when FromToDate returns True for the fixed start
            ' 01/01/1950, the date five years before today and the row's FUP. A No drops the row
            ' below.
            Datemm = "01/01/1950"
            sb5Y = "Yes"

            Dim d5Y As DateTime = Today()
            d5Y = d5Y.AddYears(-5)


            ' FUP is passed on only when it holds a real date. An empty or 00/00/0000 FUP keeps
            ' sb5Y at Yes.
            If Not (FUP = "00/00/0000" Or FUP = "") Then
                If FromToDate(Datemm, d5Y, FUP) = True Then
                    sb5Y = "No"
                End If
            End If
            ' Rows without a DOC, with an empty or zero Term or SumAssured, or with sb5Y set to No
            ' are skipped. Only the Else branch adds a row.
            If (DOC = "00/00/0000" Or DOC = "" Or ((Termm = "") Or Termm = "0") Or (SASA = "" Or SASA = "0") Or sb5Y = "No") Then
            Else
                ' The holder name is cut to its first 25 characters. The PolCode column is read
                ' into MobI, and the DateFrom and DateTo texts are passed along with each row.
                Dim CusNameI As String = Mid(dr1("CusName"), 1, 25)
                Dim polcy As String = dr1("PolicyNumber")
                Dim DOCI As String = dr1("DOC")
                Dim FUPI As String = dr1("FUP")
                Dim SAI As String = dr1("SumAssured")
                Dim PlanI As String = dr1("PlanCode")
                Dim TermI As String = dr1("Term")
                Dim PPTI As String = dr1("PPT")
                Dim MobI As String = dr1("PolCode")
                Dim agenmm As String = ""
                Dim namm As String = dr1("AgencyCode")
                Dim DinFromi As String = DateFrom.Text
                Dim DinToi As String = DateTo.Text
                ' RowCount is handed to SBlist along with DataGridView1. The value it holds after
                ' the loop is what the not-found check and txtPolicies use.
                SBlist(CusNameI, polcy, DOCI, FUPI, SAI, PlanI, TermI, PPTI, agenmm, namm, DinFromi, DinToi, MobI, RowCount, DataGridView1)
            End If

        End While
        Finally
            ' Closing in Finally stops the connection from staying open if a read or a field
            ' conversion throws.
            conn2.Close()
        End Try
        If RowCount = 0 Then
            MsgBox("Record Not Found..", MsgBoxStyle.Critical, u.strCompany)

        End If

        ' Button1_Click and BtnList_Click later read the row total from txtPolicies.
        txtPolicies.Text = RowCount
        conn2.Close()
        ProgressBar1.Visible = False
        ' After all rows are in, the grid is re-sorted by its column index 10, replacing the DOC
        ' order the query returned.
        DataGridView1.Sort(DataGridView1.Columns(10), System.ComponentModel.ListSortDirection.Ascending)
        DataGridView1.Refresh()
        GVSET(DataGridView1)
    End Sub
End Class
