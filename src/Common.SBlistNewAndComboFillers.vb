' Builds a date string and an amount from a start date, a plan code and a term, and fills Windows
' Forms combo boxes with fixed option lists. SBlistNew picks a pair of parallel tables, year
' offsets and rates, by plan and term. It moves the year of DOC forward by each offset and keeps
' the last shifted date that FromToDate accepts, along with SA times that offset's rate. The combo
' fillers and the three VTN functions share item text, and each VTN function turns a chosen item
' into its 1-based position in the matching filler as a string.
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Management
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class Common

    ''' <summary>
    ''' Returns a two-element array: element 0 is DOC with its year moved forward, and element 1 is
    ''' SA times the rate for that offset. Both elements stay empty when no plan branch matches or
    ''' when FromToDate accepts no candidate date. FUP, Doc1, Fup1 and Sa1 play no part in the
    ''' result. SA reaches arithmetic through implicit string-to-number conversion, so a non-numeric
    ''' SA throws.
    ''' </summary>
    Public Shared Function SBlistNew(ByVal DOC As String, ByVal FUP As String, ByVal SA As String, ByVal Plan As String, ByVal Term As String, ByVal PPT As String, ByVal fromDate As String, ByVal ToDate As String) As String()
        Dim nextDocNumber As String = ""
        Dim SBamt As String = ""
        Dim Doc1 As String = DOC
        Dim Fup1 As String = FUP
        Dim Sa1 As String = SA
        ' DOC is read as six leading characters followed by a four-digit year. For "15/03/2010",
        ' Mid gives "2010" and the prefix is "15/03/". A non-numeric year makes the implicit
        ' Integer conversion throw.
        Dim DocYr As Integer = Mid(DOC, 7, 4)
        Dim fupn, YrNew, i As Integer
        Dim SBP1 As Double = 0

        YrNew = 0
        ' Both tables start empty. When no plan branch below assigns them, the loop runs zero
        ' times and the method returns two empty strings.
        Dim SBterm(-1) As Integer
        Dim sbprc(-1) As Double

        ' Every offset array is paired with the rate array that follows it, and the loop indexes
        ' both with the same i. Each pair must have equal lengths, or the loop throws
        ' IndexOutOfRangeException.
        Dim arrarr(2) As Integer
        arrarr(0) = 5
        arrarr(1) = 10
        arrarr(2) = 15
        Dim arrsbprc10(2) As Double
        arrsbprc10(0) = 0.2
        arrsbprc10(1) = 0.2
        arrsbprc10(2) = 0.2

        Dim arrarr20(3) As Integer
        arrarr20(0) = 5
        arrarr20(1) = 10
        arrarr20(2) = 15
        arrarr20(3) = 20

        Dim arrsbprc20(3) As Double
        arrsbprc20(0) = 0.15
        arrsbprc20(1) = 0.15
        arrsbprc20(2) = 0.15
        arrsbprc20(3) = 0.15

        Dim arrarr15(1) As Integer
        arrarr15(0) = 5
        arrarr15(1) = 10
        Dim arrsbprc15(1) As Double
        arrsbprc15(0) = 0.25
        arrsbprc15(1) = 0.25

        Dim arrarr12(1) As Integer
        arrarr12(0) = 4
        arrarr12(1) = 8
        Dim arrsbprc12(1) As Double
        arrsbprc12(0) = 0.2
        arrsbprc12(1) = 0.2

        Dim arrarr9(1) As Integer
        arrarr9(0) = 3
        arrarr9(1) = 6
        Dim arrsbprc9(1) As Double
        arrsbprc9(0) = 0.15
        arrsbprc9(1) = 0.15

        Dim arrarr12_1(2) As Integer
        arrarr12_1(0) = 3
        arrarr12_1(1) = 6
        arrarr12_1(2) = 9
        Dim arrsbprc12_1(2) As Double
        arrsbprc12_1(0) = 0.15
        arrsbprc12_1(1) = 0.15
        arrsbprc12_1(2) = 0.15

        Dim arrarr15_1(3) As Integer
        arrarr15_1(0) = 3
        arrarr15_1(1) = 6
        arrarr15_1(2) = 9
        arrarr15_1(3) = 12
        Dim arrsbprc15_1(3) As Double
        arrsbprc15_1(0) = 0.15
        arrsbprc15_1(1) = 0.15
        arrsbprc15_1(2) = 0.15
        arrsbprc15_1(3) = 0.15

        Dim arrarr7(1) As Integer
        arrarr7(0) = 4
        arrarr7(1) = 8
        Dim arrsbprc7(1) As Double
        arrsbprc7(0) = 0.25
        arrsbprc7(1) = 0.25

        Dim arrarr10(1) As Integer
        arrarr10(0) = 5
        arrarr10(1) = 10
        Dim arrsbprc10_1(1) As Double
        arrsbprc10_1(0) = 0.2
        arrsbprc10_1(1) = 0.2

        Dim arrarr20_1(2) As Integer
        arrarr20_1(0) = 10
        arrarr20_1(1) = 15
        arrarr20_1(2) = 20
        Dim arrsbprc20_1(2) As Double
        arrsbprc20_1(0) = 0.2
        arrsbprc20_1(1) = 0.2
        arrsbprc20_1(2) = 0.2

        Dim arrarr12_2(2) As Integer
        arrarr12_2(0) = 4
        arrarr12_2(1) = 8
        arrarr12_2(2) = 12
        Dim arrsbprc12_2(2) As Double
        ' Unlike most tables, this one has unequal rates: 0.3 at years 4 and 8 and 0.4 at year 12.
        arrsbprc12_2(0) = 0.3
        arrsbprc12_2(1) = 0.3
        arrsbprc12_2(2) = 0.4

        Dim arrarr15_2(3) As Integer
        arrarr15_2(0) = 4
        arrarr15_2(1) = 8
        arrarr15_2(2) = 12
        arrarr15_2(3) = 15
        Dim arrsbprc15_2(3) As Double
        arrsbprc15_2(0) = 0.25
        arrsbprc15_2(1) = 0.25
        arrsbprc15_2(2) = 0.25
        arrsbprc15_2(3) = 0.25

        Dim arrarr18(4) As Integer
        arrarr18(0) = 4
        arrarr18(1) = 8
        arrarr18(2) = 12
        arrarr18(3) = 15
        arrarr18(4) = 18
        Dim arrsbprc18(4) As Double
        arrsbprc18(0) = 0.2
        arrsbprc18(1) = 0.2
        arrsbprc18(2) = 0.2
        arrsbprc18(3) = 0.2
        arrsbprc18(4) = 0.2

        Dim arrarr30(3) As Integer
        arrarr30(0) = 18
        arrarr30(1) = 20
        arrarr30(2) = 22
        arrarr30(3) = 24
        Dim arrsbprc30(3) As Double
        ' The offsets here start at year 18 rather than near the start, and the rate rises from
        ' 0.2 to 0.3 at year 22.
        arrsbprc30(0) = 0.2
        arrsbprc30(1) = 0.2
        arrsbprc30(2) = 0.3
        arrsbprc30(3) = 0.3

        Dim arrarr25(3) As Integer
        arrarr25(0) = 4
        arrarr25(1) = 8
        arrarr25(2) = 12
        arrarr25(3) = 16
        Dim arrsbprc25(3) As Double
        arrsbprc25(0) = 0.15
        arrsbprc25(1) = 0.15
        arrsbprc25(2) = 0.15
        arrsbprc25(3) = 0.1

        Dim arrarr12_3(1) As Integer
        arrarr12_3(0) = 4
        arrarr12_3(1) = 8
        Dim arrarr16_3(2) As Integer
        arrarr16_3(0) = 4
        arrarr16_3(1) = 8
        arrarr16_3(2) = 12
        Dim arrarr20_3(3) As Integer
        arrarr20_3(0) = 4
        arrarr20_3(1) = 8
        arrarr20_3(2) = 12
        arrarr20_3(3) = 16

        Dim arrsbprc12_3(1) As Double
        arrsbprc12_3(0) = 0.15
        arrsbprc12_3(1) = 0.15

        Dim arrsbprc16_3(2) As Double
        arrsbprc16_3(0) = 0.15
        arrsbprc16_3(1) = 0.15
        arrsbprc16_3(2) = 0.15

        Dim arrsbprc20_3(3) As Double
        arrsbprc20_3(0) = 0.1
        arrsbprc20_3(1) = 0.1
        arrsbprc20_3(2) = 0.1
        arrsbprc20_3(3) = 0.1

        Dim arrarr20_4(2) As Integer
        arrarr20_4(0) = 3
        arrarr20_4(1) = 6
        arrarr20_4(2) = 9
        Dim arrsbprc20_4(2) As Double
        arrsbprc20_4(0) = 0.1
        arrsbprc20_4(1) = 0.2
        arrsbprc20_4(2) = 0.3

        ' These rates are used only by the plan "103" branch, which builds its offsets at run time
        ' from Term.
        Dim arrarr196(2) As Integer
        arrarr196(0) = 1
        arrarr196(1) = 2
        arrarr196(2) = 3
        Dim arrsbprc196(2) As Double
        arrsbprc196(0) = 0.25
        arrsbprc196(1) = 0.25
        arrsbprc196(2) = 0.25

        ' In VB, And binds tighter than Or, so Term = "20" applies only to plan "192". Plans 820,
        ' 75, 125, 128, 156 and 160 match this branch whatever the term. These are separate If
        ' blocks, not ElseIf, so a later match would overwrite an earlier one. As written, each
        ' plan and term pair reaches at most one branch.
        If Plan = "820" Or Plan = "75" Or Plan = "125" Or Plan = "128" Or Plan = "156" Or Plan = "160" Or Plan = "192" And Term = "20" Then
            SBterm = arrarr
            sbprc = arrsbprc10
        End If
        If Plan = "821" Or Plan = "93" Or Plan = "126" Or Plan = "157" Then
            SBterm = arrarr20
            sbprc = arrsbprc20
        End If
        If Plan = "124" Or Plan = "155" Then
            SBterm = arrarr15
            sbprc = arrsbprc15
        End If
        If Plan = "123" Or Plan = "154" Then
            SBterm = arrarr12
            sbprc = arrsbprc12
        End If
        ' This is evaluated as (Plan 816 And Term 9) Or (Plan 175 And Term 9). Plans 816 and 175
        ' with any term other than 9, 12 or 15 match no branch and produce empty results.
        If Plan = "816" And Term = "9" Or Plan = "175" And Term = "9" Then
            SBterm = arrarr9
            sbprc = arrsbprc9
        End If
        If Plan = "816" And Term = "12" Or Plan = "175" And Term = "12" Then
            SBterm = arrarr12_1
            sbprc = arrsbprc12_1
        End If
        If Plan = "816" And Term = "15" Or Plan = "175" And Term = "15" Then
            SBterm = arrarr15_1
            sbprc = arrsbprc15_1
        End If
        If Plan = "73" Then
            SBterm = arrarr7
            sbprc = arrsbprc7
        End If
        ' Because And binds first, plan "74" matches for any term, while plan "192" matches here
        ' only with term "15".
        If Plan = "74" Or Plan = "192" And Term = "15" Then
            SBterm = arrarr10
            sbprc = arrsbprc10_1
        End If
        If Plan = "76" Then
            SBterm = arrarr20_1
            sbprc = arrsbprc20_1
        End If
        If Plan = "106" Then
            SBterm = arrarr12_2
            sbprc = arrsbprc12_2
        End If
        If Plan = "107" Then
            SBterm = arrarr15_2
            sbprc = arrsbprc15_2
        End If
        If Plan = "108" Then
            SBterm = arrarr18
            sbprc = arrsbprc18
        End If
        If Plan = "113" Then
            SBterm = arrarr30
            sbprc = arrsbprc30
        End If
        If Plan = "174" Then
            SBterm = arrarr25
            sbprc = arrsbprc25
        End If
        ' Plan "179" needs an exact term of "12", "16" or "20". Any other term leaves the tables
        ' empty.
        If Plan = "179" And Term = "12" Then
            SBterm = arrarr12_3
            sbprc = arrsbprc12_3
        End If
        If Plan = "179" And Term = "16" Then
            SBterm = arrarr16_3
            sbprc = arrsbprc16_3
        End If
        If Plan = "179" And Term = "20" Then
            SBterm = arrarr20_3
            sbprc = arrsbprc20_3
        End If
        If Plan = "196" Then
            SBterm = arrarr20_4
            sbprc = arrsbprc20_4
        End If
        If Plan = "103" Then
            ' Term is ByVal, so this reassignment stays local. The offsets become the original
            ' term minus 3, 2 and 1. For example, Term "20" becomes 16, giving offsets 17, 18 and
            ' 19, each at rate 0.25. A non-numeric Term makes CInt throw.
            Term = CStr(CInt(Term) - 4)
            Dim arrarr13(2) As Integer
            arrarr13(0) = CInt(Term) + 1
            arrarr13(1) = CInt(Term) + 2
            arrarr13(2) = CInt(Term) + 3
            SBterm = arrarr13
            sbprc = arrsbprc196
        End If

        Dim td As New DataTable
        ' CusDetail is given a fresh DataTable before the loop. Nothing below reads td.
        CusDetail(td)

        ' Every offset is tested, and each accepted date overwrites the one before. The result is
        ' therefore the last offset whose shifted date FromToDate accepts, not the first. For
        ' example, with DOC "15/03/2010", plan "124" and SA "100000", the candidates are
        ' "15/03/2015" and "15/03/2020". If only 2015 is accepted, the result is ("15/03/2015",
        ' "25000").
        For i = 0 To SBterm.Length - 1
            fupn = SBterm(i)
            SBP1 = sbprc(i)

            ' The year is re-read from DOC on every pass, so each offset is added to the original
            ' year and does not build on the previous candidate.
            YrNew = Mid(DOC, 7, 4)
            DocYr = YrNew + fupn

            ' The candidate keeps DOC's first six characters and swaps in the new year. Day and
            ' month are copied as they are, so the method does no calendar check.
            If FromToDate(fromDate, ToDate, Mid(DOC, 1, 6) & DocYr) = True Then

                nextDocNumber = Mid(DOC, 1, 6) & DocYr
                ' SA is converted to a number here and multiplied by the rate. CStr formats the
                ' Double using the current culture, so 100000 × 0.2 gives "20000".
                SBamt = CStr(SA * SBP1)
            End If
        Next

        Dim remarry(1) As String
        remarry(0) = nextDocNumber
        remarry(1) = SBamt
        Return remarry
    End Function

    ''' <summary>
    ''' Every filler only appends items and then sets SelectedIndex. Calling a filler twice on the
    ''' same box duplicates its items. SelectedIndex must be below the number of items, or setting
    ''' it throws.
    ''' </summary>
    Public Shared Sub Marital(ByRef CB As ComboBox)
        CB.Items.Add("Unmarried")
        CB.Items.Add("Married")
        CB.SelectedIndex = 0
    End Sub

    Public Shared Sub Religion(ByRef CB As ComboBox)
        CB.Items.Add("Hindu")
        CB.Items.Add("Muslim")
        CB.Items.Add("Sikh")
        CB.Items.Add("Christan")
        CB.Items.Add("Jain")
        CB.Items.Add("Buddhist")
        CB.Items.Add("Parsi")
        CB.Items.Add("Other")
        CB.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Index 18 is "School Certificate". The item order must match AgeProofVTN, which maps this
    ''' item to "19". Inserting or renaming an item here without changing AgeProofVTN breaks that
    ''' mapping.
    ''' </summary>
    Public Shared Sub AgeProof(ByRef CB As ComboBox)
        CB.Items.Add("Age Not Admitted")
        CB.Items.Add("Age Proof Not Required")
        CB.Items.Add("Baptism")
        CB.Items.Add("College Certificate")
        CB.Items.Add("Defence ID Card")
        CB.Items.Add("Domicile")
        CB.Items.Add("Driving License")
        CB.Items.Add("Elder's Declaration")
        CB.Items.Add("Employer Certificate")
        CB.Items.Add("ESI Certificate")
        CB.Items.Add("Horoscope")
        CB.Items.Add("Hospital Certificate")
        CB.Items.Add("Municipal Certificate")
        CB.Items.Add("Muslim Marriage Certificate")
        CB.Items.Add("PAN")
        CB.Items.Add("Panchayat Certificate")
        CB.Items.Add("Passport")
        CB.Items.Add("Previous Policy")
        CB.Items.Add("School Certificate")
        CB.Items.Add("Self Declaration Stamped")
        CB.Items.Add("Self Declaration Unstamped")
        CB.Items.Add("Service In Age - Years")
        CB.Items.Add("Voter Card")
        CB.SelectedIndex = 18
    End Sub

    ''' <summary>
    ''' The default index 1 selects "Graduate/Post Graduate", which EducationVTN maps to "2". The
    ''' item text and its order must match EducationVTN.
    ''' </summary>
    Public Shared Sub Education(ByRef CB As ComboBox)
        CB.Items.Add("9th Std/Non SSC")
        CB.Items.Add("Graduate/Post Graduate")
        CB.Items.Add("HSC(XIIth Std)")
        CB.Items.Add("Illiterate")
        CB.Items.Add("Literate upto 8th Std.")
        CB.Items.Add("LLB")
        CB.Items.Add("MBA")
        CB.Items.Add("MMBS")
        CB.Items.Add("Professional")
        CB.Items.Add("SSC(Xth Std)")
        CB.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' The item order is the order NationalityVTN follows when it numbers the items 1 to 4.
    ''' </summary>
    Public Shared Sub Nationality(ByRef CB As ComboBox)
        CB.Items.Add("INDIAN")
        CB.Items.Add("MAURITIUS")
        CB.Items.Add("NEPAL")
        CB.Items.Add("SRI LANKA")
        CB.SelectedIndex = 0
    End Sub

    Public Shared Sub Sex(ByRef CB As ComboBox)
        CB.Items.Add("Male")
        CB.Items.Add("Female")
        CB.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Index 0 is an empty item. The default index 6 selects "Son".
    ''' </summary>
    Public Shared Sub Relation(ByRef CB As ComboBox)
        CB.Items.Add("")
        CB.Items.Add("Father")
        CB.Items.Add("Mother")
        CB.Items.Add("Spouse")
        CB.Items.Add("Wife")
        CB.Items.Add("Husband")
        CB.Items.Add("Son")
        CB.Items.Add("Daughter")
        CB.Items.Add("Brother")
        CB.Items.Add("Sister")
        CB.Items.Add("Son in law")
        CB.Items.Add("Daughter in law")
        CB.Items.Add("Grandson")
        CB.Items.Add("Granddaughter")
        CB.Items.Add("Grandfather")
        CB.Items.Add("Grandmother")
        CB.Items.Add("Nephew")
        CB.Items.Add("Neice")
        CB.Items.Add("Uncle")
        CB.Items.Add("Aunt")
        CB.Items.Add("Sister in law")
        CB.Items.Add("Brother in law")
        CB.Items.Add("Father in law")
        CB.Items.Add("Mother in law")
        CB.Items.Add("Other")
        CB.SelectedIndex = 6
    End Sub
    ''' <summary>
    ''' This holds the same items as Relation, but the default is the empty item at index 0.
    ''' </summary>
    Public Shared Sub Family(ByRef CB As ComboBox)
        CB.Items.Add("")
        CB.Items.Add("Father")
        CB.Items.Add("Mother")
        CB.Items.Add("Spouse")
        CB.Items.Add("Wife")
        CB.Items.Add("Husband")
        CB.Items.Add("Son")
        CB.Items.Add("Daughter")
        CB.Items.Add("Brother")
        CB.Items.Add("Sister")
        CB.Items.Add("Son in law")
        CB.Items.Add("Daughter in law")
        CB.Items.Add("Grandson")
        CB.Items.Add("Granddaughter")
        CB.Items.Add("Grandfather")
        CB.Items.Add("Grandmother")
        CB.Items.Add("Nephew")
        CB.Items.Add("Neice")
        CB.Items.Add("Uncle")
        CB.Items.Add("Aunt")
        CB.Items.Add("Sister in law")
        CB.Items.Add("Brother in law")
        CB.Items.Add("Father in law")
        CB.Items.Add("Mother in law")
        CB.Items.Add("Other")
        CB.SelectedIndex = 0
    End Sub

    Public Shared Sub Living(ByRef CB As ComboBox)
        CB.Items.Add("")
        CB.Items.Add("Living")
        CB.Items.Add("Dead")
        CB.SelectedIndex = 0
    End Sub

    Public Shared Sub Health(ByRef CB As ComboBox)
        CB.Items.Add("")
        CB.Items.Add("GOOD")
        CB.Items.Add("NOT GOOD")
        CB.SelectedIndex = 0
    End Sub

    Public Shared Sub Causeofdeath(ByRef CB As ComboBox)
        CB.Items.Add("")
        CB.Items.Add("Other")
        CB.Items.Add("Natural")
        CB.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Index 2 selects "Govt./Semi.Govt/Reputed firms with NMS". "Tax Payer and Unearned Income "
    ''' ends in a space, so any code that compares the selected text must include that space.
    ''' </summary>
    Public Shared Sub Occupation(ByRef CB As ComboBox)
        CB.Items.Add("Commercial Institution")
        CB.Items.Add("Employed Professionals")
        CB.Items.Add("Govt./Semi.Govt/Reputed firms with NMS")
        CB.Items.Add("Housewife")
        CB.Items.Add("Major Student")
        CB.Items.Add("Married with Social stat")
        CB.Items.Add("Office Goers without Tax")
        CB.Items.Add("Self Employed Professional")
        CB.Items.Add("Self Employed with Tax")
        CB.Items.Add("Self Employed(Not Paying Tax)")
        CB.Items.Add("Student / Childern")
        CB.Items.Add("Tax Payer and Unearned Income ")
        CB.Items.Add("Widow Service Compensation")
        CB.Items.Add("Widow with Family Pension")
        CB.SelectedIndex = 2
    End Sub
    ''' <summary>
    ''' The default index 9 selects "Business".
    ''' </summary>
    Public Shared Sub NatureOfDuties(ByRef CB As ComboBox)
        CB.Items.Add("Accountant")
        CB.Items.Add("Administrative")
        CB.Items.Add("Advertising")
        CB.Items.Add("Agriculture/Farming")
        CB.Items.Add("Air Hostess")
        CB.Items.Add("Airline Employee")
        CB.Items.Add("Architect")
        CB.Items.Add("Banking Services")
        CB.Items.Add("Beauty,Health & Fitness Professional")
        CB.Items.Add("Business")
        CB.Items.Add("Chartered Accountant")
        CB.Items.Add("Civil Engineer")
        CB.Items.Add("Civil Services (IAS/IFS/IPS/IRS/etc.)")
        CB.Items.Add("Clerical")
        CB.Items.Add("Commercial Pilot")
        CB.Items.Add("Company Secretary")
        CB.Items.Add("Computer Engineer")
        CB.Items.Add("Consultant")
        CB.Items.Add("Cost Accountant")
        CB.Items.Add("Defence Services")
        CB.Items.Add("Doctor")
        CB.Items.Add("Engineer")
        CB.Items.Add("Event Management")
        CB.Items.Add("Executive")
        CB.Items.Add("Fashion Designer")
        CB.Items.Add("Finance")
        CB.Items.Add("Govt. Service")
        CB.Items.Add("Hotel & Restaurant Professional")
        CB.Items.Add("Industrialist")
        CB.Items.Add("Insurance")
        CB.Items.Add("Interior Designer")
        CB.Items.Add("IT/Telecommunications")
        CB.Items.Add("Lawyer")
        CB.Items.Add("Liaison")
        CB.Items.Add("Management")
        CB.Items.Add("Mechanical Engineer")
        CB.Items.Add("Media")
        CB.Items.Add("Medical Assistant")
        CB.Items.Add("Medical Profession")
        CB.Items.Add("Medical Transcription")
        CB.Items.Add("Merchant Navy")
        CB.Items.Add("Non-Employed")
        CB.Items.Add("Nurse")
        CB.Items.Add("Pharmacist")
        CB.Items.Add("Physiotherapist")
        CB.Items.Add("Private Service")
        CB.Items.Add("Professor")
        CB.Items.Add("Project Engineer")
        CB.Items.Add("Public Relations")
        CB.Items.Add("Real Estate")
        CB.Items.Add("Research Scholar/PhD")
        CB.Items.Add("Retired")
        CB.Items.Add("Sales/Marketing")
        CB.Items.Add("Scientist")
        CB.Items.Add("Self Employed")
        CB.Items.Add("Social Services")
        CB.Items.Add("Software Professional")
        CB.Items.Add("Stock Broker")
        CB.Items.Add("Student")
        CB.Items.Add("Teacher")
        CB.Items.Add("Technician")
        CB.Items.Add("Travel & Tourism Professional")
        CB.Items.Add("Writer/Author")
        CB.Items.Add("Others")
        CB.SelectedIndex = 9
    End Sub
    ''' <summary>
    ''' This fills the box with the same items and default as Sex.
    ''' </summary>
    Public Shared Sub Gender(ByRef CB As ComboBox)
        CB.Items.Add("Male")
        CB.Items.Add("Female")
        CB.SelectedIndex = 0
    End Sub
    Public Shared Sub Tital(ByRef CB As ComboBox)
        CB.Items.Add("Mr.")
        CB.Items.Add("Mrs.")
        CB.Items.Add("Miss")
        CB.Items.Add("Master")
        CB.Items.Add("Dr.")
        CB.Items.Add("Col.")
        CB.Items.Add("Adv.")
        CB.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The text must equal an AgeProof item exactly, including case and punctuation. A match
    ''' returns that item's 1-based position as a string. Any other text, including an empty string,
    ''' returns "". Every If is evaluated, and because the labels are distinct at most one assigns
    ''' rtn. ByRef is never used to change the caller's value.
    ''' </summary>
    Public Shared Function AgeProofVTN(ByRef CB As String) As String
        Dim rtn As String = ""
        If CB = "Age Not Admitted" Then rtn = "1"
        If CB = "Age Proof Not Required" Then rtn = "2"
        If CB = "Baptism" Then rtn = "3"
        If CB = "College Certificate" Then rtn = "4"
        If CB = "Defence ID Card" Then rtn = "5"
        If CB = "Domicile" Then rtn = "6"
        If CB = "Driving License" Then rtn = "7"
        If CB = "Elder's Declaration" Then rtn = "8"
        If CB = "Employer Certificate" Then rtn = "9"
        If CB = "ESI Certificate" Then rtn = "10"
        If CB = "Horoscope" Then rtn = "11"
        If CB = "Hospital Certificate" Then rtn = "12"
        If CB = "Municipal Certificate" Then rtn = "13"
        If CB = "Muslim Marriage Certificate" Then rtn = "14"
        If CB = "PAN" Then rtn = "15"
        If CB = "Panchayat Certificate" Then rtn = "16"
        If CB = "Passport" Then rtn = "17"
        If CB = "Previous Policy" Then rtn = "18"
        If CB = "School Certificate" Then rtn = "19"
        If CB = "Self Declaration Stamped" Then rtn = "20"
        If CB = "Self Declaration Unstamped" Then rtn = "21"
        If CB = "Service In Age - Years" Then rtn = "22"
        If CB = "Voter Card" Then rtn = "23"
        Return rtn
    End Function

    ''' <summary>
    ''' The code is the item's 1-based position in Education, so "SSC(Xth Std)" gives "10". Text
    ''' that matches no item returns an empty string.
    ''' </summary>
    Public Shared Function EducationVTN(ByRef CB As String) As String
        Dim rtn As String = ""
        If CB = "9th Std/Non SSC" Then rtn = "1"
        If CB = "Graduate/Post Graduate" Then rtn = "2"
        If CB = "HSC(XIIth Std)" Then rtn = "3"
        If CB = "Illiterate" Then rtn = "4"
        If CB = "Literate upto 8th Std." Then rtn = "5"
        If CB = "LLB" Then rtn = "6"
        If CB = "MBA" Then rtn = "7"
        If CB = "MMBS" Then rtn = "8"
        If CB = "Professional" Then rtn = "9"
        If CB = "SSC(Xth Std)" Then rtn = "10"
        Return rtn
    End Function

    ''' <summary>
    ''' The returned code follows the item order in Nationality: "INDIAN" gives "1" and "SRI LANKA"
    ''' gives "4". Lowercase or unknown text returns an empty string.
    ''' </summary>
    Public Shared Function NationalityVTN(ByRef CB As String) As String
        Dim rtn As String = ""
        If CB = "INDIAN" Then rtn = "1"
        If CB = "MAURITIUS" Then rtn = "2"
        If CB = "NEPAL" Then rtn = "3"
        If CB = "SRI LANKA" Then rtn = "4"
        Return rtn
    End Function

End Class
