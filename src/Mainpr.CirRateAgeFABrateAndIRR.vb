' Looks up rates from an OLE DB database, works out ages from date text boxes, and computes an
' IRR, all for the main form. Each lookup reads the form's controls (plan code, term, premium
' term, age, sum assured) and builds its SQL from them. It opens a fresh connection on
' m.strConnXLDB, reads only the first row, and leaves the result in a form field (cirRATE, CIC,
' FABrate, GMArate) or a text box. The CIR lookups read the age from txtNBD, so calculateage must
' fill it first. The parameterless CalIRR turns the premium into a net annual amount and hands it
' to the overload, whose result comes back through IRR and IrrDouble.
Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the term first and the plan code second to m.Bonus2013, then reads m.BonusRate into
    ''' both bonus boxes. CType throws if either argument isn't numeric.
    ''' </summary>
    Private Sub CalBonusRate167(ByVal Plancode, ByVal polterm)
        m.Bonus2013(CType(polterm, Integer), CType(Plancode, Integer))

        txtDBR.Text = m.BonusRate
        txtBonusRate.Text = txtDBR.Text
    End Sub


    ''' <summary>
    ''' Unlike the cirRATE lookups, CIC is not reset, so an age with no row keeps whatever CIC held
    ''' before. Val reads only the leading number, so "35 yrs" looks up age 35.
    ''' </summary>
    Private Sub calCIcharge(ByVal xage)
        Dim sql8 As String = "select CIRrate from CIrates193 where CIRage = ?"
        Dim cmd8 As OleDbCommand
        Dim Cn8 As OleDbConnection
        Dim RdrCom8 As OleDbDataReader

        Cn8 = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Open Then Cn8.Close()
        Cn8.Open()
        cmd8 = New OleDbCommand(sql8, Cn8)
        cmd8.Parameters.AddWithValue("@CIRage", Val(xage))
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        ' HasRows reports whether the result has any row at all, whatever Read returned.
        If (RdrCom8.HasRows) Then
            CIC = RdrCom8("CIRrate")
        End If
        RdrCom8.Close() : RdrCom8 = Nothing : Cn8.Close() : Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing

    End Sub

    ''' <summary>
    ''' Plan 48 filters on the premium term from ComboPPT, and every other plan uses premterm 100.
    ''' Example: age 35, term 20, not plan 48 gives "select Rate from CIrates where  age =35 and
    ''' term=20 and premterm= 100". Math.Round rounds halves to even, so a term of 20.5 becomes 20.
    ''' </summary>
    Private Sub calcirRate()


        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        Dim PPT As Integer = 100
        Dim EntryAge As Integer = Math.Round(Val(txtNBD.Text))

        If Val(txtPlanCode.Text) = 48 Then PPT = Math.Round(Val(ComboPPT.Text))

        Dim sql8 As String = ""
        If Val(txtPlanCode.Text) <> 48 Then
            Dim args1(4) As String
            args1(0) = "select Rate from CIrates where  age ="
            args1(1) = EntryAge
            args1(2) = " and term="
            args1(3) = PolTerm
            args1(4) = " and premterm= 100"
            sql8 = String.Concat(args1)
        Else
            Dim args1(5) As String
            args1(0) = "select Rate from CIrates where  age ="
            args1(1) = EntryAge
            args1(2) = " and term="
            args1(3) = PolTerm
            args1(4) = " and premterm="
            args1(5) = PPT
            sql8 = String.Concat(args1)
        End If
        Dim Cn8 As OleDbConnection
        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader

        Cn8 = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Open Then Cn8.Close()
        Cn8.Open()
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        ' Zeroing first means a missing row yields 0 rather than the rate left by an earlier
        ' lookup.
        cirRATE = 0

        If RdrCom8.HasRows Then
            cirRATE = RdrCom8("rate")
        End If

        Cn8.Close() : Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing

    End Sub

    ''' <summary>
    ''' A premium term of 1 reads CIrates and any other reads CIRrates162, with the same
    ''' age/term/premterm filter. Example: term 15, PPT 1 queries CIrates with premterm=1.
    ''' </summary>
    Private Sub calcirRate162()
        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        Dim PPT As Integer = Math.Round(Val(ComboPPT.Text))
        Dim EntryAge As Integer = Math.Round(Val(txtNBD.Text))

        Dim sql8 As String = ""

        If PPT <> 1 Then
            Dim args1(5) As String
            args1(0) = "select Rate from CIRrates162 where  age ="
            args1(1) = EntryAge
            args1(2) = " and term="
            args1(3) = PolTerm
            args1(4) = " and premterm="
            args1(5) = PPT
            sql8 = String.Concat(args1)
        Else
            Dim args1(5) As String
            args1(0) = "select Rate from CIrates where  age ="
            args1(1) = EntryAge
            args1(2) = " and term="
            args1(3) = PolTerm
            args1(4) = " and premterm="
            args1(5) = PPT
            sql8 = String.Concat(args1)
        End If
        Dim Cn8 As OleDbConnection
        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader

        Cn8 = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Open Then Cn8.Close()
        Cn8.Open()
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        cirRATE = 0

        If RdrCom8.HasRows Then
            cirRATE = RdrCom8("rate")
        End If

        Cn8.Close() : Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing

    End Sub
    ''' <summary>
    ''' When the premium term equals the policy term, it is swapped for 100 before querying CIrates.
    ''' Example: term 15, PPT 15 queries premterm=100, while PPT 10 queries premterm=10.
    ''' </summary>
    Private Sub calcirRate168()
        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        Dim PPT As Integer = Math.Round(Val(ComboPPT.Text))
        Dim EntryAge As Integer = Math.Round(Val(txtNBD.Text))

        Dim sql8 As String = ""

        If PolTerm = PPT Then PPT = 100
        Dim args1(5) As String
        args1(0) = "select Rate from CIrates where  age ="
        args1(1) = EntryAge
        args1(2) = " and term="
        args1(3) = PolTerm
        args1(4) = " and premterm="
        args1(5) = PPT
        sql8 = String.Concat(args1)
        Dim Cn8 As OleDbConnection
        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader

        Cn8 = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Open Then Cn8.Close()
        Cn8.Open()
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        cirRATE = 0

        If RdrCom8.HasRows Then
            cirRATE = RdrCom8("rate")
        End If

        Cn8.Close() : Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing

    End Sub

    ''' <summary>
    ''' If the term equals the PPT, this reads CIrates with premterm 100. Otherwise a PPT of 6 or 1
    ''' reads Cirrate178, filtering the term against accumulationperiod. Any other PPT leaves sql8
    ''' empty.
    ''' </summary>
    Private Sub calcirRate178()
        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        Dim PPT As Integer = Math.Round(Val(ComboPPT.Text))
        Dim EntryAge As Integer = Math.Round(Val(txtNBD.Text))

        Dim sql8 As String = ""

        If PolTerm = PPT Then
            Dim args1(4) As String
            args1(0) = "select Rate from CIrates where  age ="
            args1(1) = EntryAge
            args1(2) = " and term="
            args1(3) = PolTerm
            args1(4) = " and premterm= 100"
            sql8 = String.Concat(args1)
        Else
            If PPT = 6 Then
                Dim args1(4) As String
                args1(0) = "select Rate from Cirrate178 where  age ="
                args1(1) = EntryAge
                args1(2) = " and accumulationperiod="
                args1(3) = PolTerm
                args1(4) = " and premterm= 6"
                sql8 = String.Concat(args1)
            ElseIf PPT = 1 Then
                Dim args1(4) As String
                args1(0) = "select Rate from Cirrate178 where  age ="
                args1(1) = EntryAge
                args1(2) = " and accumulationperiod="
                args1(3) = PolTerm
                args1(4) = " and premterm= 1"
                sql8 = String.Concat(args1)
            End If
        End If
        Dim Cn8 As OleDbConnection
        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader

        Cn8 = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Open Then Cn8.Close()
        Cn8.Open()
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        cirRATE = 0

        If RdrCom8.HasRows Then
            cirRATE = RdrCom8("rate")
        End If

        Cn8.Close() : Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing

    End Sub

    Private Sub calcirRate807()
        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        Dim PPT As Integer = Math.Round(Val(ComboPPT.Text))
        Dim EntryAge As Integer = Math.Round(Val(txtNBD.Text))

        If Val(txtPlanCode.Text) = 807 Then PPT = Math.Round(Val(ComboPPT.Text))
        Dim sql8 As String = ""
        ' This compares the unrounded Val values, while the query uses the rounded PolTerm and
        ' PPT.
        If Val(ComboPolTerm.Text) = Val(ComboPPT.Text) Then
            Dim args1(4) As String
            args1(0) = "select Rate from CIrates where  age ="
            args1(1) = EntryAge
            args1(2) = " and term="
            args1(3) = PolTerm
            args1(4) = " and premterm= 100"
            sql8 = String.Concat(args1)
        Else
            Dim args1(5) As String
            args1(0) = "select Rate from CIrates where  age ="
            args1(1) = EntryAge
            args1(2) = " and term="
            args1(3) = PolTerm
            args1(4) = " and premterm="
            args1(5) = PPT
            sql8 = String.Concat(args1)
        End If


        Dim Cn8 As OleDbConnection
        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader

        Cn8 = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Open Then Cn8.Close()
        Cn8.Open()
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        cirRATE = 0

        If RdrCom8.HasRows Then
            cirRATE = RdrCom8("rate")
        End If

        Cn8.Close() : Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing

    End Sub
    ''' <summary>
    ''' Expects dd?mm?yyyy at fixed positions (characters 1–2, 4–5, 7–10), and CInt throws on
    ''' non-digits there. A month is borrowed as 30 days. Example: DOB 15/08/1980, DOC 10/03/2015
    ''' gives day 40−15 (month 2), then month 14−8=6 (year 2014), so year 34. txtLBD is 34, and
    ''' since month 6 &gt; 5, txtNBD is 35.
    ''' </summary>
    Private Sub calculateage()
        Dim dyb As Integer, mb As Integer, yb As Integer
        dyb = CInt(Mid(txtDOB.Text, 1, 2))
        mb = CInt(Mid(txtDOB.Text, 4, 2))
        yb = CInt(Mid(txtDOB.Text, 7, 4))

        Dim dyt As Integer, mt As Integer, yt As Integer
        dyt = CInt(Mid(txtDOC.Text, 1, 2))
        mt = CInt(Mid(txtDOC.Text, 4, 2))
        yt = CInt(Mid(txtDOC.Text, 7, 4))

        Dim days As Integer = 0
        Dim month As Integer = 0
        Dim year As Integer = 0
        Dim totmonth As Double

        If dyt < dyb Then
            dyt = dyt + 30
            mt = mt - 1
        End If

        days = dyt - dyb

        If mt < mb Then
            mt = mt + 12
            yt = yt - 1
        End If
        month = mt - mb

        year = yt - yb

        txtLBD.Text = CStr(year)

        If month <= 5 Then
            txtNBD.Text = CStr(year)
        Else
            totmonth = Val(year) + 1
            txtNBD.Text = CStr(totmonth)
        End If

        ' The nearer-birthday age is used only when both ages are at least 19. With LBD 18 and NBD
        ' 19, the entry age is 18.
        If Val(txtNBD.Text) >= 19 And Val(txtLBD.Text) >= 19 Then
            txtEntryAge.Text = Val(txtNBD.Text)
        Else
            txtEntryAge.Text = Val(txtLBD.Text)
        End If

    End Sub

    ''' <summary>
    ''' Same arithmetic on txtDOB2, but the second life's entry age is always the nearer-birthday
    ''' age, with no 19 threshold.
    ''' </summary>
    Private Sub calculateage2()
        Dim dyb As Integer, mb As Integer, yb As Integer
        dyb = CInt(Mid(txtDOB2.Text, 1, 2))
        mb = CInt(Mid(txtDOB2.Text, 4, 2))
        yb = CInt(Mid(txtDOB2.Text, 7, 4))

        Dim dyt As Integer, mt As Integer, yt As Integer
        dyt = CInt(Mid(txtDOC.Text, 1, 2))
        mt = CInt(Mid(txtDOC.Text, 4, 2))
        yt = CInt(Mid(txtDOC.Text, 7, 4))

        Dim days As Integer = 0
        Dim month As Integer = 0
        Dim year As Integer = 0
        Dim totmonth As Double

        If dyt < dyb Then
            dyt = dyt + 30
            mt = mt - 1
        End If

        days = dyt - dyb

        If mt < mb Then
            mt = mt + 12
            yt = yt - 1
        End If
        month = mt - mb

        year = yt - yb

        txtLBD2.Text = CStr(year)

        If month <= 5 Then
            txtNBD2.Text = CStr(year)
            txtEntryAge2.Text = Val(txtNBD2.Text)
        Else
            totmonth = Val(year) + 1
            txtNBD2.Text = CStr(totmonth)
            txtEntryAge2.Text = Val(txtNBD2.Text)
        End If

    End Sub

    Private Sub CalculateFABrate()
        Dim sql8 As String
        ' These codes are compared as exact text, so " 162" falls through to the lookup. The early
        ' exits zero FABrate but leave txtFABrate unchanged.
        If txtPlanCode.Text = "162" Then
            FABrate = 0
            Exit Sub
        End If
        If txtPlanCode.Text = "167" Then
            FABrate = 0
            Exit Sub
        End If
        If txtPlanCode.Text = "168" Then
            FABrate = 0
            Exit Sub
        End If
        If txtPlanCode.Text = "186" Then
            FABrate = 0
            Exit Sub
        End If
        Dim SumAssured As Double = Val(txtSA.Text)
        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        ' Terms above 40 use the 40 row. Example: term 45 and SA 500000 give "polterm =40 and
        ' safrom <=500000 and sato >=500000".
        If PolTerm > 40 Then PolTerm = 40
        Dim args1(5) As String
        args1(0) = "select FAB from FAB_Sach_2007 where polterm ="
        args1(1) = PolTerm
        args1(2) = " and safrom <="
        ' SumAssured is concatenated as Double text. Both bounds are inclusive, so an SA equal to
        ' one band's sato and the next band's safrom matches two rows, and the first one read
        ' wins.
        args1(3) = SumAssured
        args1(4) = " and sato >="
        args1(5) = SumAssured
        sql8 = String.Concat(args1)
        Dim Cn8 As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Closed Then Cn8.Open()

        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        FABrate = 0
        If RdrCom8.HasRows Then
            FABrate = RdrCom8("FAB")
        End If

        txtFABrate.Text = FABrate

        Cn8.Close()
        Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing
    End Sub

    ''' <summary>
    ''' Same inclusive SA banding and 40-year cap as CalculateFABrate, but against FABmoneyback's
    ''' term column and with no plan-code exits.
    ''' </summary>
    Private Sub calculateFABrateMoneyBack()

        Dim SumAssured As Double = Val(txtSA.Text)
        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        If PolTerm > 40 Then PolTerm = 40
        Dim args1(5) As String
        args1(0) = "select FAB from FABmoneyback where term ="
        args1(1) = PolTerm
        args1(2) = " and safrom <="
        args1(3) = SumAssured
        args1(4) = " and sato >="
        args1(5) = SumAssured
        Dim sql8 As String = String.Concat(args1)
        Dim Cn8 As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Closed Then Cn8.Open()

        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        FABrate = 0
        If RdrCom8.HasRows Then
            FABrate = RdrCom8("FAB")
        End If

        txtFABrate.Text = FABrate

        Cn8.Close()
        Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing
    End Sub

    ''' <summary>
    ''' Same banding and cap again, reading FABJeevanSurabhi.
    ''' </summary>
    Private Sub calculateFABrateSurabhi()

        Dim SumAssured As Double = Val(txtSA.Text)
        Dim PolTerm As Integer = Math.Round(Val(ComboPolTerm.Text))
        If PolTerm > 40 Then PolTerm = 40
        Dim args1(5) As String
        args1(0) = "select FAB from FABJeevanSurabhi where term ="
        args1(1) = PolTerm
        args1(2) = " and safrom <="
        args1(3) = SumAssured
        args1(4) = " and sato >="
        args1(5) = SumAssured
        Dim sql8 As String = String.Concat(args1)
        Dim Cn8 As OleDbConnection = New OleDbConnection(m.strConnXLDB)
        If Cn8.State = ConnectionState.Closed Then Cn8.Open()

        Dim cmd8 As OleDbCommand
        Dim RdrCom8 As OleDbDataReader
        cmd8 = New OleDbCommand(sql8, Cn8)
        RdrCom8 = cmd8.ExecuteReader()
        RdrCom8.Read()
        FABrate = 0
        If RdrCom8.HasRows Then
            FABrate = RdrCom8("FAB")
        End If

        txtFABrate.Text = FABrate

        Cn8.Close()
        Cn8.Dispose() : Cn8 = Nothing : cmd8.Dispose() : cmd8 = Nothing
    End Sub
    ''' <summary>
    ''' Builds a key from age then term, each zero-padded to two digits. Example: age 7, term 15
    ''' gives "0715", which Val turns into 715 for q.GetJSMatV. Values of three digits lengthen the
    ''' key rather than being cut.
    ''' </summary>
    Private Sub CalculateGuaranteedMatAmount(ByVal EntryAge, ByVal polterm)
        Dim convert1, convert2 As String
        convert1 = EntryAge.ToString()
        convert2 = polterm.ToString()
        If (convert1.Length < 2) Then
            convert1 = "0" & convert1
        End If
        If (convert2.Length < 2) Then
            convert2 = "0" & convert2
        End If
        Dim age = convert1 & convert2
        q.GetJSMatV(Val(age))
        GMArate = q.NewSystemJSMatV

    End Sub

    ''' <summary>
    ''' The mode comes from the first letter: Y and S give 1, H gives 2, Q gives 4, M gives 12. Any
    ''' other letter leaves mode 0, so AP is 0 and no IRR is computed.
    ''' </summary>
    Private Sub CalIRR()
        Dim AP As Double = 0, mode As Integer = 0

        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            mode = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            mode = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            mode = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            mode = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            mode = 12
        End If
        AP = Val(txtPrm.Text) * mode
        Dim apval As Double = AP
        ' Tax is computed on at most 100000 of premium. The rate becomes 0 when ten annual
        ' premiums exceed the sum assured.
        If apval > 100000 Then
            apval = 100000
        End If
        Dim TaxRate As Double = Val(cmbTXR03.Text)
        If AP * 10 > Val(txtSA.Text) Then TaxRate = 0
        ' Example: premium 5000 quarterly gives AP 20000. With SA 250000 and a 10% rate, 200000 ≤
        ' 250000, so tax is 2000 and the overload gets 18000.
        Dim tax As Double = Math.Round((apval * TaxRate) / 100)

        AP = AP - tax

        If Val(txtMatAmt.Text) > 0 Then
            If AP > 0 Then
                CalIRR(Val(ComboPolTerm.Text), AP, Val(txtMatAmt.Text))
                txtIRR.Text = IRR
                CBirr.CheckState = CheckState.Checked
            End If

        End If

    End Sub

    ''' <summary>
    ''' Puts the annual amount in vals(0) to vals(PolTerm−1) and minus the maturity amount in
    ''' vals(PolTerm). The arrays run to index 101, so PolTerm must not exceed 101.
    ''' </summary>
    Private Sub CalIRR(ByVal PolTerm, ByVal AP, ByVal MatAmt)

        ReDim safeHeaven(101), vals(101)

        Dim i As Integer
        Dim LP As Short, LbP As Short = 0
        Dim n As Short, IRR03 As Double = 0, col1 As Short = 0
        Dim solR As Double = 0, Rper As Double = 0
        Dim Ntm2 As Double = 0
        Dim j As Short = 0
        Dim X As Integer
        i = PolTerm - 1
        For X = 0 To i
            vals(X) = AP
        Next X

        vals(PolTerm) = 0 - MatAmt

        LP = 0
        ' Scans indices 1–100 for the last non-zero entry. With a positive maturity, that is
        ' PolTerm.
        Do While LP < 100
            LP = LP + 1
            If vals(LP) = 0 Then
            Else
                LbP = LP
            End If
        Loop

        col1 = 1
        IRR03 = 0
        Rper = 1
        ' Each trial below accumulates into vals in place. DoSave is called once here, before any
        ' trial, and BringFromHeaven before each retry.
        DoSave()

        Dim S As String = ""

        ' The trial rate rises by Rper, starting at 1. A trial rolls each slot forward at (1+r)
        ' into the next, so vals(LbP) ends as the compounded premiums minus the maturity. A
        ' positive end steps back and divides the step by 10. The sixth such overshoot exits, so
        ' the result is the largest tried rate, to five decimals, that still leaves the balance
        ' negative.
        Do While col1 = 1
            IRR03 = IRR03 + Rper
            solR = 0
            n = -1
            Do While n < (LbP - 0)
                n = n + 1
                Ntm2 = (vals(n) * (1 + (IRR03 / 100)))
                vals(n + 1) = vals(n + 1) + Ntm2

            Loop

            If vals(LbP) <> 0 Then
                If vals(LbP) >= 0 Then
                    IRR03 = IRR03 - Rper
                    Rper = Rper / 10
                    j = j + 1

                End If
                If j <= 5 Then
                    BringFromHeaven()
                Else
                    ' Str puts a leading space before a positive number, and Mid keeps six
                    ' characters. Example: 6.12345 becomes " 6.12345", then " 6.123", then " 6.123
                    ' %".
                    S = Str(IRR03)
                    IRR = Mid(S, 1, 6) & " %"
                    IrrDouble = IRR03
                    CBirr.CheckState = CheckState.Checked
                    Exit Sub
                End If
            Else
                ' An exact zero balance leaves through here with no space before "%", and it
                ' sets IrrDouble and CBirr as above.
                S = Str(IRR03)
                IRR = Mid(S, 1, 6) & "%"
                IrrDouble = IRR03
                CBirr.CheckState = CheckState.Checked
                Exit Sub
            End If

        Loop

    End Sub

End Class
