' Windows form that lists the LoanMaster loans with a positive loan amount and works out the
' interest due on them. The interest has two parts: a broken-period interest (BPI) from the loan
' date to the next half-yearly anniversary of the DOC date, and half-yearly compound interest for
' each full six months after that BPI due date. Load fills the grid and the combo boxes.
' btnCALCULATE_Click works one policy number and only shows results, while btnUpdateLoanInt_Click
' works every open loan, keeps its results in parallel arrays and then writes them back with one
' UPDATE per loan before reloading the grid. DataGridView1_CellClick copies a clicked row into the
' fields by column position. The text boxes also carry intermediate values, since the amount and
' rate are written into them and read back with Val during the calculations.
Imports System.Data.OleDb
Public Class loanInterest
    ''' <summary>
    ''' Form-level connection used only by Load, which opens it twice and then disposes it and sets
    ''' it to Nothing; the button handlers each create their own connection.
    ''' </summary>
    Dim con As New OleDbConnection(u.strConnAgent)
    Dim BPdd As Integer
    Dim BPmm As Integer
    Dim BPIdd As Double
    Dim BPImm As Double
    Dim TotalBPI As Double
    Dim nonBPIint As Double

    Private Sub LoanInterestDue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        con.Open()
        ' The column order here (Id, Pol_No, Name, LoanAmt, IntRate, LoanDate, DOC, Int_Upto,
        ' Int_Amount) is what DataGridView1_CellClick reads by index, so the columns must not be
        ' reordered.
        Dim sql As String = "SELECT LMid as Id, LMPolicyNumber as Pol_No, LMname as Name, LMLoanAmount as LoanAmt, LMlirate as IntRate, LMDDMMYYYY as LoanDate,LMdocDDMMYYYY as DOC,   LMdueuptoDDMMYYYY as Int_Upto, LMtotalIntDue as Int_Amount  " & _
                            "FROM LoanMaster where LMLoanAmount > 0 "
        Dim cmd As New OleDbCommand(sql, con)
        Dim dr7 As OleDbDataReader
        dr7 = cmd.ExecuteReader()
        Dim dt7 As New DataTable
        dt7.Load(dr7)
        DataGridView1.DataSource = dt7
        '----------SHOW-POLICY--------------------------------------------------
        dr7.Close()
        ' The connection is closed and reopened so the second reader starts on a connection with
        ' no other reader open.
        con.Close()
        con.Open()
        sql = "SELECT LMid as Id, LMPolicyNumber as Pol_No, LMname as Name, LMLoanAmount as LoanAmt, LMlirate as IntRate, LMDDMMYYYY as LoanDate,LMdocDDMMYYYY as DOC,  LMnxtDDMMYYYY as NextInt_DueDt " & _
                "FROM LoanMaster where LMLoanAmount > 0 "
        cmd = New OleDbCommand(sql, con)
        Dim dr_pol2 As OleDbDataReader
        dr_pol2 = cmd.ExecuteReader()
        ' One entry is added per loan row, so a policy number with several open loans appears
        ' several times in the list.
        While dr_pol2.Read()
            ComboLIDpolicyNo.Items.Add(dr_pol2("Pol_No"))


        End While
        dr_pol2.Close()
        cmd.Dispose()
        cmd = Nothing
        con.Close()
        con.Dispose()
        con = Nothing

        Me.Left = 304
        Me.Top = 100

        Dim i As Integer = 0
        ' Days 1 to 31 go in as numbers, followed by zero-padded strings for 1 to 9, so both typed
        ' forms can be picked.
        While i < 31
            i = i + 1
            ComboLIDdd.Items.Add(i)
            ComboLIDdocDD.Items.Add(i)
            ComboLIDcalDD.Items.Add(i)

        End While
        i = 0
        While i < 9
            i = i + 1
            ComboLIDdd.Items.Add("0" + i.ToString)
            ComboLIDdocDD.Items.Add("0" + i.ToString)
            ComboLIDcalDD.Items.Add("0" + i.ToString)

        End While
        i = 0

        While i < 9
            i = i + 1

            ComboLIDdd.Items.Add("0" + i.ToString)
            ComboLIDdocDD.Items.Add("0" + i.ToString)
            ComboLIDcalDD.Items.Add("0" + i.ToString)
        End While
        i = 0
        ' Months 1 to 12 go in as numbers; only "01" is then added as a padded form.
        While i < 12
            i = i + 1
            ComboLIDmm.Items.Add(i)
            ComboLIDdocMM.Items.Add(i)
            ComboLIDcalMM.Items.Add(i)
        End While

        i = 0

        While i < 1
            i = i + 1
            ComboLIDmm.Items.Add("0" + i.ToString)
            ComboLIDdocMM.Items.Add("0" + i.ToString)
            ComboLIDcalMM.Items.Add("0" + i.ToString)
        End While

        ' The loop decrements before adding, so the years listed run from the year after the
        ' current one down to 1965.
        i = Today.Year + 2
        While i > 1965
            i = i - 1
            ComboLIDyyyy.Items.Add(i)
            ComboLIDdocYYYY.Items.Add(i)
            ComboLIDcalYYYY.Items.Add(i)

        End While
    End Sub


    ''' <summary>
    ''' The keystroke is suppressed when the value from u.NumbersOnly is True, because a Handled
    ''' KeyPress is not passed on to the TextBox.
    ''' </summary>
    Private Sub txtLIDinterestAMOUNT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = u.NumbersOnly(e.KeyChar, txtLIDinterestAMOUNT)

    End Sub

    Private Sub txtLIDintRATE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = u.NumbersOnly(e.KeyChar, txtLIDintRATE)

    End Sub

    Private Sub txtLIDLoanAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = u.NumbersOnly(e.KeyChar, txtLIDLoanAmount)

    End Sub

    ''' <summary>
    ''' Works out the interest for the policy number in ComboLIDpolicyNo and shows the intermediate
    ''' values in message boxes; nothing is written to the database. When a policy has several open
    ''' loans, their stored BPI and their compound interest are both summed, and the calc date comes
    ''' from the last loan read.
    ''' </summary>
    Private Sub btnCALCULATE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCALCULATE.Click
        Dim con As New OleDbConnection(u.strConnAgent)
        Dim PolToUpdate As Boolean
        Dim DocDD As Integer = 0
        PolToUpdate = False
        Dim TotalIntUpto As Double

        Dim variableType As Integer
        Dim totalYears As Integer
        Dim NonBPIintPeriod As Integer
        Dim TotUnits As Integer
        Dim provinterest As Double
        Dim Id(0) As String
        Dim CalDD(0) As String
        Dim CalMM(0) As String
        Dim CalYYYY(0) As String
        Dim DocCurr(0) As String
        Dim NewInt(0) As Double
        Dim NewDueUpto(0) As String

        TotUnits = 0
        provinterest = 0
        NonBPIintPeriod = 0
        Dim dr As OleDbDataReader
        Dim sql As String
        Dim olddd As String
        Dim oldMM As String
        Dim oldyyyy As String
        Dim oldCurr As String
        If con.State = ConnectionState.Closed Then con.Open()
        sql = "select * from LoanMaster where LMLoanAmount > 0 and LMPolicyNumber="
        sql = sql + "?"

        Dim cmd As New OleDbCommand(sql, con)
        ' OleDb binds parameters by position, so this value fills the single "?" whatever name it
        ' is given.
        cmd.Parameters.AddWithValue("@LMPolicyNumber", ComboLIDpolicyNo.Text)
        dr = cmd.ExecuteReader()
        Dim cnt As String = 0

        If dr.HasRows Then
            '-----GET NUM OF ROWS---------------------------------
            ComboLIDdd.Text = Today.Day
            ComboLIDmm.Text = Today.Month
            ComboLIDyyyy.Text = Today.Year
            Dim m As Integer
            m = 0

            ' This pass only counts the rows. The reader is then closed and the same command runs
            ' again, because it must be closed before the command can be executed a second time.
            While dr.Read()
                m += 1
            End While
            ReDim Id(0 To m + 1)
            ReDim CalDD(0 To m + 1)
            ReDim CalMM(0 To m + 1)
            ReDim CalYYYY(0 To m + 1)
            ReDim DocCurr(0 To m + 1)
            ReDim NewInt(0 To m + 1)
            ReDim NewDueUpto(0 To m + 1)


            '-----------------------------------------------------------
            dr.Close()
            Dim calMonth As Integer = 0
            Dim caltotalmonths As Integer = 0
            Dim BPddEnd As Integer = 0
            Dim BPmmEnd As Integer = 0
            olddd = ""
            oldMM = ""
            oldyyyy = ""
            TotalIntUpto = 0
            oldCurr = 0
            Dim statBPIduedd As Integer = 0
            Dim statBPIduemm As Integer = 0
            Dim NonBPIunits As Integer = 0
            Dim BPIdueSum As Double = 0

            Dim dr2 As OleDbDataReader
            dr2 = cmd.ExecuteReader()
            While dr2.Read()
                ' Each loan's half-yearly interest is worked on its own amount and rate, whether or
                ' not it has a BPI.
                txtLIDLoanAmount.Text = dr2("LMloanamount")
                txtLIDintRATE.Text = dr2("LMLIrate")
                ' Dates are turned into month counts (month + 12 × year) so that whole months can
                ' be compared and stepped. variableType holds the DOC month and totalYears holds
                ' the loan-date month.
                variableType = Val(dr2("LMDOCMM")) + Val(dr2("LMdocyyyy")) * 12
                totalYears = Val(dr2("LMloandateMM")) + Val(dr2("LMloandateyyyy")) * 12

                ' A loan whose date equals the DOC date in both month and day has no broken
                ' period, and its interest runs from the DOC date itself (the Else at the end).
                If Not (variableType = totalYears And Val(dr2("LMdocdd")) = Val(dr2("LMloandateDD"))) Then
                    DocDD = Val(dr2("LMdocDD"))
                    statBPIduedd = Val(dr2("LMLoandateDD"))
                    ' Only a loan month after the DOC month is accepted. A loan month at or before
                    ' it, including a different day in the same month, goes to the "Incorrect
                    ' Dates" branch.
                    If totalYears > variableType Then
                        ' Steps from the DOC month in six-month jumps to the first half-yearly
                        ' anniversary at or after the loan month. For example, a DOC in March and
                        ' a loan in May of the same year step once, to September of that year.
                        Do Until variableType >= totalYears
                            variableType = variableType + 6
                            statBPIduemm = variableType
                        Loop

                        ' If the stepping lands exactly on the loan month and the days match, the
                        ' loan starts on an anniversary and has no BPI.
                        If Not (variableType = totalYears And Val(dr2("LMdocdd")) = Val(dr2("LMloandateDD"))) Then

                            Dim vType
                            vType = 1
                            ' In the anniversary month itself, a DOC day after the loan day leaves
                            ' only days to run. A DOC day before the loan day means that
                            ' anniversary has already passed, so the period runs to the next one:
                            ' 5 months plus DocDD + 30 − loan day days.
                            If variableType = totalYears Then
                                If DocDD = statBPIduedd Then
                                    BPddEnd = 0
                                    BPmmEnd = 0

                                ElseIf DocDD <= statBPIduedd Then
                                    BPddEnd = DocDD + 30 - statBPIduedd
                                    BPmmEnd = 5
                                    vType = 0
                                Else
                                    BPddEnd = DocDD - statBPIduedd
                                    BPmmEnd = 0
                                End If
                            Else
                                ' Example with the anniversary 4 months after the loan month: a
                                ' DOC day of 10 and a loan day of 20 borrow a 30-day month, giving
                                ' 3 months and 10 + 30 − 20 = 20 days. A DOC day of 25 gives 4
                                ' months and 5 days.
                                If DocDD = statBPIduedd Then
                                    BPddEnd = 0
                                    BPmmEnd = variableType - totalYears

                                ElseIf DocDD <= statBPIduedd Then
                                    BPddEnd = DocDD - statBPIduedd + 30
                                    BPmmEnd = variableType - 1 - totalYears
                                    vType = 0
                                Else
                                    BPddEnd = DocDD - statBPIduedd
                                    BPmmEnd = variableType - totalYears
                                End If
                            End If


                            ' These popups show the BPI period split into days and months; each
                            ' one blocks until dismissed.
                            MsgBox(BPddEnd.ToString + "/days")
                            MsgBox(BPmmEnd.ToString + "/Months")



                            ' The calc-date fields are filled with today's date only when they are
                            ' blank; a date already chosen is kept.
                            If ComboLIDcalDD.Text = "" Then
                                ComboLIDcalDD.Text = Today.Day
                            End If
                            If ComboLIDcalMM.Text = "" Then
                                ComboLIDcalMM.Text = Today.Month
                            End If
                            If ComboLIDcalYYYY.Text = "" Then
                                ComboLIDcalYYYY.Text = Today.Year
                            End If
                            ComboLIDdocDD.Text = dr2("LMdocdd")
                            ComboLIDdocMM.Text = dr2("LMDOCMM")
                            ComboLIDdocYYYY.Text = dr2("LMdocyyyy")
                            ComboLIDdd.Text = dr2("LMloandateMM")
                            ComboLIDmm.Text = dr2("LMloandateMM")
                            ComboLIDyyyy.Text = dr2("LMloandateyyyy")
                            txtLIDname.Text = dr2("LMname")
                            txtLIDLoanAmount.Text = dr2("LMloanamount")
                            txtLIDintRATE.Text = dr2("LMLIrate")

                            'calc BPI
                            TotalIntUpto = Val(Me.txtLIDLoanAmount.Text) * Val(Me.txtLIDintRATE.Text) * BPmmEnd / 1200
                            TotalIntUpto = TotalIntUpto + Val(Me.txtLIDLoanAmount.Text) * Val(Me.txtLIDintRATE.Text) * BPddEnd / 36500

                            TotalIntUpto = Math.Round(TotalIntUpto, 2)
                            MsgBox("Broken Period Interest=" + TotalIntUpto.ToString, MsgBoxStyle.Information, u.strCompany)

                            ComboLIDdd.Text = DocDD.ToString

                            MsgBox("LDdd + BPIdd" + (statBPIduedd + BPddEnd).ToString, MsgBoxStyle.Information, u.strCompany)
                            ' The end month is the loan month plus the BPI months, plus one more
                            ' when the loan day plus the BPI days passes 30. A result over 12 then
                            ' wraps into the next year.
                            If (statBPIduedd + BPddEnd) <= 30 Then
                                ComboLIDmm.Text = Val(dr2("LMLoandatemm")) + BPmmEnd
                            Else
                                ComboLIDmm.Text = Val(dr2("LMloandatemm")) + BPmmEnd + 1
                            End If


                            If Val(Me.ComboLIDmm.Text) <= 12 Then
                                Me.ComboLIDyyyy.Text = Me.ComboLIDyyyy.Text
                            Else
                                Me.ComboLIDmm.Text = Val(Me.ComboLIDmm.Text) - 12
                                Me.ComboLIDyyyy.Text = Val(Me.ComboLIDyyyy.Text) + 1
                            End If

                            ' Day and month are padded to two digits so that the dd/mm/yyyy
                            ' strings built from them have fixed positions.
                            If Me.ComboLIDdd.Text.Length() < 2 Then
                                Me.ComboLIDdd.Text = "0" + Me.ComboLIDdd.Text
                            End If


                            If Me.ComboLIDmm.Text.Length() < 2 Then
                                Me.ComboLIDmm.Text = "0" + Me.ComboLIDmm.Text
                            End If
                            olddd = Me.ComboLIDdd.Text
                            oldMM = Me.ComboLIDmm.Text
                            oldyyyy = Me.ComboLIDyyyy.Text


                            oldCurr = Me.ComboLIDdd.Text + "/" + Me.ComboLIDmm.Text + "/" + Me.ComboLIDyyyy.Text

                            If olddd.Length() >= 2 Then
                                ComboLIDdd.Text = olddd
                            Else
                                ComboLIDdd.Text = "0" + olddd.ToString

                            End If
                            If oldMM.Length() >= 2 Then
                                ComboLIDmm.Text = oldMM
                            Else
                                ComboLIDmm.Text = "0" + oldMM.ToString

                            End If


                            txtLIDinterestAMOUNT.Text = TotalIntUpto.ToString
                        Else
                            ' Loan falls exactly on a later anniversary: there is no BPI, and the
                            ' period start is taken from the DOC date fields.
                            BPddEnd = 0
                            BPmmEnd = 0
                            BPddEnd = 0
                            BPmmEnd = 0
                            olddd = "00"
                            oldMM = "00"
                            oldyyyy = "00"
                            oldCurr = "00/00/0000"
                            olddd = dr2("LMdocdd")
                            oldMM = dr2("LMDOCMM")
                            oldyyyy = dr2("LMdocyyyy")
                            oldCurr = dr2("LMdocdd") & "/" & dr2("LMDOCMM") & "/" & dr2("LMdocyyyy")

                        End If
                    Else
                        ' PolToUpdate makes the GoTo below leave the row loop, so no later loan of
                        ' this policy is worked, and the code after SkipPol is skipped.
                        MsgBox("Incorrect Dates either DOC or Loan Date", MsgBoxStyle.Information, u.strCompany)
                        PolToUpdate = True
                    End If
                Else
                    ' Loan date equals the DOC date: there is no BPI, and the DOC date is the
                    ' start of the compound period.
                    BPddEnd = 0
                    BPmmEnd = 0
                    olddd = "00"
                    oldMM = "00"
                    oldyyyy = "0000"
                    oldCurr = "00/00/0000"
                    olddd = dr2("LMdocdd")
                    oldMM = dr2("LMDOCMM")
                    oldyyyy = dr2("LMdocyyyy")
                    oldCurr = dr2("LMdocdd") & "/" & dr2("LMDOCMM") & "/" & dr2("LMdocyyyy")
                End If

                If PolToUpdate Then GoTo SkipPol
                ' From here the BPI end date and amount come from the stored LMBPIdue* and
                ' LMbpiAmtDue columns, replacing the values worked out above. The stored BPI of
                ' each open loan under the policy number is added, as its half-yearly interest is.
                olddd = dr2("LMBPIdueDD")
                oldMM = dr2("LMBPIdueMM")
                oldyyyy = dr2("LMBPIdueYYYY")
                BPIdueSum = BPIdueSum + CDbl(dr2("LMbpiAmtDue"))
                TotalIntUpto = BPIdueSum
                Me.ComboLIDdd.Text = olddd
                Me.ComboLIDmm.Text = oldMM
                Me.ComboLIDyyyy.Text = oldyyyy

                MsgBox("Pol NO=" & dr2("LMPolicyNumber") & "BPIdueMM=" & oldMM.ToString & "BPidueYYYY=" & oldyyyy.ToString, MsgBoxStyle.Information, u.strCompany)
                ' The stored BPI due date as a month count, the start of the compound-interest
                ' period.
                statBPIduemm = Val(oldMM) + 12 * Val(oldyyyy)
                MsgBox("nonbpiBeginMMMM=" + statBPIduemm.ToString, MsgBoxStyle.Information, u.strCompany)

                'calc nonBPI
                Dim dtcal8 As DateTime
                Dim todayMMMM As Integer
                Dim myMM As Double
                Dim nowDD As Integer
                Dim ProvDDcal8 As DateTime
                ' Today as a month count, on the same scale as statBPIduemm, so subtracting the
                ' two gives the months elapsed.
                dtcal8 = Now()
                nowDD = CInt(Val(dtcal8.Day))
                myMM = Val(Now.Month)
                ProvDDcal8 = Now()
                todayMMMM = CInt(myMM + Val(ProvDDcal8.Year()) * 12)
                MsgBox("todayMMMM=" + todayMMMM.ToString, MsgBoxStyle.Information, u.strCompany)
                ' Until today's day reaches the BPI due day, the current month is not counted as
                ' complete.
                If nowDD < Val(olddd) Then
                    todayMMMM = todayMMMM - 1
                End If
                '=======GET TODAY'S MMMM==========================================================================
                NonBPIintPeriod = todayMMMM - statBPIduemm
                MsgBox("Pol NO=" & dr2("LMPolicyNumber"), MsgBoxStyle.Information, u.strCompany)
                MsgBox("todayMMMM=" + todayMMMM.ToString, MsgBoxStyle.Information, u.strCompany)
                MsgBox("nonbpiBeginMMMM=" + statBPIduemm.ToString, MsgBoxStyle.Information, u.strCompany)
                MsgBox("NonBPIPeriod=" + NonBPIintPeriod.ToString, MsgBoxStyle.Information, u.strCompany)

                ' Only whole half-years count. Continuing the example, 14 − 14 Mod 6 = 12 months
                ' gives 2 units, and fewer than 6 months gives no compound interest.
                If NonBPIintPeriod >= 6 Then
                    NonBPIintPeriod = NonBPIintPeriod - NonBPIintPeriod Mod 6
                    NonBPIunits = NonBPIintPeriod / 6

                    MsgBox("NON BPI Units=" + NonBPIunits.ToString, MsgBoxStyle.Information, u.strCompany)

                    If NonBPIunits <> 0 Then
                        TotUnits = NonBPIunits

                        nonBPIint = 0
                            ' Compounds the half-yearly rate (annual rate/200) over TotUnits
                            ' periods once, as the bulk update does, and keeps only the interest.
                            ' For example, 10000 at 9% over 2 units gives 10000 * 1.045^2 - 10000 = 920.25.
                            nonBPIint = Val(txtLIDLoanAmount.Text) * ((1 + (Val(txtLIDintRATE.Text) / 200)) ^ TotUnits)
                            nonBPIint = nonBPIint - Val(txtLIDLoanAmount.Text)
                            ' provinterest is not reset between rows, so the compound interest of
                            ' each loan under the policy is added to the running total.
                            provinterest = provinterest + nonBPIint
                        MsgBox("NonBPIint=" + provinterest.ToString, MsgBoxStyle.Information, u.strCompany)
                    Else
                        nonBPIint = 0
                    End If
                Else
                    NonBPIunits = 0
                    nonBPIint = 0
                End If


                MsgBox("upto =" + Me.ComboLIDcalDD.Text + "/" + Me.ComboLIDcalMM.Text + "/" + Me.ComboLIDcalYYYY.Text, MsgBoxStyle.Information, u.strCompany)


                ' The figure shown is the summed stored BPI plus the summed compound interest,
                ' rounded to 2 decimals.
                txtLIDinterestAMOUNT.Text = Math.Round(TotalIntUpto + provinterest, 2)

            End While
SkipPol:
            ' The calc date is the last loan's BPI due date moved on by its full half-years. For
            ' example, a due month of September in year Y with 2 units gives the month count 12 +
            ' 9 + 12(Y − 1), which is September of year Y + 1.
            If Not PolToUpdate Then
                Me.ComboLIDcalDD.Text = olddd
                caltotalmonths = ((NonBPIunits * 6) + Val(oldMM) + ((Val(oldyyyy) - 1) * 12))
                MsgBox("workYYYY=" & caltotalmonths, MsgBoxStyle.Information, u.strCompany)

                ' The count is 1 for January of year 1, so one is taken off before Mod and \ and
                ' added back after: December stays month 12 of its own year.
                calMonth = (caltotalmonths - 1) Mod 12 + 1
                ComboLIDcalMM.Text = calMonth
                caltotalmonths = ((NonBPIunits * 6) + Val(oldMM) + ((Val(oldyyyy) - 1) * 12) - 1) \ 12 + 1
                Me.ComboLIDcalYYYY.Text = caltotalmonths
                ' The reader and connection are closed only on this path. A policy skipped for bad
                ' dates leaves through the message branch without reaching them.
                dr2.Close()
                con.Close()
                con.Dispose()
                con = Nothing
            End If

        Else
            MsgBox("No Loan Records", MsgBoxStyle.Information, u.strCompany)

        End If

        PolToUpdate = False

    End Sub

    ''' <summary>
    ''' Recomputes interest for every open loan, sorted by policy number, and stores the results in
    ''' LoanMaster. Rows are worked first into the arrays at index p and written afterwards, because
    ''' the connection is busy with the reader during the loop. A single loan with bad dates stops
    ''' the loop and no row is updated.
    ''' </summary>
    Private Sub btnUpdateLoanInt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateLoanInt.Click
        Dim PolToUpdate As Boolean = False
        'Update Loan Interest
        Dim p As Integer
        Dim variableType As Integer
        Dim totalYears As Integer
        Dim NonBPIintPeriod As Integer
        Dim TotUnits As Integer
        Dim provinterest As Double
        Dim Id(0) As String
        Dim LoanId(0) As String
        Dim CalDD(0) As String
        Dim CalMM(0) As String
        Dim CalYYYY(0) As String
        Dim DocCurr(0) As String
        Dim NewInt(0) As Double
        Dim NewDueUpto(0) As String
        p = 0
        TotUnits = 0
        provinterest = 0
        NonBPIintPeriod = 0
        Dim sql As String
        Dim olddd As String
        Dim oldMM As String
        Dim oldyyyy As String
        Dim oldCurr As String
        Dim tempNum As Integer
        Dim statBPIduedd As Integer
        Dim statBPIduemm As Integer
        Dim BPIdueMM As Integer
        Dim BPIdueYYYY As Integer
        Dim BPddEnd As Integer
        Dim BPmmEnd As Integer
        Dim DocDD As Integer
        Dim NonBPIunits As Integer
        Dim varYear As Integer
        Dim varPeriod As Integer

        Dim con As New OleDbConnection(u.strConnAgent)
        Dim dr As OleDbDataReader

        If con.State = ConnectionState.Open Then con.Close()
        con.Open()
        sql = "select * from LoanMaster where LMLoanAmount > 0 order by LMpolicyNumber"


        Dim cmd As New OleDbCommand(sql, con)
        dr = cmd.ExecuteReader()
        Dim cnt As String = 0

        If dr.HasRows Then
            '-----GET NUM OF ROWS---------------------------------
            ComboLIDdd.Text = Today.Day
            ComboLIDmm.Text = Today.Month
            ComboLIDyyyy.Text = Today.Year
            If ComboLIDdd.Text.Length() < 2 Then
                Me.ComboLIDdd.Text = "0" + Me.ComboLIDdd.Text
            End If


            If Me.ComboLIDmm.Text.Length() < 2 Then
                Me.ComboLIDmm.Text = "0" + Me.ComboLIDmm.Text
            End If

            ' Counts the rows to size the arrays. Indices 0 to t + 1 leave room for every row,
            ' since p can reach at most t.
            Dim t As Integer
            t = 0
            While dr.Read()
                t += 1

            End While
            ReDim Id(0 To t + 1)
            ReDim LoanId(0 To t + 1)
            ReDim CalDD(0 To t + 1)
            ReDim CalMM(0 To t + 1)
            ReDim CalYYYY(0 To t + 1)
            ReDim DocCurr(0 To t + 1)
            ReDim NewInt(0 To t + 1)
            ReDim NewDueUpto(0 To t + 1)


            '-----------------------------------------------------------
            dr.Close()
            BPddEnd = 0
            BPmmEnd = 0
            olddd = ""
            oldMM = ""
            oldyyyy = ""
            Dim TotalIntUpto As Double
            TotalIntUpto = 0
            oldCurr = 0
            statBPIduedd = 0
            statBPIduemm = 0


            Dim dr2 As OleDbDataReader
            dr2 = cmd.ExecuteReader()
            While dr2.Read()
                ' Each loan starts with no BPI and its own amount and rate; a loan with a BPI
                ' works its BPI out below.
                TotalIntUpto = 0
                txtLIDLoanAmount.Text = dr2("LMloanamount")
                txtLIDintRATE.Text = dr2("LMLIrate")
                ' Same month-count comparison as the single-policy calculation. Here, though, the
                ' BPI due date is worked out from these dates instead of being read from stored
                ' BPI columns.
                variableType = Val(dr2("LMDOCMM")) + Val(dr2("LMdocyyyy")) * 12
                totalYears = dr2("LMloandatemm") + Val(dr2("LMloandateyyyy")) * 12
                statBPIduedd = CInt(dr2("LMloandatedd"))
                DocDD = Val(dr2("LMdocDD"))

                If variableType = totalYears And Val(dr2("LMdocdd")) = Val(dr2("LMloandateDD")) Then
                    BPddEnd = 0
                    BPmmEnd = 0
                    olddd = "00"
                    oldMM = "00"
                    oldyyyy = "0000"
                    oldCurr = "00/00/0000"
                    olddd = dr2("LMdocdd")
                    oldMM = dr2("LMDOCMM")
                    oldyyyy = dr2("LMdocyyyy")
                    oldCurr = dr2("LMdocdd") & "/" & dr2("LMDOCMM") & "/" & dr2("LMdocyyyy")
                Else
                    If totalYears > variableType Then
                        Do Until variableType >= totalYears
                            variableType = variableType + 6
                            statBPIduemm = variableType
                        Loop

                        ' Turns the anniversary month count back into month and year. A remainder
                        ' of 0 means December of the year before. For example, 12 × Y + 12 gives a
                        ' remainder of 0 and year Y + 1, which becomes month 12 of year Y.
                        BPIdueMM = variableType Mod 12
                        BPIdueYYYY = (variableType - BPIdueMM) / 12
                        If BPIdueMM = 0 Then
                            BPIdueMM = 12
                            BPIdueYYYY = BPIdueYYYY - 1
                        End If

                        If Not (variableType = totalYears And Val(dr2("LMdocdd")) = Val(dr2("LMloandateDD"))) Then

                            Dim vType
                            vType = 1
                            If variableType = totalYears Then
                                If DocDD = statBPIduedd Then
                                    BPddEnd = 0
                                    BPmmEnd = 0

                                ElseIf DocDD <= statBPIduedd Then
                                    BPddEnd = DocDD + 30 - statBPIduedd
                                    BPmmEnd = 5
                                    vType = 0
                                    ' This BPI runs to the next anniversary, six months on, so the
                                    ' due date moves there from the anniversary already passed.
                                    BPIdueMM = BPIdueMM + 6
                                    If BPIdueMM > 12 Then
                                        BPIdueMM = BPIdueMM - 12
                                        BPIdueYYYY = BPIdueYYYY + 1
                                    End If
                                Else
                                    BPddEnd = DocDD - statBPIduedd
                                    BPmmEnd = 0
                                End If
                            Else
                                ' Same split as in the single-policy calculation: the months from
                                ' the loan month to the anniversary, with a 30-day month borrowed
                                ' when the DOC day is before the loan day.
                                If DocDD = statBPIduedd Then
                                    BPddEnd = 0
                                    BPmmEnd = variableType - totalYears

                                ElseIf DocDD <= statBPIduedd Then
                                    BPddEnd = DocDD - statBPIduedd + 30
                                    BPmmEnd = variableType - 1 - totalYears
                                    vType = 0
                                Else
                                    BPddEnd = DocDD - statBPIduedd
                                    BPmmEnd = variableType - totalYears
                                End If
                            End If

                            txtLIDLoanAmount.Text = dr2("LMloanamount")
                            txtLIDintRATE.Text = dr2("LMLIrate")
                            'calc BPI

                            TotalIntUpto = Val(Me.txtLIDLoanAmount.Text) * Val(Me.txtLIDintRATE.Text) * BPmmEnd / 1200
                            TotalIntUpto = TotalIntUpto + Val(Me.txtLIDLoanAmount.Text) * Val(Me.txtLIDintRATE.Text) * BPddEnd / 36500
                            TotalIntUpto = Math.Round(TotalIntUpto, 2)
                            ComboLIDdd.Text = DocDD.ToString

                            ' The BPI due date is the DOC day in the anniversary month and year
                            ' found above; it starts the compound period.
                            olddd = dr2("LMdocdd")
                            oldMM = BPIdueMM
                            oldyyyy = BPIdueYYYY
                            If CDbl(oldMM) = 0 Then
                                oldMM = 12
                                oldyyyy = CDbl(oldyyyy) - 1
                            End If
                            ComboLIDmm.Text = oldMM
                            If ComboLIDdd.Text.Length() < 2 Then
                                Me.ComboLIDdd.Text = "0" + Me.ComboLIDdd.Text
                            End If

                            If Me.ComboLIDmm.Text.Length() < 2 Then
                                Me.ComboLIDmm.Text = "0" + Me.ComboLIDmm.Text
                            End If

                            If olddd.Length() < 2 Then
                                olddd = "0" + olddd
                            End If
                            If oldMM.Length() < 2 Then
                                oldMM = "0" + oldMM
                            End If

                            ' oldCurr is built here but not read later in this method.
                            oldCurr = olddd + "/" + oldMM + "/" + oldyyyy


                            txtLIDinterestAMOUNT.Text = TotalIntUpto.ToString
                        Else
                            ' Loan falls exactly on a later anniversary: there is no BPI, and the
                            ' due date is the DOC day in that anniversary month.
                            BPddEnd = 0
                            BPmmEnd = 0
                            BPddEnd = 0
                            BPmmEnd = 0

                            olddd = "00"
                            oldMM = "00"
                            oldyyyy = "00"
                            oldCurr = "00/00/0000"
                            olddd = dr2("LMdocdd")
                            oldMM = BPIdueMM.ToString
                            oldyyyy = BPIdueYYYY.ToString
                            If oldMM.Length() < 2 Then
                                oldMM = "0" + oldMM
                            End If

                            oldCurr = dr2("LMdocdd") & "/" & oldMM & "/" & oldyyyy


                        End If
                    Else
                        MsgBox("Incorrect Dates either DOC or Loan Date", MsgBoxStyle.Information, u.strCompany)
                        PolToUpdate = True
                    End If
                End If

                ' Jumping to SkipPol leaves PolToUpdate True, so the write-back block is skipped
                ' for every loan, including those already worked.
                If PolToUpdate Then GoTo SkipPol

                ComboLIDdd.Text = olddd
                ComboLIDmm.Text = oldMM
                ComboLIDyyyy.Text = oldyyyy
                ' The BPI due date as a month count, on the same scale as today's month count
                ' below.
                statBPIduemm = Val(oldMM) + 12 * Val(oldyyyy)

                'calc nonBPI
                Dim dtcal8 As DateTime
                Dim todayMMMM As Integer
                Dim myMM As Double
                Dim nowDD As Integer
                Dim ProvDDcal8 As DateTime
                dtcal8 = Now()
                nowDD = CInt(Val(dtcal8.Day))
                myMM = Val(Now.Month)
                ProvDDcal8 = Now()
                todayMMMM = CInt(myMM + Val(ProvDDcal8.Year()) * 12)
                NonBPIunits = 0
                ' As in the single-policy calculation, the current month is left out until today's
                ' day reaches the due day.
                If nowDD < Val(olddd) Then
                    todayMMMM = todayMMMM - 1
                End If

                NonBPIintPeriod = todayMMMM - statBPIduemm

                If NonBPIintPeriod >= 6 Then
                    NonBPIintPeriod = NonBPIintPeriod - NonBPIintPeriod Mod 6
                    NonBPIunits = NonBPIintPeriod / 6
                    If NonBPIunits <> 0 Then
                        TotUnits = NonBPIunits
                        nonBPIint = 0
                        ' provinterest is reset for each loan here, so each row stores only its
                        ' own compound interest.
                        provinterest = 0
                        ' Like the single-policy calculation, this takes the compound interest
                        ' for the full TotUnits once.
                        nonBPIint = Val(txtLIDLoanAmount.Text) * ((1 + (Val(txtLIDintRATE.Text) / 200)) ^ TotUnits)
                        nonBPIint = nonBPIint - Val(txtLIDLoanAmount.Text)
                        provinterest = provinterest + nonBPIint
                    Else
                        provinterest = 0
                        nonBPIint = 0
                    End If
                Else
                    nonBPIint = 0
                    provinterest = 0
                End If

                ' Rounded to whole units here, where the single-policy display keeps 2 decimals;
                ' this rounded text is what NewInt stores.
                txtLIDinterestAMOUNT.Text = Math.Round(TotalIntUpto + provinterest, 0)

                ' Id holds the policy number and LoanId the loan's own id, the keys of the UPDATE below.
                Id(p) = dr2("LMPolicyNumber")
                LoanId(p) = dr2("LMid")
                ' Today's date, zero-padded, becomes the loan's stored calc date (LMcalDD,
                ' LMcalMM, LMcalYYYY).
                tempNum = Today.Day
                Dim tempDDDD As String = tempNum.ToString
                tempNum = Today.Month
                Dim tempMMMM As String = tempNum.ToString
                tempNum = Today.Year
                Dim tempYYYY As String = tempNum.ToString

                If tempDDDD.Length() < 2 Then
                    tempDDDD = "0" + tempDDDD
                End If
                If tempMMMM.Length() < 2 Then
                    tempMMMM = "0" + tempMMMM
                End If
                CalDD(p) = tempDDDD
                CalMM(p) = tempMMMM
                CalYYYY(p) = tempYYYY


                DocCurr(p) = tempDDDD + "/" + tempMMMM + "/" + tempYYYY

                NewInt(p) = Val(txtLIDinterestAMOUNT.Text)

                ComboLIDdd.Text = olddd
                ComboLIDmm.Text = oldMM
                ComboLIDyyyy.Text = oldyyyy

                ' Moves the BPI due month on by the counted half-years: an odd unit adds 6 months
                ' and each pair adds a year. For example, September with 3 units becomes 9 + 6 =
                ' 15, which wraps to March two years later.
                varYear = NonBPIunits Mod 2

                varPeriod = (NonBPIunits - (NonBPIunits Mod 2)) / 2

                varYear = varYear * 6

                oldMM = Val(oldMM) + varYear

                oldyyyy = Val(oldyyyy) + varPeriod

                If Val(oldMM) > 12 Then

                    oldMM = Val(oldMM) - 12
                    oldyyyy = Val(oldyyyy) + 1
                End If

                If oldMM.Length() < 2 Then
                    oldMM = "0" + oldMM
                End If


                ' The new due-upto day is today's day, cut to 28 in February and to 30 in April,
                ' June, September and November so the stored date is a real day.
                Dim dueDD As String = tempDDDD

                If Val(oldMM) = 2 Then

                    If Val(tempDDDD) > 28 Then
                        dueDD = "28"
                    End If

                End If

                If Val(oldMM) = 4 Or Val(oldMM) = 6 Or Val(oldMM) = 9 Or Val(oldMM) = 11 Then

                    If Val(tempDDDD) > 30 Then
                        dueDD = "30"

                    End If

                End If

                ' The stored due-upto date is the day above with the advanced month and year, in
                ' dd/mm/yyyy form.
                NewDueUpto(p) = dueDD + "/" + oldMM + "/" + oldyyyy

                ' p only advances for rows that reach this point, so the arrays hold exactly the
                ' loans to update.
                p = p + 1

            End While
SkipPol:
            If Not PolToUpdate Then
                Dim x As Integer
                x = 0
                dr2.Close()
                ' The reader is closed first because the UPDATE commands run on the same
                ' connection.
                While x < p
                    sql = "UPDATE LoanMaster "
                    sql = sql + "set LMtotalIntDue=?,"
                    sql = sql + "LMcalDD=?,"
                    sql = sql + "LMcalMM=?,"
                    sql = sql + "LMcalYYYY=?,"
                    sql = sql + "LMdueUptoDDMMYYYY=?"

                    ' Each loan row gets its own values: the loan id tells the loans of one policy apart.
                    sql = sql + " where LMPolicyNumber=? and LMid=? and"
                    sql = sql + " LMLoanAmount > 0 "

                    ' Parameters are added in the order of the "?" marks, as OleDb binds them by
                    ' position; adding them in another order would put values in the wrong
                    ' columns.
                    Dim cmd2 As New OleDbCommand(sql, con)
                    cmd2.Parameters.AddWithValue("@LMtotalIntDue", NewInt(x))
                    cmd2.Parameters.AddWithValue("@LMcalDD", CalDD(x))
                    cmd2.Parameters.AddWithValue("@LMcalMM", CalMM(x))
                    cmd2.Parameters.AddWithValue("@LMcalYYYY", CalYYYY(x))
                    cmd2.Parameters.AddWithValue("@LMdueUptoDDMMYYYY", NewDueUpto(x))
                    cmd2.Parameters.AddWithValue("@LMPolicyNumber", Id(x))
                    cmd2.Parameters.AddWithValue("@LMid", LoanId(x))
                    cmd2.ExecuteNonQuery()
                    x = x + 1
                End While
                con.Close()
                con.Dispose()
                MsgBox("Loan Interest Updated", MsgBoxStyle.Information, u.strCompany)
                ' After the update the grid is reloaded on a new connection with the same column
                ' list as Load, so the indices used by DataGridView1_CellClick still hold.
                Dim conRenew As New OleDbConnection(u.strConnAgent)
                conRenew.Open()
                Dim sqlRen As String = "SELECT LMid as Id, LMPolicyNumber as Pol_No, LMname as Name, LMLoanAmount as LoanAmt, LMlirate as IntRate, LMDDMMYYYY as LoanDate,LMdocDDMMYYYY as DOC,   LMdueuptoDDMMYYYY as Int_Upto, LMtotalIntDue as Int_Amount  "
                sqlRen = sqlRen + "FROM LoanMaster where LMLoanAmount > 0 "
                Dim cmd1 As New OleDbCommand(sqlRen, conRenew)
                Dim dr3 As OleDbDataReader
                dr3 = cmd1.ExecuteReader()
                Dim dt As New DataTable
                dt.Load(dr3)
                DataGridView1.DataSource = dt
                '----------SHOW-POLICY--------------------------------------------------
                dr3.Close()
                conRenew.Close()
                conRenew.Dispose()
                conRenew = Nothing

            End If
        Else
            MsgBox("No Loan Records", MsgBoxStyle.Information, u.strCompany)

        End If

        PolToUpdate = False
    End Sub

    ''' <summary>
    ''' Copies the clicked grid row into the form. The indices 1 to 8 follow the column order of the
    ''' grid queries, and the three date cells are split with the fixed dd/mm/yyyy positions 1–2,
    ''' 4–5 and 7–10.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim PolToUpdate As Boolean = False

        Try
            Dim DocSceen As String = "00/00/0000"

            ComboLIDpolicyNo.Text = DataGridView1.Rows(e.RowIndex).Cells(1).Value.ToString
            txtLIDname.Text = DataGridView1.Rows(e.RowIndex).Cells(2).Value.ToString
            txtLIDLoanAmount.Text = DataGridView1.Rows(e.RowIndex).Cells(3).Value.ToString
            txtLIDintRATE.Text = DataGridView1.Rows(e.RowIndex).Cells(4).Value.ToString


            ' Cell 5 holds the loan date, cell 6 the DOC date and cell 7 the interest-upto date;
            ' the last goes into the calc-date fields.
            DocSceen = DataGridView1.Rows(e.RowIndex).Cells(5).Value.ToString
            txtLIDinterestAMOUNT.Text = DataGridView1.Rows(e.RowIndex).Cells(8).Value.ToString

            ' Mid takes characters 1–2 as the day, 4–5 as the month and 7–10 as the year. This
            ' works only when day and month are stored with two digits.
            ComboLIDdd.Text = Mid(DocSceen, 1, 2).ToString
            ComboLIDmm.Text = Mid(DocSceen, 4, 2).ToString

            ComboLIDyyyy.Text = Mid(DocSceen, 7, 4).ToString
            DocSceen = (DataGridView1.Rows(e.RowIndex).Cells(6).Value.ToString)

            ComboLIDdocDD.Text = Mid(DocSceen, 1, 2).ToString
            ComboLIDdocMM.Text = Mid(DocSceen, 4, 2).ToString
            ComboLIDdocYYYY.Text = Mid(DocSceen, 7, 4).ToString

            DocSceen = (DataGridView1.Rows(e.RowIndex).Cells(7).Value.ToString)
            ComboLIDcalDD.Text = Mid(DocSceen, 1, 2).ToString
            ComboLIDcalMM.Text = Mid(DocSceen, 4, 2).ToString
            ComboLIDcalYYYY.Text = Mid(DocSceen, 7, 4).ToString

        Catch ex As Exception

            ' A header click (RowIndex −1) or a cell whose Value is Nothing throws. The Catch
            ' swallows it, so fields filled before the failure keep their new values and the rest
            ' keep their old ones.
            PolToUpdate = True
        End Try
        PolToUpdate = False
    End Sub

End Class
