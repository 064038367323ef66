' Back-solves a sum assured from a premium the user typed for plans 186 and 192. It also looks up
' term rider rates for several plans and handles the advance-premium and age-extra checkboxes.
' Each routine reads its inputs from the form's text and combo boxes, queries an OleDb database
' through strConnXLDB with SQL built by string concatenation, and writes results into text boxes
' or into form-level fields such as TPrate186F, TPrate186S, TPrate and TRiderRate. The sum-assured
' routines raise the sum until the computed premium reaches the entered one, then call the
' matching maturity-amount routine. Each rider-rate routine fetches one Rate value and leaves
' TRiderRate at 0 when no row matches.
Imports System.Data.OleDb
Imports System.Drawing.Color

Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Treats txtPrm as the target premium and raises the sum assured in steps of 100000 until the
    ''' first-year premium from the plan 186 rate table reaches it. The loop therefore stops on the
    ''' smallest such multiple, whose premium is at least the target. A target of zero or less never
    ''' enters the loop, so SA and both premiums come out as 0.
    ''' </summary>
    Private Sub calSAfromPrm186()
        Dim TPPTerm, PPT, Age, basicTerm, InstExtraRate As Integer
        Dim SA As Object
        Dim InstExtraPrm, RiderPrm, RiderSA, PrmBD, RiderSABD, PEBD, PEBDRider, PUAST, PUASTRider As Double
        Dim Sql, Sql1, plancode As String
        plancode = txtPlanCode.Text
        TPPTerm = ComboPolTerm.Text
        PPT = Val(ComboPPT.Text)
        Dim Mode1 As String
        Mode1 = ComboMode.Text

        Age = 0
        ' Raising txtSA to at least 100000 for plan 186 matters for the PPT 3 rider test below,
        ' which reads txtSA rather than the loop's SA.
        If plancode = "186" Then
            If Val(txtSA.Text) < 100000 Then
                txtSA.Text = "100000"
            End If
        End If
        SA = 0
        PrmBD = 0
        If plancode = "186" Then
            ' Age comes from txtNBD only for plan 186; any other plan queries with age 0.
            Age = Val(txtNBD.Text)
        End If
        PEBD = Val(txtPrm.Text)

        PUAST = 0
        ' One row, keyed by plan, term, premium term and age, supplies the first-year and
        ' subsequent-year rates per thousand sum assured.
        Sql1 = "select FirstYear, Subseyear from TPrates186 where planno=" & Val(plancode) & "and term =" & TPPTerm & " and premterm =" & PPT & " and age=" & Age
        Dim cnXLDB1 As OleDbConnection = New OleDbConnection(strConnXLDB)
        Dim cmdXLDB1 As OleDbCommand
        Dim drXLDB1 As OleDb.OleDbDataReader
        If cnXLDB1.State = ConnectionState.Open Then cnXLDB1.Close()
        cnXLDB1.Open()

        cmdXLDB1 = New OleDbCommand(Sql1, cnXLDB1)
        drXLDB1 = cmdXLDB1.ExecuteReader
        drXLDB1.Read()

        FYprm186 = 0
        SYprm186 = 0
        ' If no row matches, TPrate186F and TPrate186S are not reset here and keep the values they
        ' already held.
        If drXLDB1.HasRows Then
            TPrate186F = drXLDB1.Item("FirstYear")
            TPrate186S = drXLDB1.Item("subseyear")

        End If
        cnXLDB1.Close()
        cnXLDB1.Dispose()
        cnXLDB1 = Nothing
        cmdXLDB1.Dispose()
        cmdXLDB1 = Nothing

        Do While PrmBD < PEBD
            PrmBD = 0
            SA = SA + 100000

            ' InstExtraRate is the divisor that turns the annual figure into an instalment: 1 for
            ' modes starting with Y or S, 2 for H, and 0 for any other mode.
            InstExtraRate = 0
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                InstExtraRate = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
                InstExtraRate = 1
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                InstExtraRate = 2
            End If

            ' InstExtraPrm is a percentage taken off the table rate: 2 for yearly plan 186 cases,
            ' 0 otherwise.
            InstExtraPrm = 0
            If plancode = "186" Then
                If Mid(ComboMode.Text, 1, 1) = "Y" Then
                    InstExtraPrm = 2
                ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                    InstExtraPrm = 0
                End If
            End If
            ' RiderPrm and RiderSA are per-thousand amounts subtracted from the first-year and
            ' subsequent rates. They rise with the sum-assured band (200000, 300000, 500000,
            ' 1000000), and the subsequent amount for a band shrinks as PPT goes from 3 to 5. Any
            ' other PPT deducts nothing.
            RiderPrm = 0
            RiderSA = 0
            If PPT = 3 Then
                If Val(txtSA.Text) < 200000 Then
                    RiderPrm = 0
                    RiderSA = 0
                ElseIf SA >= 200000 And SA < 300000 Then
                    RiderPrm = 7.5
                    RiderSA = 3.75
                ElseIf SA >= 300000 And SA < 500000 Then
                    RiderPrm = 10
                    RiderSA = 5
                ElseIf SA >= 500000 And SA < 1000000 Then
                    RiderPrm = 12.5
                    RiderSA = 6.25
                ElseIf SA >= 1000000 Then
                    RiderPrm = 15
                    RiderSA = 7.5
                End If
            ElseIf PPT = 4 Then
                If SA < 200000 Then
                    RiderPrm = 0
                    RiderSA = 0
                ElseIf SA >= 200000 And SA < 300000 Then
                    RiderPrm = 7.5
                    RiderSA = 2.5
                ElseIf SA >= 300000 And SA < 500000 Then
                    RiderPrm = 10
                    RiderSA = 3.3
                ElseIf SA >= 500000 And SA < 1000000 Then
                    RiderPrm = 12.5
                    RiderSA = 4.15
                ElseIf SA >= 1000000 Then
                    RiderPrm = 15
                    RiderSA = 5
                End If
            ElseIf PPT = 5 Then
                If SA < 200000 Then
                    RiderPrm = 0
                    RiderSA = 0
                ElseIf SA >= 200000 And SA < 300000 Then
                    RiderPrm = 7.5
                    RiderSA = 1.8
                ElseIf SA >= 300000 And SA < 500000 Then
                    RiderPrm = 10
                    RiderSA = 2.5
                ElseIf SA >= 500000 And SA < 1000000 Then
                    RiderPrm = 12.5
                    RiderSA = 3.1
                ElseIf SA >= 1000000 Then
                    RiderPrm = 15
                    RiderSA = 3.75
                End If
            End If


            ' Example: first-year rate 80, yearly mode, PPT 4, SA 300000. 80 less 2% is 78.4,
            ' minus RiderPrm 10 gives 68.4, and times 300 thousands gives 20520, which the divisor
            ' of 1 leaves unchanged. In half-yearly mode InstExtraPrm is 0 and the divisor is 2,
            ' giving (80 - 10) * 300 / 2 = 10500.
            PrmBD = ((TPrate186F - (TPrate186F * InstExtraPrm / 100) - RiderPrm) * SA) / 1000 'calculating basic premium
            PrmBD = Math.Round(PrmBD / InstExtraRate)

            ' The subsequent-year premium uses the same formula with the subsequent rate and
            ' RiderSA; it is only reported and never compared with the target.
            PUAST = (TPrate186S - ((TPrate186S * InstExtraPrm) / 100) - RiderSA) * SA / 1000
            PUAST = Math.Round(PUAST / InstExtraRate)

        Loop
        ' CalMaturityAmount186 is called only after all three boxes hold the new values.
        txtSA.Text = SA
        txtPrm.Text = PrmBD
        txtSubsPrm.Text = PUAST
        CalMaturityAmount186()
    End Sub
    ''' <summary>
    ''' Finds the plan 192 sum assured by a coarse-to-fine search. Starting from 45000, it
    ''' overshoots the target in steps of 1000000, backs off one step, and repeats with steps of
    ''' 500000, 100000 and finally 5000. Every step is a multiple of 5000, so the result is always
    ''' 45000 plus a multiple of 5000.
    ''' </summary>
    Private Sub CalSAfromPrm192()
        Dim TPPTerm, PPT, Age, InstExtraRate As Integer
        Dim SA, Prm, InstExtraPrm, RiderPrm, RiderSA, PrmBD, RiderSABD, PEBD, PEBDRider As Double
        Dim Sql, Sql1, plancode As String
        plancode = txtPlanCode.Text
        TPPTerm = ComboPolTerm.Text
        PPT = ComboPPT.Text
        Dim Mode1 As String
        Mode1 = ComboMode.Text

        Age = 0
        SA = 0
        Prm = 0
        PEBD = Val(txtPrm.Text)

        PrmBD = 0
        ' Only plan 192 sets the 45000 starting sum and reads the age; other plans start from 0
        ' with age 0.
        If plancode = "192" Then
            SA = 45000
            Age = Val(txtNBD.Text)

        End If
        ' The plan 192 rate depends only on policy term and age; TPrate stays 0 when no row
        ' matches.
        Sql = "select rate from TPrates192 where term =" & TPPTerm & " and age=" & Age

        Dim cnXLDB As OleDbConnection = New OleDbConnection(strConnXLDB)
        Dim cmdXLDB As OleDbCommand
        Dim drXLDB As OleDb.OleDbDataReader
        If cnXLDB.State = ConnectionState.Closed Then cnXLDB.Open()
        cmdXLDB = New OleDbCommand(Sql, cnXLDB)
        drXLDB = cmdXLDB.ExecuteReader
        drXLDB.Read()

        TPrate = 0

        If drXLDB.HasRows Then
            TPrate = drXLDB.Item("rate")
        End If
        cnXLDB.Close()
        cnXLDB.Dispose()
        cnXLDB = Nothing
        cmdXLDB.Dispose()
        cmdXLDB = Nothing


        Do While PrmBD < PEBD

            ' Example with rate 50 and target 30000. The first pass hits 1045000 (46 * 1045 =
            ' 48070) and backs off to 45000. The 500000 pass stops at 1045000 and backs off to
            ' 545000. The 100000 pass stops at 745000 and backs off to 645000. The 5000 pass gives
            ' 650000 (29900), then 655000 (30130), which is kept.
            SA = SA + 1000000
            InstExtraRate = 1
            RiderPrm = 0
            RiderSA = 0

            ' RiderSA takes 2 per thousand off the rate for sums from 100000 to under 500000 and 4
            ' from 500000 up. RiderPrm is always 0, so the percentage term in the formula has no
            ' effect.
            If SA >= 100000 And SA < 500000 Then
                RiderSA = 2
            ElseIf SA >= 500000 Then
                RiderSA = 4
            End If

            PrmBD = ((TPrate - (TPrate * RiderPrm / 100) - RiderSA) * SA) / 1000 'calculating basic premium
            PrmBD = Math.Round(PrmBD / InstExtraRate)
        Loop
        ' Removing the last step returns SA to the final value whose premium was below the target,
        ' so the next, finer pass restarts from there.
        SA = SA - 1000000
        PrmBD = 0

        Do
            SA = SA + 500000
            InstExtraRate = 1
            RiderPrm = 0
            RiderSA = 0

            If SA >= 100000 And SA < 500000 Then
                RiderSA = 2
            ElseIf SA >= 500000 Then
                RiderSA = 4
            End If

            PrmBD = ((TPrate - (TPrate * RiderPrm / 100) - RiderSA) * SA) / 1000 'calculating basic premium
            PrmBD = Math.Round(PrmBD / InstExtraRate)
        Loop While PrmBD < PEBD
        SA = SA - 500000

        PrmBD = 0
        Do

            SA = SA + 100000
            InstExtraRate = 1
            RiderPrm = 0
            RiderSA = 0

            If SA >= 100000 And SA < 500000 Then
                RiderSA = 2
            ElseIf SA >= 500000 Then
                RiderSA = 4
            End If

            PrmBD = ((TPrate - (TPrate * RiderPrm / 100) - RiderSA) * SA) / 1000 'calculating basic premium
            PrmBD = Math.Round(PrmBD / InstExtraRate)

        Loop While PrmBD < PEBD
        SA = SA - 100000

        PrmBD = 0
        ' Unlike the earlier passes, this last one is not backed off, so the reported SA is the
        ' first whose premium reaches the target.
        Do

            SA = SA + 5000
            InstExtraRate = 1
            RiderPrm = 0
            RiderSA = 0

            If SA >= 100000 And SA < 500000 Then
                RiderSA = 2
            ElseIf SA >= 500000 Then
                RiderSA = 4
            End If

            PrmBD = ((TPrate - (TPrate * RiderPrm / 100) - RiderSA) * SA) / 1000 'calculating basic premium
            PrmBD = Math.Round(PrmBD / InstExtraRate)

        Loop While PrmBD < PEBD
        txtSA.Text = SA
        txtPrm.Text = PrmBD

        Calmaturityamount192()

        ' The subsequent-premium label and box are reused here to show survival benefits for this
        ' plan.
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True

        LblSubsPrm.ForeColor = White
        LblSubsPrm.Text = "+ Survival Benefits"


    End Sub

    ''' <summary>
    ''' Fetches the rider code 1 rate from RidersRateNew into TRiderRate. Plan 48 queries by its
    ''' chosen premium term; every other plan uses premterm 100. Ages below 20 are looked up as 20:
    ''' an entered age of 17 with term 20 yields "age =20 and term=20 and premterm= 100".
    ''' </summary>
    Private Sub caltermriderRate()
        Dim TPPTerm, PPT, Age As Integer
        Dim Sql1 As String
        Dim SqlTerm(4), SqlPPT(5) As String


        TPPTerm = Val(ComboPolTerm.Text)
        PPT = 100
        If Val(txtPlanCode.Text) = 48 Then
            PPT = Val(ComboPPT.Text)
        End If

        Age = Val(txtNBD.Text)
        If Age < 20 Then Age = 20
        Sql1 = ""


        If Val(txtPlanCode.Text) <> 48 Then

            ' The Integer parts assigned into the String array are converted to text, and
            ' String.Concat joins the pieces in index order.
            SqlTerm(0) = "select Rate from RidersRateNew where ridercode=1 and age ="
            SqlTerm(1) = Age
            SqlTerm(2) = " and term="
            SqlTerm(3) = TPPTerm
            SqlTerm(4) = " and premterm= 100"
            Sql1 = String.Concat(SqlTerm)


        Else

            SqlPPT(0) = "select Rate from RidersRateNew where ridercode=1 and age ="
            SqlPPT(1) = Age
            SqlPPT(2) = " and term="
            SqlPPT(3) = TPPTerm
            SqlPPT(4) = " and premterm= "
            SqlPPT(5) = PPT

            Sql1 = String.Concat(SqlPPT)

        End If


        Dim cnXLDB1 As OleDbConnection = New OleDbConnection(strConnXLDB)
        Dim cmdXLDB1 As OleDbCommand
        Dim drXLDB1 As OleDb.OleDbDataReader
        If cnXLDB1.State = ConnectionState.Open Then cnXLDB1.Close()
        cnXLDB1.Open()

        cmdXLDB1 = New OleDbCommand(Sql1, cnXLDB1)
        drXLDB1 = cmdXLDB1.ExecuteReader
        drXLDB1.Read()

        ' Reset before reading, so a missing row leaves 0 rather than a previously fetched rate.
        TRiderRate = 0
        If drXLDB1.HasRows Then
            TRiderRate = drXLDB1.Item("rate")
        End If


        cnXLDB1.Close()
        cnXLDB1.Dispose()
        cnXLDB1 = Nothing
        cmdXLDB1.Dispose()
        cmdXLDB1 = Nothing
    End Sub
    ''' <summary>
    ''' Same kind of lookup against TermRiders162, always keyed by the selected premium term and
    ''' with no minimum age.
    ''' </summary>
    Private Sub caltermriderRate162()
        Dim TPPTerm, PPT, Age As Integer
        Dim Sql1 As String
        Dim SqlTerm(5) As String


        TPPTerm = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        Age = Val(txtNBD.Text)

        Sql1 = ""
        SqlTerm(0) = "select Rate from TermRiders162 where ridercode=1 and age ="
        SqlTerm(1) = Age
        SqlTerm(2) = " and term="
        SqlTerm(3) = TPPTerm
        SqlTerm(4) = " and premterm="
        SqlTerm(5) = PPT
        Sql1 = String.Concat(SqlTerm)


        Dim cnXLDB1 As OleDbConnection = New OleDbConnection(strConnXLDB)
        Dim cmdXLDB1 As OleDbCommand
        Dim drXLDB1 As OleDb.OleDbDataReader
        If cnXLDB1.State = ConnectionState.Open Then cnXLDB1.Close()
        cnXLDB1.Open()

        cmdXLDB1 = New OleDbCommand(Sql1, cnXLDB1)
        drXLDB1 = cmdXLDB1.ExecuteReader
        drXLDB1.Read()

        TRiderRate = 0
        If drXLDB1.HasRows Then
            TRiderRate = drXLDB1.Item("rate")
        End If


        cnXLDB1.Close()
        cnXLDB1.Dispose()
        cnXLDB1 = Nothing
        cmdXLDB1.Dispose()
        cmdXLDB1 = Nothing
    End Sub
    ''' <summary>
    ''' Looks up RidersRateNew. When the premium term equals the policy term, the row is sought
    ''' under premterm 100; otherwise it uses the actual premium term.
    ''' </summary>
    Private Sub caltermriderRate168()
        Dim TPPTerm, PPT, Age As Integer
        Dim Sql1 As String
        Dim SqlPPT(5) As String


        TPPTerm = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        Age = Val(txtNBD.Text)

        Sql1 = ""
        If TPPTerm = PPT Then
            PPT = 100
        End If
        SqlPPT(0) = "select Rate from ridersratenew where ridercode=1 and age ="
        SqlPPT(1) = Age
        SqlPPT(2) = " and term="
        SqlPPT(3) = TPPTerm
        SqlPPT(4) = " and premterm="
        SqlPPT(5) = PPT
        Sql1 = String.Concat(SqlPPT)

        Dim cnXLDB1 As OleDbConnection = New OleDbConnection(strConnXLDB)
        Dim cmdXLDB1 As OleDbCommand
        Dim drXLDB1 As OleDb.OleDbDataReader
        If cnXLDB1.State = ConnectionState.Open Then cnXLDB1.Close()
        cnXLDB1.Open()

        cmdXLDB1 = New OleDbCommand(Sql1, cnXLDB1)
        drXLDB1 = cmdXLDB1.ExecuteReader
        drXLDB1.Read()

        TRiderRate = 0
        If drXLDB1.HasRows Then
            TRiderRate = drXLDB1.Item("rate")
        End If


        cnXLDB1.Close()
        cnXLDB1.Dispose()
        cnXLDB1 = Nothing
        cmdXLDB1.Dispose()
        cmdXLDB1 = Nothing
    End Sub
    ''' <summary>
    ''' Picks the query by premium term. A premium term of 6 uses TermRider178 keyed by
    ''' accumulationperiod; a premium term equal to the policy term uses RidersRateNew with premterm
    ''' 100; a premium term of 1 uses premterm 1. PPT 6 is tested first, so a 6-year term with
    ''' 6-year payment goes to TermRider178. Any other combination leaves Sql1 as an empty string.
    ''' </summary>
    Private Sub caltermriderRate178()
        Dim TPPTerm, PPT, Age As Integer
        Dim Sql1 As String
        Dim SqlPPT(4), SqlTerm(4) As String


        TPPTerm = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        Age = Val(txtNBD.Text)

        Sql1 = ""
        If PPT = 6 Then
            SqlTerm(0) = "select Rate from TermRider178 where ridercode=1 and age ="
            SqlTerm(1) = Age
            SqlTerm(2) = " and accumulationperiod="
            SqlTerm(3) = TPPTerm
            SqlTerm(4) = " and premterm= 6"
            Sql1 = String.Concat(SqlTerm)

        ElseIf TPPTerm = PPT Then
            SqlPPT(0) = "select Rate from RidersRateNew where  ridercode=1 and age ="
            SqlPPT(1) = Age
            SqlPPT(2) = " and term="
            SqlPPT(3) = TPPTerm
            SqlPPT(4) = " and premterm= 100"
            Sql1 = String.Concat(SqlPPT)

        ElseIf PPT = 1 Then
            SqlPPT(0) = "select Rate from RidersRateNew where  ridercode=1 and age ="
            SqlPPT(1) = Age
            SqlPPT(2) = " and term="
            SqlPPT(3) = TPPTerm
            SqlPPT(4) = " and premterm= 1"
            Sql1 = String.Concat(SqlPPT)

        End If



        Dim cnXLDB1 As OleDbConnection = New OleDbConnection(strConnXLDB)
        Dim cmdXLDB1 As OleDbCommand
        Dim drXLDB1 As OleDb.OleDbDataReader
        If cnXLDB1.State = ConnectionState.Open Then cnXLDB1.Close()
        cnXLDB1.Open()

        cmdXLDB1 = New OleDbCommand(Sql1, cnXLDB1)
        drXLDB1 = cmdXLDB1.ExecuteReader
        drXLDB1.Read()

        TRiderRate = 0
        If drXLDB1.HasRows Then
            TRiderRate = drXLDB1.Item("rate")
        End If


        cnXLDB1.Close()
        cnXLDB1.Dispose()
        cnXLDB1 = Nothing
        cmdXLDB1.Dispose()
        cmdXLDB1 = Nothing
    End Sub
    ''' <summary>
    ''' Always queries premterm 1 regardless of ComboPPT, with no age floor.
    ''' </summary>
    Private Sub caltermriderRateSP()
        Dim TPPTerm, PPT, Age As Integer
        Dim Sql1 As String
        Dim SqlPPT(4) As String


        TPPTerm = Val(ComboPolTerm.Text)
        PPT = 1
        Age = Val(txtNBD.Text)

        Sql1 = ""
        SqlPPT(0) = "select Rate from RidersRateNew where ridercode=1 and age ="
        SqlPPT(1) = Age
        SqlPPT(2) = " and term="
        SqlPPT(3) = TPPTerm
        SqlPPT(4) = " and premterm= 1"
        Sql1 = String.Concat(SqlPPT)

        Dim cnXLDB1 As OleDbConnection = New OleDbConnection(strConnXLDB)
        Dim cmdXLDB1 As OleDbCommand
        Dim drXLDB1 As OleDb.OleDbDataReader
        If cnXLDB1.State = ConnectionState.Open Then cnXLDB1.Close()
        cnXLDB1.Open()

        cmdXLDB1 = New OleDbCommand(Sql1, cnXLDB1)
        drXLDB1 = cmdXLDB1.ExecuteReader
        drXLDB1.Read()

        TRiderRate = 0
        If drXLDB1.HasRows Then
            TRiderRate = drXLDB1.Item("rate")
        End If


        cnXLDB1.Close()
        cnXLDB1.Dispose()
        cnXLDB1 = Nothing
        cmdXLDB1.Dispose()
        cmdXLDB1 = Nothing
    End Sub

    ''' <summary>
    ''' Advance premium proceeds only for modes starting with Y or H. For other modes a message is
    ''' shown and the box stays checked without data being moved. Unchecking clears txtAdvPrm.
    ''' </summary>
    Private Sub CB_ADVPrm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ADVPrm.CheckedChanged
        If CB_ADVPrm.Checked = True Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Or Mid(ComboMode.Text, 1, 1) = "H" Then
                movedatatoadvprm()
            Else
                MsgBox("Advance Premium not allowed for Premiums other than Yly and Hly.", MsgBoxStyle.Information, strCompany)
            End If
        Else
            txtAdvPrm.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Checking calls MoveDataToAgeExtraForm before AgeExtraCal; unchecking sets the age-extra rate
    ''' box to 0.
    ''' </summary>
    Private Sub CBageExtraPrm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBageExtraPrm.CheckedChanged
        If CBageExtraPrm.Checked = True Then
            MoveDataToAgeExtraForm()
            AgeExtraCal()
        Else
            txtAgeExtraRate.Text = "0"
        End If
    End Sub
End Class
