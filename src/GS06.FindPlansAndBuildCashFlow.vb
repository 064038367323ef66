' Validates the parent, child and benefit-age inputs and queries the plans table for plans whose
' age and term limits fit, preselecting plan 90 when it qualifies. btnShowPresentatio copies the
' form inputs into the shared Module3.q object and then hands off to btnShowCashFlowNew.
' BuildCashFlow writes one row per policy year, plus a closing maturity row, into GScashflowtable.
' It relies on calBonus, DynamicFAB14 and calLoan to set BonForThisPlan, DynamicFAB and Loanvalue,
' which it reads right after each call. Button1 clears that table and closes the form, and each
' database method opens and closes its own OleDb connection from Module3.q.strConnXLDB.
Partial Public Class GS06
    Inherits System.Windows.Forms.Form

    Private Sub btnFindPlans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPlans.Click

        ' Years from the child's current age to the benefit start age. With child 3, from-age 18
        ' and to-age 22 this gives 15, and the next line gives a 4-year span.
        Dim xChield_age As Integer = Val(txtFromAge.Text) - Val(txtChildAge.Text)
        Dim xNoPolyears As Integer = Val(txtToAge.Text) - Val(txtFromAge.Text)
        Dim xPTA_age As Integer = 0
        ' In that example MinTerm is 15, MaxTerm is 19, and a parent aged 35 gives MaxMatAge 54.
        ' These are set before any validation, and Val turns blank or non-numeric text into 0.
        MinTerm = xChield_age
        MaxTerm = xChield_age + xNoPolyears
        xPTA_age = Val(txtAge.Text)
        MaxMatAge = Val(txtAge.Text) + MaxTerm
        If txtYlyCashReqd.Text = "" Then
            MsgBox("Please enter Yearly Cash Required", 64, Module3.q.strCompany)
            txtYlyCashReqd.Focus()
            Exit Sub
        End If
        ' OrElse stops CDbl from running on text that is not numeric.
        If Not IsNumeric(txtYlyCashReqd.Text) OrElse CDbl(txtYlyCashReqd.Text) < 100000 Then
            MsgBox("Amount required too small for a workout", 64, Module3.q.strCompany)
            txtYlyCashReqd.Focus()
            Exit Sub
        End If
        If txtChildName.Text = "" Then
            MsgBox("Child's Name Blank", 64, Module3.q.strCompany)
            txtChildName.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txtChildAge.Text) Then
            MsgBox("Child's Age Blank/invalid", 64, Module3.q.strCompany)
            txtChildAge.Focus()
            Exit Sub
        End If
        Dim xx As Double
        ' Benefits must start at least 5 years after the child's current age, and the message
        ' shows the earliest allowed start age, so a child of 3 gives 8.
        If xChield_age < 5 Then
            xx = Val(txtChildAge.Text) + 5
            MsgBox("Benefit Starting Age incorrect. Minimum Benefit Start Age should be " & xx.ToString, 64, Module3.q.strCompany)
            txtFromAge.Focus()
            Exit Sub
        End If
        If Val(txtAge.Text) < 18 Or Val(txtAge.Text) > 60 Then

            MsgBox("Parent's Age beyond 18-60 range", 64, Module3.q.strCompany)
            txtAge.Focus()
            Exit Sub
        End If

        Dim xxStr As String
        Dim cnXL As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        Dim rsXL As OleDb.OleDbCommand
        Dim rdXL As OleDb.OleDbDataReader
        If cnXL.State = ConnectionState.Closed Then cnXL.Open()
        ' A plan must accept the parent's age, and its term range must cover both MinTerm and
        ' MaxTerm.
        xxStr = "select * from plans where " _
        & "minAge <= " & Val(txtAge.Text) & "" _
        & "and maxAge >=" & Val(txtAge.Text)
        'filter on minterms
        xxStr = xxStr & " and minterm <=" & MinTerm & "" _
        & " and maxterm >=" & MaxTerm & ""

        rsXL = New OleDb.OleDbCommand(xxStr & " order by planNo", cnXL)
        rdXL = rsXL.ExecuteReader
        ' Only plan 90 is acted on, and only when the maturity age stays below 71; other matching
        ' plans leave ComboPlans unchanged.
        Do While rdXL.Read     'found a plan
            If rdXL.Item("planNo") = 90 And MaxMatAge < 71 Then
                ComboPlans.Text = "90"
            End If

        Loop
        rsXL.Dispose()
        rsXL = Nothing
        cnXL.Close()
        cnXL.Dispose()
        cnXL = Nothing
    End Sub
    Private Sub btnShowPresentatio()

        ' btnShowCashFlowNew works from these Module3.q values, so they must all be set before the
        ' call at the end.
        Module3.q.child_name = txtChildName.Text
        Module3.q.cash_req = txtYlyCashReqd.Text
        Module3.q.toage = txtToAge.Text
        Module3.q.fromage = txtFromAge.Text
        Module3.q.TaxOption = Val(ComboTaxRate.Text) ' 0 -  if nattax

        Module3.q.RPage = Val(txtAge.Text) ' PP
        Module3.q.RPname = txtName.Text
        Module3.q.BirthDate = txtDOB.Text
        Module3.q.RPsurName = txttitle.Text
        Module3.q.IllusDate = ComboDD.Text & "/" & ComboMM.Text & "/" & ComboYYYY.Text

        Module3.q.age_txt = Module3.q.RPage
        Module3.q.Name_txt = Module3.q.RPname
        Module3.q.title_txt = Module3.q.RPsurName
        Module3.q.dob_txt = Module3.q.BirthDate

        btnShowCashFlowNew()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim db As OleDb.OleDbCommand
        Dim cnXL As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        ' Removes every row of GScashflowtable, discarding any illustration written by
        ' BuildCashFlow, before the form closes.
        Dim zSQL As String = "delete from GScashflowtable "
        If cnXL.State = ConnectionState.Closed Then cnXL.Open()
        db = New OleDb.OleDbCommand(zSQL, cnXL)
        db.ExecuteNonQuery()
        db.Dispose()
        db = Nothing
        cnXL.Close()
        cnXL.Dispose()
        cnXL = Nothing
        Me.Close()
    End Sub
    ''' <summary>
    ''' The parameters are untyped and so late-bound Object. The txt-named ones shadow the form
    ''' controls, so txtAge here is the passed value while txtChildAge below still reads the form
    ''' control.
    ''' </summary>
    Private Sub BuildCashFlow(ByVal txttitle, ByVal txtName, ByVal txtDOB, _
            ByVal txtAge, ByVal xplan, ByVal xpolterm, ByVal xsa, ByVal xAccSA, _
            ByVal xAP, ByVal xTaxRate, ByVal xmatamt, ByVal xtrsa, ByVal xloanvalue)


        Dim zSQL As String = ""

        Dim count2 As Integer = 0
        Dim xBCFyear As Integer = 0

        Dim cashFlow As Double
        Dim xOutGo As Double
        Dim xNetOutGo As Double
        Dim xopamt As Long = 0
        Dim xdateofquot As String
        Dim xccc As Double

        ' Quotation date as day/month/year text without zero padding.
        xdateofquot = Now.Day & "/" & Now.Month & "/" & Now.Year

        Dim cnXL As New OleDb.OleDbConnection(Module3.q.strConnXLDB)
        If cnXL.State = ConnectionState.Closed Then cnXL.Open()
        cashFlow = 0
        ' Runs xpolterm + 1 times: passes 1 to xpolterm write yearly rows and the last pass writes
        ' the maturity row, so a 15-year term gives 16 rows.
        Do While count2 < xpolterm + 1
            count2 = count2 + 1      'this will always b 1 than PPT
            xBCFyear = xBCFyear + 1

            zSQL = "insert into GScashflowtable (GS1titlename, GS1name, GS1DOB, GS1age, GS1Planyears,"
            zSQL = zSQL & "GS1CashFlowBeginAge, gs1plancode, gs1polterm, gs1ppt, gs1sa, gs1accsa,"
            zSQL = zSQL & "gs1trsa, gs1nrc, gs1arc, gs1ylyprm,gs1TaxSaved, GS1NetOutgo, gs1matyear, gs1matamt,gs1cashoptionyear,"
            ' The first nine values are title, name, DOB, age rising by one each year, child age
            ' plus count2 - 1, an empty begin age, the plan, and polterm in both the term and ppt
            ' columns; the trailing quote opens gs1sa.
            zSQL = zSQL & "gs1cashoptionamount, gs1dateofquot)values('" & txttitle.ToString.Replace("'", "''") & "','" & _
                txtName.ToString.Replace("'", "''") & "','" & _
                txtDOB.ToString.Replace("'", "''") & "','" & _
                (txtAge + count2 - 1).ToString & "','" & _
                (txtChildAge.Text + count2 - 1).ToString & "','','" & xplan & "','" & _
                xpolterm.ToString & "','" & _
                xpolterm.ToString & "','"

            ' On the last pass cashFlow still holds the amount computed for year xpolterm, because
            ' it is reset only below. That amount goes to ArrivedMatAmount and gs1matamt, and
            ' every other value column stays empty.
            If count2 >= (xpolterm + 1) Then   'PLAN told that period is over

                ArrivedMatAmount = cashFlow
                zSQL = zSQL & "','','','','','','','','','" & cashFlow.ToString & "','','"
                zSQL = zSQL & "','" & xdateofquot & "')"
                GoTo writeBCF
            End If
            cashFlow = 0
            ' calBonus must run first because the next lines read BonForThisPlan.
            calBonus(ComboPlans.Text, count2)
            If count2 <= 14 Then
                ' With sum assured 100000, bonus 40 per thousand and year 5 this gives 100000 + 40
                ' * 100000 / 1000 * 5 = 120000.
                cashFlow = Math.Round(xsa + (BonForThisPlan * xsa) / 1000 * count2)
            Else
                ' From year 15 on, DynamicFAB14 sets DynamicFAB, which adds DynamicFAB per
                ' thousand of sum assured on top.
                DynamicFAB14(count2, xsa)
                cashFlow = Math.Round((xsa + (BonForThisPlan * xsa) / 1000 * count2) + ((DynamicFAB * xsa) / 1000), 0)
            End If

            xOutGo = 0
            xNetOutGo = 0
            If ComboPlans.Text = 88 Then
                xOutGo = cashFlow + xsa
            End If
            If ComboPlans.Text = 133 Then
                xOutGo = cashFlow + xsa + xsa
            End If
            If ComboPlans.Text = 14 Or ComboPlans.Text = 91 Then
                xOutGo = xsa
                If xsa <= 5000000 Then
                    xNetOutGo = xsa + xsa
                Else
                    xNetOutGo = xsa + 5000000
                End If
            End If
            ' These are the outgo values written: sum assured plus xtrsa goes to gs1nrc, and that
            ' plus xAccSA goes to gs1arc.
            xOutGo = xsa + xtrsa
            xNetOutGo = (xsa + xAccSA + xtrsa)
            xmatamt = cashFlow
            xccc = cashFlow + xAccSA

            zSQL = zSQL & xsa.ToString & "','" & xAccSA.ToString & "','" & _
                xtrsa.ToString & "','" & _
                xOutGo.ToString & "','" & _
                xNetOutGo.ToString & "','"

            zSQL = zSQL & xAP.ToString & "','"
            Dim ttxap, ttcof As Double

            ttxap = 0

            If xAP > 100000 Then
                ttxap = 100000
            Else
                ttxap = xAP
            End If
            ttcof = 0
            ' xAP has gone to gs1ylyprm. ttcof stays 0, so gs1TaxSaved is 0 and GS1NetOutgo equals
            ' xAP.
            zSQL = zSQL & ttcof.ToString & "','"
            Dim xxop As Double
            xxop = xAP - ttcof
            zSQL = zSQL & xxop.ToString & "','"
            Dim xLoneTaken As Integer = 0

            ' The 0 lands in gs1matyear, and the next fragment leaves gs1matamt and
            ' gs1cashoptionyear empty.
            zSQL = zSQL & xLoneTaken.ToString & "','"

            zSQL = zSQL & "','','"
            ' calLoan sets Loanvalue, which is written to gs1cashoptionamount.
            calLoan(xplan, xpolterm, xsa, count2, Module3.q.BonusRate)

            zSQL = zSQL & Loanvalue.ToString & "','"
            zSQL = zSQL & xdateofquot & "')"

            ArrivedMatAmount = 0

writeBCF:
            ' A row is written only when bcfwriteswitch is True; otherwise the loop still runs and
            ' ArrivedMatAmount is still set.
            If bcfwriteswitch Then Call New OleDb.OleDbCommand(zSQL, cnXL).ExecuteNonQuery()

        Loop

        cnXL.Close()
        cnXL.Dispose()
        cnXL = Nothing
    End Sub

    Private Sub buildCompositionTable(ByVal zPlanCode, ByVal zsumassured, ByVal zaccsa, ByVal ztrsa, ByVal zYlyPrm, _
                                      ByVal zHlyPrm, ByVal zQlyPrm, ByVal zmlyprm, ByVal zpolterm, ByVal zppt, ByVal zage)
        ' Inserts one row per call. The plan code is quoted with its quotes doubled, while the
        ' other values are concatenated unquoted and so must render as numeric literals.
        Dim zSQL As String
        Dim db As OleDb.OleDbCommand
        zSQL = "insert into plansofferedtablewithTermRider(xplancode, xpolterm, xppt, xsumassured,"
        zSQL = zSQL & "xaccsa, xtrsa, xylyprm, xhlyprm, xqlyprm, xmlysssprm,xage)" &
            "values("
        zSQL = zSQL & "'" & Replace(CStr(zPlanCode), "'", "''") & "',"
        zSQL = zSQL & zpolterm & ","
        zSQL = zSQL & zppt & ","
        zSQL = zSQL & zsumassured & ","
        zSQL = zSQL & zaccsa & ","
        zSQL = zSQL & ztrsa & ","
        zSQL = zSQL & zYlyPrm & ","
        zSQL = zSQL & zHlyPrm & ","
        zSQL = zSQL & zQlyPrm & ","
        zSQL = zSQL & zmlyprm & ","
        zSQL = zSQL & zage & ")"

        Dim cnXL As New OleDb.OleDbConnection(Module3.q.strConnXLDB)

        If cnXL.State = ConnectionState.Closed Then cnXL.Open()
        db = New OleDb.OleDbCommand(zSQL, cnXL)
        db.ExecuteNonQuery()
        db.Dispose()
        db = Nothing
        cnXL.Close()
        cnXL.Dispose()
        cnXL = Nothing
    End Sub

End Class
