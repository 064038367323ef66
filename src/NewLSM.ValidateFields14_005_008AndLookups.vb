' Checks the policy entry form for three plan families and looks up the rate factors used once the
' form passes. Each ValidateFields routine clears DataErrorBit and stops at the first bad field:
' it shows a message, sets the flag and, for some fields, moves focus there, so callers must test
' DataErrorBit after the call. Date boxes are read by fixed positions as day 1–2, month 4–5 and
' year 7–10. Each lookup writes its result into a shared form field (BonuscurrentRate, FABrate,
' svRATE, SVfactorWL, PaidupFactorMB) instead of returning it, and the database lookups store 0
' when no row matches.
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Val turns the text arguments into numbers, and non-numeric text gives 0. The Integer
    ''' conversion rounds, so a term of "12.6" becomes 13. The term goes in as the first index and
    ''' the plan as the second.
    ''' </summary>
    Private Sub FindCurrentBonusRate(ByVal xPlan, ByVal xpolterm, ByVal xppt)
        'finds Latest Bonus Rate of plan
        Dim selectedPlan As Integer = Val(xPlan)
        Dim selectedPolTerm As Integer = Val(xpolterm)
        BonuscurrentRate = m.Bonus2013(selectedPolTerm, selectedPlan)

    End Sub
    ''' <summary>
    ''' Same lookup as FindCurrentBonusRate and writes the same BonuscurrentRate field, so whichever
    ''' of the two runs last sets the rate.
    ''' </summary>
    Private Sub FindCurrentBonusRateMB(ByVal xPlan, ByVal xpolterm, ByVal xppt)
        'finds Latest Bonus Rate of plan
        Dim selectedPlanMB As Integer = Val(xPlan)
        Dim selectedPolTermMB As Integer = Val(xpolterm)
        BonuscurrentRate = m.Bonus2013(selectedPolTermMB, selectedPlanMB)

    End Sub
    ''' <summary>
    ''' Sum assured comes first and term second. A sum assured beyond the Integer range raises
    ''' OverflowException on conversion.
    ''' </summary>
    Private Sub FindFAB(ByVal xSA, ByVal xPolTerm)
        Dim selSA As Integer = Val(xSA)
        Dim PolTerm As Integer = Val(xPolTerm)
        FABrate = m.Fab2007(selSA, PolTerm)

    End Sub
    ''' <summary>
    ''' Uses the FabMoneyBack table but writes the same FABrate field as FindFAB.
    ''' </summary>
    Private Sub FindFABMoneyBack(ByVal xSA, ByVal xPolTerm)
        Dim selSA As Integer = Val(xSA)
        Dim MoneyBackPolTerm As Integer = Val(xPolTerm)
        FABrate = m.FabMoneyBack(selSA, MoneyBackPolTerm)
    End Sub



    Private Sub ValidateFields14()
        DataErrorBit = False
        ' Accepts terms from 5 to 54 only. Blank or non-numeric text gives Val 0 and is rejected
        ' here too.
        If Val(cmbPolTerm.Text) < 5 Or Val(cmbPolTerm.Text) >= 55 Then
            MsgBox("Policy Term incorrect", vbInformation, m.strCompany)
            cmbPolTerm.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        ' The premium term is set equal to the policy term before the remaining checks, so the
        ' copy stays in place even if a later check fails.
        cmbPPT.Text = cmbPolTerm.Text
        If txtSA.Text = "" Then
            MsgBox("Sum Assured Invalid", vbInformation, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
            Exit Sub
        End If

        If Not IsNumeric(txtSA.Text) Then
            MsgBox("Sum Assured Invalid", vbInformation, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        ' Mid returns "" only when the text is shorter than the start position. These checks catch
        ' missing parts of the date, not invalid digits.
        If Mid(DOCdate.Text, 1, 2) = "" Then
            MsgBox("Day of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(DOCdate.Text, 4, 2) = "" Then
            MsgBox("Month of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(DOCdate.Text, 7, 4) <> "" Then
        Else
            MsgBox("year of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        ' The Mid statement overwrites characters in place and never changes the text's length, so
        ' the padded value replaces at most two characters.
        If Mid(DOCdate.Text, 1, 2).Length < 2 Then
            Mid(DOCdate.Text, 1, 2) = "0" + Mid(DOCdate.Text, 1, 2)
        End If
        If Mid(DOCdate.Text, 4, 2).Length < 2 Then
            Mid(DOCdate.Text, 4, 2) = "0" + Mid(DOCdate.Text, 4, 2)
        End If

        ' For the first-unpaid-premium date only the month and year are checked; the day is not
        ' read.
        If Mid(FUPdate.Text, 4, 2) = "" Then
            MsgBox("Month of FUP not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(FUPdate.Text, 7, 4) <> "" Then
        Else
            MsgBox("year of FUP not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(FUPdate.Text, 4, 2).Length < 2 Then
            Mid(FUPdate.Text, 4, 2) = "0" + Mid(FUPdate.Text, 4, 2)
        End If
        ' Mode only has to be non-empty; its value is not checked against a list.
        If ComboMode.Text = "" Then
            MsgBox("Mode incorrect", vbInformation, m.strCompany)
            ComboMode.Focus()
            DataErrorBit = True
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Policy term and premium term must both be numeric here, but no range is enforced on either.
    ''' </summary>
    Private Sub ValidateFields005()
        DataErrorBit = False
        If cmbPolTerm.Text = "" Or Not IsNumeric(cmbPolTerm.Text) Then
            MsgBox("Policy Term Incorrect", vbInformation, m.strCompany)
            cmbPolTerm.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        If cmbPPT.Text = "" Or Not IsNumeric(cmbPPT.Text) Then
            MsgBox("Premium Payment term Incorrect", vbInformation, m.strCompany)
            cmbPPT.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        If txtSA.Text = "" Then
            MsgBox("Sum Assured Invalid", vbInformation, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
            Exit Sub
        End If

        If Not IsNumeric(txtSA.Text) Then
            MsgBox("Sum Assured Invalid", vbInformation, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(DOCdate.Text, 1, 2) = "" Then
            MsgBox("Day of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(DOCdate.Text, 4, 2) = "" Then
            MsgBox("Month of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        ' Day and month are padded only after the year has been confirmed present. A date with a
        ' missing year is rejected before any padding.
        If Mid(DOCdate.Text, 7, 4) <> "" Then
            If Mid(DOCdate.Text, 1, 2).Length < 2 Then
                Mid(DOCdate.Text, 1, 2) = "0" + Mid(DOCdate.Text, 1, 2)
            End If
            If Mid(DOCdate.Text, 4, 2).Length < 2 Then
                Mid(DOCdate.Text, 4, 2) = "0" + Mid(DOCdate.Text, 4, 2)
            End If
        Else
            MsgBox("year of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(FUPdate.Text, 4, 2) = "" Then
            MsgBox("Month of FUP not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        ' Mode is checked only once the FUP year passes, so a missing year is reported before a
        ' missing mode.
        If Mid(FUPdate.Text, 7, 4) <> "" Then
            If Mid(FUPdate.Text, 4, 2).Length < 2 Then
                Mid(FUPdate.Text, 4, 2) = "0" + Mid(FUPdate.Text, 4, 2)
            End If
            If ComboMode.Text = "" Then
                MsgBox("Mode incorrect", vbInformation, m.strCompany)
                ComboMode.Focus()
                DataErrorBit = True
                Exit Sub
            End If
        Else
            MsgBox("year of FUP not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub


        End If
    End Sub
    ''' <summary>
    ''' Checks fewer fields than the other two routines: the FUP date is not checked at all.
    ''' </summary>
    Private Sub ValidateFields008()
        DataErrorBit = False
        If cmbPolTerm.Text = "" Or Not IsNumeric(cmbPolTerm.Text) Then
            MsgBox("Policy Term Incorrect", vbInformation, m.strCompany)
            cmbPolTerm.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        If cmbPPT.Text = "" Or Not IsNumeric(cmbPPT.Text) Then
            MsgBox("Premium Payment term Incorrect", vbInformation, m.strCompany)
            cmbPPT.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        ' Premium term must be exactly 1. Val("1.0") is also 1 and passes.
        If Val(cmbPPT.Text) <> 1 Then
            MsgBox("Premium Payment term Incorrect", vbInformation, m.strCompany)
            cmbPPT.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        If txtSA.Text = "" Then
            MsgBox("Sum Assured Invalid", vbInformation, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
            Exit Sub
        End If

        If Not IsNumeric(txtSA.Text) Then
            MsgBox("Sum Assured Invalid", vbInformation, m.strCompany)
            txtSA.Focus()
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(DOCdate.Text, 1, 2) = "" Then
            MsgBox("Day of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(DOCdate.Text, 4, 2) = "" Then
            MsgBox("Month of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub
        End If
        If Mid(DOCdate.Text, 7, 4) <> "" Then
            If Mid(DOCdate.Text, 1, 2).Length < 2 Then
                Mid(DOCdate.Text, 1, 2) = "0" + Mid(DOCdate.Text, 1, 2)
            End If
            If Mid(DOCdate.Text, 4, 2).Length < 2 Then
                Mid(DOCdate.Text, 4, 2) = "0" + Mid(DOCdate.Text, 4, 2)
            End If
            ' Mode is checked only after the commencement year passes.
            If ComboMode.Text = "" Then
                MsgBox("Mode incorrect", vbInformation, m.strCompany)
                ComboMode.Focus()
                DataErrorBit = True
                Exit Sub
            End If
        Else
            MsgBox("year of commencement not OK", vbInformation, m.strCompany)
            DataErrorBit = True
            Exit Sub


        End If
    End Sub
    Private Sub FindSVrate(ByVal xpolterm, ByVal Durationinyrs)
        Dim xstrSV As String
        Dim DbConnAGENT As System.Data.OleDb.OleDbConnection
        Dim cmdAGENT As System.Data.OleDb.OleDbCommand
        Dim drAGENT As System.Data.OleDb.OleDbDataReader

        ' OleDb binds "?" placeholders by position, not by name, so the term parameter must be
        ' added before the duration parameter.
        xstrSV = "select svvalue from svtable " _
        & " where term =? and duration=?"

        DbConnAGENT = New System.Data.OleDb.OleDbConnection(m.strConnXLDB)
        If DbConnAGENT.State = ConnectionState.Closed Then
            DbConnAGENT.Open()
        End If

        cmdAGENT = New OleDb.OleDbCommand(xstrSV, DbConnAGENT)
        cmdAGENT.Parameters.AddWithValue("@term", Val(xpolterm))
        cmdAGENT.Parameters.AddWithValue("@duration", Val(Durationinyrs))
        drAGENT = cmdAGENT.ExecuteReader()
        ' Only the first returned row is used. When nothing matches, svRATE falls back to 0.
        drAGENT.Read()
        If drAGENT.HasRows Then
            svRATE = drAGENT.Item("svvalue")
        Else
            svRATE = 0
        End If

        DbConnAGENT.Close()
    End Sub
    ''' <summary>
    ''' The age and duration arguments fill the query's age and term placeholders in that order. The
    ''' factor lands in SVfactorWL, with 0 when there is no row.
    ''' </summary>
    Private Sub FindSVrateWL(ByVal agetoday, ByVal DurationInYrs)

        Dim DbConnXL As System.Data.OleDb.OleDbConnection
        Dim cmdXL As System.Data.OleDb.OleDbCommand
        Dim drXL As System.Data.OleDb.OleDbDataReader
        Dim xstr As String

        xstr = "select svfactor from svtableWL " _
        & " where age =? and term=?"



        DbConnXL = New System.Data.OleDb.OleDbConnection(m.strConnXLDB)
        If DbConnXL.State = ConnectionState.Closed Then
            DbConnXL.Open()
        End If

        cmdXL = New OleDb.OleDbCommand(xstr, DbConnXL)
        cmdXL.Parameters.AddWithValue("@age", Val(agetoday))
        cmdXL.Parameters.AddWithValue("@term", Val(DurationInYrs))
        drXL = cmdXL.ExecuteReader()
        drXL.Read()
        If drXL.HasRows Then
            SVfactorWL = drXL.Item("svfactor")
        Else
            SVfactorWL = 0
        End If
        DbConnXL.Close()

        DbConnXL.Dispose()
        DbConnXL = Nothing

    End Sub
    ''' <summary>
    ''' Reads from the agent database (m.strConnAgent), not the rate database. It returns False when
    ''' the policy number has no master row. Otherwise it clears the form, fills it from the record
    ''' and returns True. With no declared return type, the result is a boxed Boolean.
    ''' </summary>
    Private Function FindIfMasterExists(ByVal PolicyNUmber)
        Dim xstrMAST As String
        Dim DbConnAGENT As System.Data.OleDb.OleDbConnection
        Dim cmdAGENT As System.Data.OleDb.OleDbCommand
        Dim drAGENT As System.Data.OleDb.OleDbDataReader


        xstrMAST = "select * from policymaster" &
       " where PMpolicyNumber=?"

        DbConnAGENT = New System.Data.OleDb.OleDbConnection(m.strConnAgent)
        If DbConnAGENT.State = ConnectionState.Closed Then
            DbConnAGENT.Open()
        End If

        cmdAGENT = New OleDb.OleDbCommand(xstrMAST, DbConnAGENT)
        ' Concatenating with "" turns a Nothing argument into an empty string, so the parameter is
        ' always sent as text.
        cmdAGENT.Parameters.AddWithValue("@PolicyNumber", "" & PolicyNUmber)
        drAGENT = cmdAGENT.ExecuteReader()
        drAGENT.Read()

        If Not drAGENT.HasRows Then
            DbConnAGENT.Close()
            DbConnAGENT.Dispose()
            DbConnAGENT = Nothing
            cmdAGENT.Dispose()
            cmdAGENT = Nothing
            Return False
        Else : clearfields()
            ' Stored values are written into the text DOCdate already holds at those positions.
            ' The Mid statement cannot lengthen the text, so a one-character day such as "5"
            ' replaces only the first character.
            Mid(DOCdate.Text, 1, 2) = drAGENT.Item("pmdocdd")
            Mid(DOCdate.Text, 4, 2) = drAGENT.Item("pmdocmm")
            Mid(DOCdate.Text, 7, 4) = drAGENT.Item("pmdocyyyy")
            ComboMode.Text = drAGENT.Item("pmmode")

            ' Only month and year of the FUP date come from the record; the day positions keep
            ' whatever text was there.
            Mid(FUPdate.Text, 4, 2) = drAGENT.Item("pmfupmm")
            Mid(FUPdate.Text, 7, 4) = drAGENT.Item("pmfupyyyy")

            cmbPlanCode.Text = drAGENT.Item("PMPlancode")
            ' Term and premium term are converted to text with ToString so they can be shown in
            ' the combo boxes.
            cmbPolTerm.Text = drAGENT.Item("PmPolicyterm").ToString
            cmbPPT.Text = drAGENT.Item("PmPremiumterm").ToString
            txtSA.Text = drAGENT.Item("PMsumassured")
            ' A one-character month or day is zero-padded after loading, matching the layout the
            ' validators expect.
            If Mid(DOCdate.Text, 4, 2).Length < 2 Then
                Mid(DOCdate.Text, 4, 2) = "0" + Mid(DOCdate.Text, 4, 2)
            End If
            If Mid(DOCdate.Text, 1, 2).Length < 2 Then
                Mid(DOCdate.Text, 1, 2) = "0" + Mid(DOCdate.Text, 1, 2)
            End If

            ' The valuation date is reset to today whenever a master record is loaded.
            TodayDate.Value = Date.Today
            DbConnAGENT.Close()
            DbConnAGENT.Dispose()
            DbConnAGENT = Nothing
            cmdAGENT.Dispose()
            cmdAGENT = Nothing
            Return True
        End If


    End Function

    ''' <summary>
    ''' Looks up the money-back paid-up factor for a plan and duration and stores it in
    ''' PaidupFactorMB, with 0 when there is no row.
    ''' </summary>
    Private Sub FindPaidUpFactorMB(ByVal xplan, ByVal PaidUpDurationMB)
        Dim xstrWL As String
        Dim DbConnWL As System.Data.OleDb.OleDbConnection
        Dim cmdWL As System.Data.OleDb.OleDbCommand
        Dim drWL As System.Data.OleDb.OleDbDataReader

        xstrWL = "select Paidupfactor from PaidUpValuesMoneyBack WHERE planno=?"
        xstrWL = xstrWL & " and duration=?"

        DbConnWL = New System.Data.OleDb.OleDbConnection(m.strConnXLDB)
        If DbConnWL.State = ConnectionState.Closed Then
            DbConnWL.Open()
        End If
        cmdWL = New OleDb.OleDbCommand(xstrWL, DbConnWL)
        ' The plan number is bound as text while the duration is bound as a number, and the
        ' parameters follow the placeholder order.
        cmdWL.Parameters.AddWithValue("@planno", "" & xplan)
        cmdWL.Parameters.AddWithValue("@duration", Val(PaidUpDurationMB))
        drWL = cmdWL.ExecuteReader()
        drWL.Read()
        If Not drWL.HasRows Then

            PaidupFactorMB = 0
        Else
            PaidupFactorMB = drWL.Item("PaidUpFactor")
        End If
        ' The reader is closed before its connection is closed and disposed.
        drWL.Close()
        drWL = Nothing
        cmdWL.Dispose()
        cmdWL = Nothing
        DbConnWL.Close()
        DbConnWL.Dispose()
        DbConnWL = Nothing


    End Sub

End Class
