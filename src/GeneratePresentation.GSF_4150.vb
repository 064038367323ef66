' Builds a year-by-year cash-flow projection for one input policy and ends it with a maturity row
' carrying the cash-option payout. GSF_4150 reads the first matching inputtoPresentation row and
' loops once per policy year. Each pass fills the form's shared x-fields (age, year, premiums,
' surrender value, loan, tax saving, risk cover), then calls WriteLineInCashFlowEND to write that
' year. After the loop it looks up a cash-option rate in cashoptions and inserts one extra
' CashFlowSheet row directly.
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Type
Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' psrno1 and psrno2 identify the input row together with csrno; only the first row returned is
    ''' used.
    ''' </summary>
    Private Sub GSF_4150(ByVal psrno1 As String, ByVal psrno2 As String, ByVal csrno As Integer)
        Dim strSQL As String
        ' OleDb binds ? markers by position, so the two AddWithValue calls must stay in this
        ' order; csrno is an Integer, so it is concatenated as a number.
        strSQL = "select * from inputtoPresentation where PSRNO1=? and psrno2=? and csrno=" & csrno
        Dim con As New OleDbConnection(m.strConnXLDB)
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If
        Dim CMD As New OleDbCommand(strSQL, con)
        CMD.Parameters.AddWithValue("@psrno1", psrno1)
        CMD.Parameters.AddWithValue("@psrno2", psrno2)
        Dim drInput As OleDbDataReader = CMD.ExecuteReader
        Dim EntryAge As Integer
        Dim Plan As String
        Dim PolicyTerm As Integer
        Dim xsonumber2 As Integer
        drInput.Read()

        ' These are form-level fields that keep their values between calls, so they are reset
        ' before the projection starts.
        PoltermCtr = 0
        xbonusRate = 0
        xFABrate = 0
        FABrate = 0
        EntryAge = drInput("EntryAge")
        Plan = drInput("PlanCode")
        PolicyTerm = drInput("policyterm")
        xSOcount = drInput("SettlementOptionNumber")
        xsonumber2 = 0
        ' The loop runs while PoltermCtr < xsonumber2 - EntryAge. For example, plan 041 with entry
        ' age 5 gives 21 - 5 = 16 yearly rows, and any other plan at age 5 gives 13.
        If Plan = "41" Or Plan = "041" Then
            xsonumber2 = 21
        Else
            xsonumber2 = 18
        End If
        Dim i As Integer
        i = 0

        Do While PoltermCtr < xsonumber2 - drInput("EntryAge")
            i = i + 1
            PoltermCtr = PoltermCtr + 1
            xcsrno = drInput("CSRNo")
            xpsrno1 = drInput("psrno1")
            xpsrno2 = drInput("psrno2")
            ' Age and calendar year advance by one per row. The year is read from characters 7-10
            ' of DOC, so DOC is expected to hold a four-digit year there.
            xAge = drInput("EntryAge") + (PoltermCtr - 1)
            xYear = Val(Mid(drInput("DOC"), 7, 4)) + (PoltermCtr - 1)
            xSA = drInput("BaseSumAssured")
            xsaMultiplier = 1.0
            xbonusRate = 0
            xBonusAmount = 0
            If PoltermCtr >= 15 Then
                FindFABrate(PoltermCtr, xSA)
            Else
                xFABrate = 0
            End If
            xFABrate = 0
            xFABamount = Math.Round(xSA * FABrate / 1000)
            xlaRate = 0
            xlaAmount = 0
            xTRSA = drInput("TermSumAssured")
            xCIRsa = drInput("CIRSumAssured")
            XMode = drInput("PremiumMode")
            Dim PayY As Integer
            PayY = 0

            ' The number of payments per year is taken from the first letter of the mode: Y or S
            ' gives 1, H gives 2, Q gives 4 and M gives 12. Any other letter leaves it at 0.
            If Mid(XMode, 1, 1) = "Y" Or Mid(XMode, 1, 1) = "S" Then
                PayY = 1
            ElseIf Mid(XMode, 1, 1) = "H" Then
                PayY = 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                PayY = 4
            ElseIf Mid(XMode, 1, 1) = "M" Then
                PayY = 12
            End If

            Dim xax As Double
            ' xax uses xaccsa as it stood before this year's update below, so it is the accident
            ' sum assured carried over from the previous row, divided into per-payment units.
            xax = xaccsa / 1000 / PayY
            If (CDbl(xAge)) <= 70 Then
                xaccsa = drInput("AccSumAssured")
            Else
                xaccsa = 0
            End If
            Dim xBasicPremiumPackageModal As Double
            xBasicPremiumPackageModal = 0

            ' Once the counter passes the premium term, the premium is zero. Above age 70, the
            ' previous row's modal premium is reduced by xax instead of being rebuilt. Both cases
            ' skip the mode selection.
            If PoltermCtr > drInput("PremiumTerm") Then
                xModalPremium = 0
                xAnnualisedPremium = 0
                GoTo L123
            ElseIf CDbl(xAge) > 70 Then
                xModalPremium = xModalPremium - xax
                xAnnualisedPremium = Math.Round(xModalPremium * PayY)
                GoTo L123
            End If

            If Mid(XMode, 1, 1) = "Y" Then
                xModalPremium = drInput("BaseYlyPremium") + drInput("AccYlyPremium") + drInput("TRYlyPremium") + drInput("CIRYlyPremium") + drInput("CHLDPWBYlyPremium")
                xAnnualisedPremium = xModalPremium
                xBasicPremiumPackageModal = drInput("BaseYlyPremium")
            ElseIf Mid(XMode, 1, 1) = "H" Then
                xModalPremium = drInput("BaseHlyPremium") + drInput("AccHlyPremium") + drInput("TRHlyPremium") + drInput("CIRHlyPremium") + drInput("CHLDPWBHlyPremium")
                xAnnualisedPremium = xModalPremium * 2
                xBasicPremiumPackageModal = drInput("BaseHlyPremium") * 2
            ElseIf Mid(XMode, 1, 1) = "Q" Then
                xModalPremium = drInput("BaseQlyPremium") + drInput("AccQlyPremium") + drInput("TRQlyPremium") + drInput("CIRQlyPremium") + drInput("CHLDPWBQlyPremium")
                xAnnualisedPremium = xModalPremium * 4
                xBasicPremiumPackageModal = drInput("BaseQlyPremium") * 4
            ElseIf Mid(XMode, 1, 3) = "Mon" Then
                xModalPremium = drInput("BaseMlyORDPremium") + drInput("AccMlyORDPremium") + drInput("TRMlyORDPremium") + drInput("CIRMlyORDPremium") + drInput("CHLDPWBMlyORDPremium")
                xAnnualisedPremium = xModalPremium * 12
                xBasicPremiumPackageModal = drInput("BaseMlyORDPremium") * 12
            ElseIf Mid(XMode, 1, 5) = "M-ECS" Then
                xModalPremium = drInput("BaseMlyECSPremium") + drInput("AccMlyECSPremium") + drInput("TRMlyECSPremium") + drInput("CIRMlyECSPremium") + drInput("CHLDPWBMlyECSPremium")
                xAnnualisedPremium = xModalPremium * 12
                xBasicPremiumPackageModal = drInput("BaseMlyECSPremium") * 12
            End If
L123:
            Dim xcounter As Integer
            xcounter = 21 - drInput("entryage")

            If PoltermCtr = 1 Or PoltermCtr = 2 Or PoltermCtr = 3 Then
                xSV = 0
                xLoan = 0
            Else
                xLoan = 0
            End If

            ' From the fourth row on, the surrender value is 90% of the premiums paid in earlier
            ' years. The loan is 90% of that, rounded down to a multiple of 250. Example:
            ' annualised 10000 in year 4 gives ap 30000, SV 27000, loan 24300, which rounds down
            ' to 24250.
            If i < 4 Then
                xSV = 0
                xLoan = 0
            Else
                Dim ap As Double
                ap = xAnnualisedPremium * (PoltermCtr - 1)
                xSV = Math.Round(ap * 0.9)
                xLoan = ((xSV * 0.9))
                xLoan = xLoan - (xLoan Mod 250)
            End If

            ' The natural risk cover grows linearly with the year count, using the annualised base
            ' premium only.
            xNaturalRiskCover = xBasicPremiumPackageModal * PoltermCtr
            xAccidentRiskCover = 0
            Dim TaxSlabSave As Double

            TaxSlabSave = m.TaxSlabSaved
            ' No tax saving is applied for mode S, for a policy term under 10 years, or when the
            ' sum assured is less than 10 times the annualised premium.
            If Mid(XMode, 1, 1) = "S" Then
                TaxSlabSave = 0
            ElseIf drInput("PolicyTerm") < 10 Then
                TaxSlabSave = 0
            Else
                If (xSA / xAnnualisedPremium) < 10 Then
                    TaxSlabSave = 0
                End If
            End If

            Dim xAprem As Double
            xAprem = 0
            ' The tax saving counts premium only up to 100000. Example: a premium of 120000 at a
            ' 30% slab gives 30000 saved and a post-tax premium of 90000.
            xAprem = If(xAnnualisedPremium <= 100000, xAnnualisedPremium, 100000)
            ZZtaxSaved = Math.Round(xAprem * TaxSlabSave / 100)
            ZZAnnualisedPremiumPT = xAnnualisedPremium - ZZtaxSaved
            xPlanCode = drInput("plancode")
            xPolterm = drInput("PolicyTerm")
            xPrmTerm = drInput("PremiumTerm")
            ' Every field for this year is set before this call, which writes the row from the
            ' shared fields.
            WriteLineInCashFlowEND()
        Loop

        con.Close()

        con.Dispose()
        con = Nothing
        CMD.Dispose()
        CMD = Nothing

        ' Age and year move one step past the last loop row, so the maturity row that follows is
        ' dated the year after.
        xAge += 1
        xYear += 1

        'Option cls get
        Dim clsOp As Double
        Dim clsOpAmt As Double
        clsOp = 0
        clsOpAmt = 0

        Dim strSQL2 As String
        Dim con2 As OleDbConnection
        Dim CMD2 As OleDbCommand
        Dim drOption As OleDbDataReader
        ' The cash-option term is keyed as entry age plus policy term. If several rows match, the
        ' last one read wins; if none match, clsOp stays 0 and the payout is 0.
        strSQL2 = "select cashoption from cashoptions where  age = " & EntryAge & " and planno=" & Val(Plan) & " and term=" & PolicyTerm + EntryAge
        con2 = New OleDbConnection(m.strConnXLDB)
        If con2.State = ConnectionState.Closed Then
            con2.Open()
        End If
        CMD2 = New OleDbCommand(strSQL2, con2)
        drOption = CMD2.ExecuteReader

        While drOption.Read
            clsOp = drOption("CashOption")
        End While

        con2.Close()
        con2.Dispose()
        con2 = Nothing
        CMD2.Dispose()
        CMD2 = Nothing

        ' The rate is per 1000 of sum assured. For example, a sum assured of 500000 at a rate of
        ' 250 gives 125000.
        clsOpAmt = Math.Round(xSA * clsOp / 1000)
        xSBMat = clsOpAmt

        Dim StrBringToCashFlow As String
        ' The maturity row carries only identifiers, age, year, the cash-option amount and the
        ' terms. Every other amount is 0, and the mode is stored as the text '0'. The three ?
        ' markers map by position to the psrno1, psrno2 and plan code parameters added below.
        StrBringToCashFlow = "insert into CashFlowSheet (xpsr1,xpsr2,xcsrno,xAge,xYear,xSA, " _
          & "xsaMultiplier , xbonusRate," _
          & " xBonusAmount, xFABrate," _
          & "xFABamount,xlaRate," _
          & "xlaAmount, xaccsa ,xtrsa, xcirsa,xMode," _
          & "xModalPremium,xAnnualisedPremium, xtaxsaved, xannualisedpremiumPT ,xSVamount, xLoanamount," _
          & "xSBMatAmount, xnaturalriskcover, xaccidentriskcover,xpolterm, xprmterm, xplancode" _
          & ")values(" _
          & "?" & "," _
          & "?" & "," _
          & xcsrno & "," _
          & xAge & "," _
          & xYear & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & "'" & 0 & "'" & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & 0 & "," _
          & xSBMat & "," _
          & 0 & "," _
          & 0 & "," _
          & xPolterm & "," _
          & xPrmTerm & "," _
          & "?" _
          & ")"

        Dim conBring As OleDbConnection
        Dim CMDBring As OleDbCommand
        conBring = New OleDbConnection(m.strConnXLDB)
        If conBring.State = ConnectionState.Closed Then
            conBring.Open()
        End If
        CMDBring = New OleDbCommand(StrBringToCashFlow, conBring)
        CMDBring.Parameters.AddWithValue("@xpsr1", xpsrno1)
        CMDBring.Parameters.AddWithValue("@xpsr2", xpsrno2)
        CMDBring.Parameters.AddWithValue("@xplancode", xPlanCode)
        CMDBring.ExecuteNonQuery()
        conBring.Close()
        conBring.Dispose()
        conBring = Nothing
        CMDBring.Dispose()
        CMDBring = Nothing
    End Sub
End Class
