' Computes an internal rate of return for several schedules of money paid in and paid out, and
' shows it on the form. Every CalIRR_ method first writes a year-by-year table into the shared
' field vals, with positive entries paid in and negative entries paid out, and then calls DoSave.
' It then searches for the rate: each trial percentage compounds vals forward in place, and the
' sign of the running balance at the last nonzero year decides the next step. A positive balance
' makes the search step back and divide its step by ten, and BringFromHeaven is called before
' every further trial. The result goes to the IRR field as text and ticks CBirr; six of the
' methods also write it into txtIRR.
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Net.Http

Imports PdfSharp
Imports Microsoft.Win32
Imports System.Management
Imports System.Security.Cryptography

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


#Region "Calculation for Products"

    ''' <summary>
    ''' Rebuilds vals as a table indexed by year from 0 and searches for the percentage at which the
    ''' table balances. polterm must be at least 3, because the three years before it are indexed
    ''' directly. It must also be at most 100, so that the maturity entry falls inside the 1 to 100
    ''' scan below.
    ''' </summary>
    Private Sub CalIRR_103(ByVal polterm As Integer, ByVal AP As Double, ByVal matamt As Double, ByVal sa As Double)
        ' ReDim without Preserve gives both arrays fresh zeros, so nothing from an earlier call
        ' survives. The slot past index 100 takes the spill that the roll-forward writes one year
        ' after the last cash-flow year.
        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        For x = 0 To polterm - 1
            vals(x) = AP
        Next

        ' Example with polterm 10 and sa 100000: years 7, 8 and 9 each get AP less 25000, and year
        ' 10 gets -(matamt - 75000). The four outflows therefore add up to matamt in total.
        vals(polterm - 3) = vals(polterm - 3) - sa * 0.25
        vals(polterm - 2) = vals(polterm - 2) - sa * 0.25
        vals(polterm - 1) = vals(polterm - 1) - sa * 0.25
        vals(polterm - 0) = -(matamt - sa * 0.75)

        ' MaxValPos ends as the highest year from 1 to 100 that has a nonzero entry, and year 0 is
        ' not scanned. After each trial, the balance checked is the one at this year.
        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        ' The roll-forward below writes into vals, so the table must be complete before DoSave is
        ' called. Nothing after this point rebuilds it.
        DoSave()
        Dim CIRR As String = ""

' Each pass through wFYK is one trial. value grows by DEV, which starts at 1, so the whole-percent
' trials are 1, 2, 3 and so on. stopage is never changed, so the only ways out are the two Exit
' Sub branches.
wFYK:
        If stopage = 1 Then
            value += DEV
            zvalue = 0
            Zstart = -1


' Compounds the table forward in place: each year's running balance, grown by value percent (5
' means times 1.05), is added to the next year's entry. After the pass, vals(n) holds the value at
' year n of everything up to year n. The pass stops once Zstart equals MaxValPos, and that last
' step writes one slot past MaxValPos.
wFYK1:
            Zstart += CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) += zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            ' A positive balance at MaxValPos means the paid-in side outgrew the outflows, so the
            ' trial rate is too high: value drops back by one step and the step shrinks tenfold. A
            ' negative balance leaves value and DEV unchanged for the next, higher trial.
            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    ' value never goes below 0. If the balance is already positive at 1%, every
                    ' step-back lands on 0 and the result is " 0 %".
                    value -= DEV
                    DEV = DEV / 10
                    count = CType(count + 1, Int16)

                End If
                ' count counts step-backs, and while it is at most 5, BringFromHeaven runs before
                ' the next trial, after negative trials as well. By the sixth step-back DEV has
                ' gone 1, 0.1, 0.01, 0.001, 0.0001, 0.00001, so value sits below the sign change
                ' by less than 0.00001.
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    ' Str puts a leading space before a non-negative number, and Mid keeps the
                    ' first six characters. So 8.44717 becomes " 8.447" and IRR becomes " 8.447
                    ' %".
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    ' This variant sets only CBirr and the IRR field and leaves txtIRR untouched.
                    Me.CBirr.CheckState = CheckState.Checked

                    Exit Sub
                End If
            Else
                ' A balance of exactly 0 ends the search at once, with "%" and no space, and
                ' ticks CBirr as above.
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub

    ''' <summary>
    ''' Premiums Prm fill years 0 through LP-1, and MatAmt goes out at year PolTerm. sa goes out in
    ''' parts of 30%, 30% and 40% at years 4, 8 and 12, so the three parts total sa.
    ''' </summary>
    Private Sub CalIRR_106(ByVal PolTerm As Double, ByVal Prm As Double, ByVal MatAmt As Double, ByVal LP As Double, ByVal sa As Double)
        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        For x = 0 To 100
            vals(x) = 0
        Next

        Dim LPInt As Integer
        ' Math.Round on a Double rounds halves to even, so LP 2.5 gives LPInt 2 (from 1.5) and
        ' premiums in years 0 to 2.
        LPInt = Math.Round(LP - 1)

        For x = 0 To LPInt
            vals(x) = Prm
        Next
        ' The maturity entry replaces what is there, so a premium in year PolTerm is dropped. The
        ' sa parts are subtracted afterwards, so if PolTerm is 4, 8 or 12, both the part and the
        ' maturity stand. Example: LP 5, PolTerm 15 and sa 100000 give years 0 to 3 at Prm, year 4
        ' at Prm - 30000, year 8 at -30000, year 12 at -40000 and year 15 at -MatAmt.
        vals(Math.Round(PolTerm)) = -MatAmt
        vals(4) = vals(4) - sa * 0.3
        vals(8) = vals(8) - sa * 0.3
        vals(12) = vals(12) - sa * 0.4

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value = value + DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart = Zstart + CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) = vals(Zstart + 1) + zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value = value - DEV
                    DEV = DEV / 10
                    count = count + 1
                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked
                    ' Unlike CalIRR_103, this variant also shows the result in txtIRR on both
                    ' exits.
                    Me.txtIRR.Text = IRR

                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Me.txtIRR.Text = IRR
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub


    ''' <summary>
    ''' Builds a table with premiums in years 0 to LP-1, four 25% parts of sa out at years 4, 8, 12
    ''' and 15, and the maturity at year 20. It then runs the same rate search and shows the result
    ''' in txtIRR.
    ''' </summary>
    Private Sub CalIRR_107(ByVal PolTerm As Double, ByVal Prm As Double, ByVal MatAmt As Double, ByVal LP As Double, ByVal sa As Double)
        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        For x = 0 To 100
            vals(x) = 0
        Next

        Dim LPInt As Integer
        LPInt = Math.Round(LP - 1)

        For x = 0 To LPInt
            vals(x) = Prm
        Next
        vals(4) = vals(4) - sa * 0.25
        vals(8) = vals(8) - sa * 0.25
        vals(12) = vals(12) - sa * 0.25
        vals(15) = vals(15) - sa * 0.25
        ' Year 20 is fixed here, independent of PolTerm, and the assignment replaces any premium
        ' in that year. With this entry nonzero, MaxValPos becomes 20 and every trial compounds
        ' through year 20.
        vals(20) = -MatAmt

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value = value + DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart = Zstart + CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) = vals(Zstart + 1) + zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value = value - DEV
                    DEV = DEV / 10
                    count = count + 1
                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked
                    Me.txtIRR.Text = IRR

                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Me.txtIRR.Text = IRR
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub

    ''' <summary>
    ''' Same pattern, with five 20% parts of sa at years 4, 8, 12, 15 and 18 and the maturity fixed
    ''' at year 25.
    ''' </summary>
    Private Sub CalIRR_108(ByVal PolTerm As Double, ByVal Prm As Double, ByVal MatAmt As Double, ByVal LP As Double, ByVal sa As Double)
        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        For x = 0 To 100
            vals(x) = 0
        Next

        Dim LPInt As Integer
        LPInt = Math.Round(LP - 1)

        For x = 0 To LPInt
            vals(x) = Prm
        Next
        ' Example with sa 100000 and LP 20: each of the five years gets Prm - 20000, giving 100000
        ' out in parts. Year 25, past the last premium, holds only -MatAmt.
        vals(4) = vals(4) - sa * 0.2
        vals(8) = vals(8) - sa * 0.2
        vals(12) = vals(12) - sa * 0.2
        vals(15) = vals(15) - sa * 0.2
        vals(18) = vals(18) - sa * 0.2
        vals(25) = -MatAmt

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value = value + DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart = Zstart + CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) = vals(Zstart + 1) + zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value = value - DEV
                    DEV = DEV / 10
                    count = count + 1
                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked
                    Me.txtIRR.Text = IRR

                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Me.txtIRR.Text = IRR
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub


    ''' <summary>
    ''' The arguments are Object, so the arithmetic and indexing below convert them at run time, and
    ''' polterm must convert to a whole index. Premiums AP run for years 0 to polterm-1, MatAmt goes
    ''' out at year polterm, and SA goes out at year 99.
    ''' </summary>
    Private Sub CalIRR_149(ByVal polterm As Object, ByVal AP As Object, ByVal MatAmt As Object, ByVal SA As Object, ByVal EntryAge As Object)
        ReDim safeHeaven(0 To 102)
        ReDim vals(0 To 102)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0
        Dim polytermint As Integer
        ' Assigning polterm - 1 to an Integer converts a fractional value, rounding halves to
        ' even.
        polytermint = polterm - 1

        For x = 0 To polytermint
            vals(x) = AP
        Next

        vals(polterm) = 0 - MatAmt
        ' SA is written last, so it replaces whatever was at year 99, including the maturity if
        ' polterm is 99. With SA nonzero, MaxValPos is at least 99, and every trial compounds
        ' through year 99 even for a short polterm.
        vals(99) = 0 - SA

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value = value + DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart = Zstart + CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) = vals(Zstart + 1) + zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value = value - DEV
                    DEV = DEV / 10
                    count = count + 1
                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked

                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub

    ''' <summary>
    ''' Takes a first-year premium FP and a later premium SUBP, with PPT choosing how many years
    ''' pay. PPT 3 keeps years 0 to 2, PPT 4 keeps years 0 to 3, and any other value keeps years 0
    ''' to 4. MatAmt goes out at year PolTerm, and the result goes to txtIRR and m.txtIRRforReport
    ''' as well as IRR.
    ''' </summary>
    Private Sub CalIRR_186(ByVal PolTerm As Object, ByVal FP As Object, ByVal SUBP As Object, ByVal MatAmt As Object, ByVal PPT As Object)

        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        vals(0) = FP
        vals(1) = SUBP
        vals(2) = SUBP
        vals(3) = SUBP
        vals(4) = SUBP

        If PPT = 3 Then
            vals(3) = 0
            vals(4) = 0

        End If


        If PPT = 4 Then
            vals(4) = 0

        End If

        ' Assigned after the premiums, so a PolTerm of 4 or less replaces a premium. Example:
        ' PolTerm 10, FP 50000, SUBP 40000 and PPT 3 give 50000, 40000 and 40000 in years 0 to 2,
        ' zeros after that, then -MatAmt at year 10.
        vals(PolTerm) = 0 - MatAmt

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value = value + DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart = Zstart + CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) = vals(Zstart + 1) + zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value = value - DEV
                    DEV = DEV / 10
                    count = count + 1
                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"
                    Me.txtIRR.Text = IRR
                    m.txtIRRforReport = IRR
                    Me.CBirr.CheckState = CheckState.Checked

                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.txtIRR.Text = IRR
                m.txtIRRforReport = IRR
                Me.CBirr.CheckState = CheckState.Checked
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub

    ''' <summary>
    ''' Premiums AP run for years 0 to polterm-1, three 20% parts of sa go out at years 5, 10 and
    ''' 15, and matamt goes out at year 20. The result is shown in txtIRR.
    ''' </summary>
    Private Sub CalIRR_75(ByVal polterm As Integer, ByVal AP As Double, ByVal matamt As Double, ByVal sa As Double)
        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        For x = 0 To 100
            vals(x) = 0
        Next

        For x = 0 To polterm - 1
            vals(x) = AP
        Next

        vals(5) = vals(5) - sa * 0.2
        vals(10) = vals(10) - sa * 0.2
        vals(15) = vals(15) - sa * 0.2
        ' matamt is subtracted rather than assigned, so a premium still due in year 20 is netted
        ' against it. With polterm 21 and AP 10000, year 20 holds 10000 - matamt.
        vals(20) = vals(20) - matamt

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value += DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart += CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) += zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value -= DEV
                    DEV /= 10
                    count = CType(count + 1, Int16)

                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked
                    Me.txtIRR.Text = IRR
                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Me.txtIRR.Text = IRR
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub

    ''' <summary>
    ''' Same layout as CalIRR_75, with four 15% parts of sa at years 5, 10, 15 and 20 and matamt
    ''' subtracted at year 25.
    ''' </summary>
    Private Sub CalIRR_93(ByVal polterm As Integer, ByVal AP As Double, ByVal matamt As Double, ByVal sa As Double)
        ReDim safeHeaven(0 To 102)
        ReDim vals(0 To 102)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        For x = 0 To 100
            vals(x) = 0
        Next

        For x = 0 To polterm - 1
            vals(x) = AP
        Next

        vals(5) = vals(5) - sa * 0.15
        vals(10) = vals(10) - sa * 0.15
        vals(15) = vals(15) - sa * 0.15
        vals(20) = vals(20) - sa * 0.15
        ' Example: polterm 15 and sa 200000 give years 5 and 10 at AP - 30000, years 15 and 20 at
        ' -30000, and year 25 at -matamt, so MaxValPos is 25.
        vals(25) = vals(25) - matamt

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value += DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart += CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) += zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value -= DEV
                    DEV /= 10
                    count = CType(count + 1, Int16)

                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked
                    Me.txtIRR.Text = IRR
                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Me.txtIRR.Text = IRR
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub

    ''' <summary>
    ''' Prm is paid for years 0 to LP-1 and MatAmt goes out at year PolTerm, with no other outflows.
    ''' The result goes only to IRR and CBirr.
    ''' </summary>
    Private Sub CalIRR_LP(ByVal PolTerm As Object, ByVal Prm As Object, ByVal MatAmt As Object, ByVal LP As Object)
        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0
        Dim LPInt As Integer
        ' LP is Object, so LP - 1 is converted to Integer at run time. There is no Math.Round
        ' here, and the conversion itself rounds halves to even.
        LPInt = LP - 1

        For x = 0 To LPInt
            vals(x) = Prm
        Next
        ' Written after the premiums, so if PolTerm is below LP, the premium in that year is
        ' replaced.
        vals(PolTerm) = 0 - MatAmt

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value = value + DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart = Zstart + CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) = vals(Zstart + 1) + zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value = value - DEV
                    DEV = DEV / 10
                    count = count + 1
                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked

                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub


    ''' <summary>
    ''' SP comes in at year 0 and MatAmt goes out at year PolTerm. The search therefore solves SP
    ''' times (1 + r/100) to the power PolTerm equal to MatAmt.
    ''' </summary>
    Private Sub CalIRR_SP(ByVal PolTerm As Object, ByVal SP As Object, ByVal MatAmt As Object)
        ReDim safeHeaven(0 To 101)
        ReDim vals(0 To 101)
        Dim PeakPoint As Int16 = 0
        Dim MaxValPos As Int16 = 0
        Dim value As Double = 0
        Dim Zstart As Int16 = 0
        Dim zvalue As Double = 0

        Dim out As Int16 = 0
        Dim MaxIRR As Double = 0
        Dim DEV As Double = 0

        Dim count As Int16 = 0
        Dim stopage As Int16
        Dim safeHeavenCanceled As Boolean = False

        Dim x As Integer = 0, y As Integer = 0

        vals(0) = SP
        ' Example: SP 100000, MatAmt 150000 and PolTerm 5. After the roll-forward, year 5 holds
        ' 100000 x (1 + r/100)^5 - 150000, which turns positive just above 8.44717. The trials go
        ' 1 to 9, then 8.1 to 8.5, then 8.41 to 8.45, then 8.441 to 8.448, and so on. On the sixth
        ' step-back value is 8.44717.
        vals(PolTerm) = 0 - MatAmt

        MaxValPos = 0
        For x = 1 To 100
            If vals(x) <> 0 Then MaxValPos = CShort(x)
        Next

        stopage = 1
        value = 0
        DEV = 1
        DoSave()
        Dim CIRR As String = ""

wFYK:
        If stopage = 1 Then
            value = value + DEV
            zvalue = 0
            Zstart = -1


wFYK1:
            Zstart = Zstart + CType(1, Int16)

            zvalue = vals(Zstart) * (1 + value / 100)
            vals(Zstart + 1) = vals(Zstart + 1) + zvalue

            If Zstart < MaxValPos - 0 Then
                GoTo wFYK1
            End If

            If vals(MaxValPos) <> 0 Then
                If vals(MaxValPos) >= 0 Then
                    value = value - DEV
                    DEV = DEV / 10
                    count = count + 1
                End If
                If count <= 5 Then
                    BringFromHeaven()
                Else
                    CIRR = Str(value)
                    IRR = Mid(CIRR, 1, 6) & " %"

                    Me.CBirr.CheckState = CheckState.Checked

                    Exit Sub
                End If
            Else
                CIRR = Str(value)
                IRR = Mid(CIRR, 1, 6) & "%"
                Me.CBirr.CheckState = CheckState.Checked
                Exit Sub
            End If
        End If
        If stopage = 1 Then GoTo wFYK

    End Sub

#End Region


End Class
