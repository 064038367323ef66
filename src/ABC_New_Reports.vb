' Builds SQL filter text for a reports form, picking policies whose anniversaries after the
' commencement date fall within a date range the user chooses. Dates stored as dd/mm/yyyy text
' become approximate day counts, both in code through DTD and inside the query through mid()
' expressions, so the two sides can be compared as numbers. Each PLan_ function reads
' DateTimePicker1 and DateTimePicker2 as the lower and upper bounds. Each returns one
' parenthesized OR group that matches a set of plan codes on chosen years after DOC. The picker
' text must use day-first order with a four-digit year, because the slicing relies on fixed
' character positions.
Imports System
Imports System.Windows.Forms
Imports System.Windows
Imports System.Data.SqlClient
Imports System.Management
Imports System.Math
Imports System.collections.Generic
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.data.sqlite.SQLiteCommand
Partial Public Class ABC_New_Reports
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents reportlbl As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Totallbl As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bw As System.ComponentModel.BackgroundWorker
    Friend WithEvents PanelOptions As System.Windows.Forms.Panel
    Friend WithEvents PanelDate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPremium As System.Windows.Forms.Label
    Friend WithEvents txtCommission As System.Windows.Forms.Label
    Friend WithEvents commissionPnl As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared, so one total is held for the class rather than one per form instance.
    ''' </summary>
    Shared totalPrem As Integer = 0
    Shared totalComm As Integer = 0

    ''' <summary>
    ''' Query-side form of DTD applied to the FUP column: years from 1950 times 365, plus month
    ''' times 30, plus day. The result can be compared directly with numbers from DTD. J_DOC and
    ''' J_DOM below apply the same formula to their columns.
    ''' </summary>
    Shared J_FUP As String = "(((mid(FUP,7,4)-1950)*365) + (mid(FUP,4,2)*30) + mid(FUP,1,2))"
    Shared J_DOC As String = "(((mid(DOC,7,4)-1950)*365) + (mid(DOC,4,2)*30) + mid(DOC,1,2))"
    Shared J_DOM As String = "(((mid(DOM,7,4)-1950)*365) + (mid(DOM,4,2)*30) + mid(DOM,1,2))"

    ''' <summary>
    ''' The year comes from DOC and is raised by the row's Term column before conversion. For
    ''' example, DOC 10/03/2015 with Term 20 is keyed as year 2035.
    ''' </summary>
    Shared J_NDOM As String = "((((mid(DOC,7,4)+Term)-1950)*365) + (mid(DOC,4,2)*30) + mid(DOC,1,2))" 'DOM+ TERM
    ''' <summary>
    ''' Same as the line above, but the year is raised by PPT instead of Term.
    ''' </summary>
    Shared P_NDOM As String = "((((mid(DOC,7,4)+PPT)-1950)*365) + (mid(DOC,4,2)*30) + mid(DOC,1,2))"

    ''' <summary>
    ''' Yields month then day (mmdd) from the customer's birth date, so dates can be compared across
    ''' years whatever the birth year. J_DOMR does the same for the marriage date.
    ''' </summary>
    Shared J_DOB As String = "mid(NewCustomarMaster.CusDOB,4,2)&mid(NewCustomarMaster.CusDOB,1,2)"
    Shared J_DOMR As String = "mid(NewCustomarMaster.CusDOMarr,4,2)&mid(NewCustomarMaster.CusDOMarr,1,2)"

    ''' <summary>
    ''' Evaluated once when the class is first used, so it keeps that day's key rather than updating
    ''' on each use. The Mid slices land on day, month and year only when the current culture
    ''' formats Today day-first with a four-digit year.
    ''' </summary>
    Shared Current As String = ((Mid(Today.ToString, 7, 4) - 1950) * 365) + (Mid(Today.ToString, 4, 2) * 30) + Mid(Today.ToString, 1, 2)

    ''' <summary>
    ''' Example: "15/08/2020" gives (2020-1950)*365 + 8*30 + 15 = 25550 + 240 + 15 = 25805. Months
    ''' count as 30 days and years as 365, so the value is an ordering key that matches the SQL
    ''' expressions, not an exact day count. The arithmetic uses implicit string-to-number
    ''' conversion, so a non-numeric slice throws.
    ''' </summary>
    Private Function DTD(ByVal CD As String) As String 'Date to Days
        Dim temp As String = ((Mid(CD, 7, 4) - 1950) * 365) + (Mid(CD, 4, 2) * 30) + (Mid(CD, 1, 2))
        Return temp
    End Function

    ''' <summary>
    ''' The year comes from DOC plus AY, and the month and day from DOC. AY is pasted into the
    ''' filter as it is, so it must be numeric text.
    ''' </summary>
    Private Function DOC_AY(ByVal AY As String) As String 'Add Years To DOC
        ' Example: AY "5" with DOC 10/03/2015 evaluates in the query to (2020-1950)*365 + 3*30 +
        ' 10 = 25650, the day key of the fifth anniversary.
        Return "((((mid(DOC,7,4)+" & AY & ")-1950)*365) + (mid(DOC,4,2)*30) + mid(DOC,1,2))"
    End Function

    Private Function DOBDOM(ByVal CD As String) As String
        ' Returns mmdd from a dd/mm/yyyy string, so "15/08/2020" gives "0815". This matches the
        ' shape of J_DOB and J_DOMR, so a date from code can be compared with them.
        Return Mid(CD, 4, 2) & Mid(CD, 1, 2)
    End Function

    'SPLAN GENERATION
    Private Function PLan_820_75_125_128_156_160_192() As String
        Dim T_term2 As String
        Dim T_term3 As String
        Dim T_term4 As String
        Dim T_ALL As String


        ' Matches these plan codes, with plan 192 only when Term is 20, on the 5th, 10th and 15th
        ' years after DOC. Each clause is true when DOC plus that many years falls on or between
        ' the two pickers' day keys. The ((( here and the ))) on T_term4 wrap all three clauses in
        ' one group, so a caller can combine it with other conditions.
        T_term2 = " (((PlanCode='820' OR PlanCode='75' OR PlanCode='125' OR PlanCode='128' OR PlanCode='156' OR PlanCode='160' OR (PlanCode='192'And Term=20))  And (" & DOC_AY("5") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("5") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term3 = " ((PlanCode='820' OR PlanCode='75' OR PlanCode='125' OR PlanCode='128' OR PlanCode='156' OR PlanCode='160' OR (PlanCode='192'And Term=20))  And (" & DOC_AY("10") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("10") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term4 = " ((PlanCode='820' OR PlanCode='75' OR PlanCode='125' OR PlanCode='128' OR PlanCode='156' OR PlanCode='160' OR (PlanCode='192'And Term=20))  And (" & DOC_AY("15") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("15") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        ' Every clause but the last ends in OR, so T_term4 must stay last for the SQL to parse.
        T_ALL = T_term2 & T_term3 & T_term4

        Return T_ALL
    End Function
    Private Function PLan_821_93_126_157_76() As String
        Dim T_term2 As String
        Dim T_term3 As String
        Dim T_term4 As String
        Dim T_term5 As String
        Dim T_ALL As String


        ' The 5th-year clause leaves out plan 76, which is matched only at the 10th, 15th and 20th
        ' years.
        T_term2 = " (((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157')  And (" & DOC_AY("5") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("5") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term3 = " ((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157' OR PlanCode='76')  And (" & DOC_AY("10") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("10") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term4 = " ((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157' OR PlanCode='76')  And (" & DOC_AY("15") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("15") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term5 = " ((PlanCode='821' OR PlanCode='93' OR PlanCode='126' OR PlanCode='157' OR PlanCode='76')  And (" & DOC_AY("20") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("20") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        T_ALL = T_term2 & T_term3 & T_term4 & T_term5

        Return T_ALL
    End Function

    Private Function PLan_124_155_74_192() As String
        Dim T_term2 As String
        Dim T_term3 As String
        Dim T_ALL As String


        ' Plan 192 is matched here only with Term 15, the other term value from the Term 20 case
        ' in PLan_820_75_125_128_156_160_192. The anniversaries checked are years 5 and 10.
        T_term2 = " (((PlanCode='124' OR PlanCode='155' OR PlanCode='74' OR (PlanCode='192'And Term=15))  And (" & DOC_AY("5") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("5") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term3 = " ((PlanCode='124' OR PlanCode='155' OR PlanCode='74' OR (PlanCode='192'And Term=15))  And (" & DOC_AY("10") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("10") & " <= " & DTD(DateTimePicker2.Text) & ")))"

        T_ALL = T_term2 & T_term3

        Return T_ALL
    End Function

    Private Function PLan_123_154_73() As String
        Dim T_term2 As String
        Dim T_term3 As String
        Dim T_ALL As String


        ' Checks years 4 and 8 after DOC for plan codes 123, 154 and 73.
        T_term2 = " (((PlanCode='123' OR PlanCode='154' OR PlanCode='73')  And (" & DOC_AY("4") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term3 = " ((PlanCode='123' OR PlanCode='154' OR PlanCode='73')  And (" & DOC_AY("8") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTimePicker2.Text) & ")))"

        T_ALL = T_term2 & T_term3

        Return T_ALL
    End Function

    Private Function PLan_816_175() As String

        Dim term3 As String
        Dim term4 As String
        Dim term5 As String
        Dim termALL1 As String

        Dim term6 As String
        Dim term7 As String
        Dim term8 As String
        Dim termALL2 As String

        Dim term9 As String
        Dim term10 As String

        ' For plans 816 and 175, the years checked depend on Term. Term 15 is checked at years 3,
        ' 6, 9 and 12, Term 12 at 3, 6 and 9, and Term 9 at 3 and 6.
        term3 = " (((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("3") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        term4 = " ((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("6") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        term5 = " ((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("9") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("9") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        termALL1 = " ((Term=15 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("12") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        term6 = " (((Term=12 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("3") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        term7 = " ((Term=12 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("6") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        term8 = " ((Term=12 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("9") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("9") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        term9 = " (((Term=9 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("3") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("3") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        term10 = " ((Term=9 And (PlanCode='816' Or PlanCode='175'))  And (" & DOC_AY("6") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("6") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        ' Each Term group is already closed in its own parentheses, so the three are joined with
        ' OR and wrapped once more. For example, a Term 12 policy starting 01/01/2020 matches when
        ' its 6th-year key for 01/01/2026 lies within the picker range.
        termALL2 = " (" & term3 & term4 & term5 & termALL1 & " OR " & term6 & term7 & term8 & " OR " & term9 & term10 & ") "

        Return termALL2
    End Function

    Private Function PLan_106_107_108() As String
        Dim T_term2 As String
        Dim T_term3 As String
        Dim T_term4 As String
        Dim T_term5 As String
        Dim T_ALL As String


        ' All three plans are checked at years 4, 8 and 12. Plans 107 and 108 are also checked at
        ' year 15, and plan 108 alone at year 18.
        T_term2 = " (((PlanCode='106' OR PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("4") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("4") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term3 = " ((PlanCode='106' OR PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("8") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("8") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term4 = " ((PlanCode='106' OR PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("12") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("12") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        T_term5 = " ((PlanCode='107' OR PlanCode='108')  And (" & DOC_AY("15") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("15") & " <= " & DTD(DateTimePicker2.Text) & ")) OR "
        ' T_ALL first holds the 18-year clause, whose ))) closes the whole group. The next
        ' statement appends it last, overwriting T_ALL with the full filter.
        T_ALL = " ((PlanCode='108')  And (" & DOC_AY("18") & " >= " & DTD(DateTimePicker1.Text) & ") And (" & DOC_AY("18") & " <= " & DTD(DateTimePicker2.Text) & "))) "

        T_ALL = T_term2 & T_term3 & T_term4 & T_term5 & T_ALL

        Return T_ALL
    End Function

End Class
