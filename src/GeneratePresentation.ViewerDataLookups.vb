' Reads saved presentation inputs and rate tables from the OleDb database at m.strConnXLDB into
' form fields and shared fields on m that the presentation viewer uses. Each routine opens its own
' connection, runs one query whose ? placeholders are bound by position, reads the first row (or,
' for the rate scan, every row) and closes the connection. The main loader copies one
' InputToPresentation record into per-mode premium fields, applies plan-code overrides and derives
' mode totals. Other routines fetch the IRR and plan code, the highest assumed rates, a mortality
' rate by age and the linked combo serial number.
Imports System.Math
Imports System.Drawing.Color
Imports System.Data.OleDb

Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub GetAllDataForViewer(ByVal ypsrno1, ByVal ypsrno2, ByVal ycsrno)
        Dim returnstring As String = ""
        ' OleDb ignores the parameter names, so the three values must be added in the same order
        ' as the ? marks: psrno1, psrno2, csrno.
        returnstring = "select * from InputtoPresentation where psrno1=? and psrno2=? and csrno=?"
        Dim conn As OleDbConnection = New Data.OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim foundrecordcommand As OleDbCommand = New OleDb.OleDbCommand(returnstring, conn)
        Try
        foundrecordcommand.Parameters.AddWithValue("@psrno1", ypsrno1)
        foundrecordcommand.Parameters.AddWithValue("@psrno2", ypsrno2)
        foundrecordcommand.Parameters.AddWithValue("@csrno", ycsrno)
        Dim FoundRecord As OleDbDataReader = foundrecordcommand.ExecuteReader
        ' The result of Read is not checked, so if no record matches, the first Item access throws
        ' and the Finally block still closes the connection.
        FoundRecord.Read()
        IfFABincluded = FoundRecord.Item("fabincludedbit")
        xName = FoundRecord.Item("nametitle") & " " & FoundRecord.Item("name")
        xDepName = FoundRecord.Item("SecondlaNametitle") & " " & FoundRecord.Item("secondLAName")
        SecondLANametitle = FoundRecord.Item("SecondlaNametitle")
        SecondLaName = FoundRecord.Item("secondLAName")
        xAge = FoundRecord.Item("EntryAge")
        xDepAge = FoundRecord.Item("SecondLAage")
        xSA = FoundRecord.Item("BaseSumAssured")
        XMode = FoundRecord.Item("PremiumMode")
        xPolterm = FoundRecord.Item("Policyterm")
        xPPT = FoundRecord.Item("PremiumTerm")
        txtpptyrs = FoundRecord.Item("premiumterm")
        xABsa = FoundRecord.Item("AccSumAssured")
        xTRSA = FoundRecord.Item("TermSumAssured")
        xCIRsa = FoundRecord.Item("CIRSumAssured")
        xTaxRate = m.TaxSlabSaved
        xYlyPrmBase = FoundRecord.Item("BaseYlyPremium")
        xYlyPrmAcc = FoundRecord.Item("AccYlyPremium")
        xYlyPrmTR = FoundRecord.Item("TRYlyPremium")
        xYlyPrmCIR = FoundRecord.Item("CIRYlyPremium")
        ' The yearly waiver premium is the sum of the CIR waiver column and the child waiver
        ' column.
        xYlyPrmPWB = FoundRecord.Item("CIRPWBYlyPremium") + FoundRecord.Item("CHLDpwbYlypremium")
        ' For plan 186 the half-yearly base takes the quarterly base column and the half-yearly
        ' riders are zero. A record with BaseqlyPremium 2500 therefore gives xHlyPrmBase 2500 and
        ' xTotalHlyPrm 2500.
        If Not FoundRecord.Item("PlanCode") = "186" Then
            xHlyPrmBase = FoundRecord.Item("BasehlyPremium")
            xHlyPrmAcc = FoundRecord.Item("AcchlyPremium")
            xHlyPrmTR = FoundRecord.Item("TRhlyPremium")
            xHlyPrmCIR = FoundRecord.Item("CIRhlyPremium")
            xHlyPrmPWB = FoundRecord.Item("CIRPWBhlyPremium") + FoundRecord.Item("CHLDpwbHlypremium")
        Else
            xHlyPrmBase = FoundRecord.Item("BaseqlyPremium")
            xHlyPrmAcc = 0
            xHlyPrmTR = 0
            xHlyPrmCIR = 0
            xHlyPrmPWB = 0
        End If
        ' For plan 186 the quarterly, monthly and single fields are not assigned here, so they
        ' keep whatever values they held before this call.
        If FoundRecord.Item("PlanCode") <> "186" Then
            xQlyPrmBase = FoundRecord.Item("BaseqlyPremium")
            xQlyPrmAcc = FoundRecord.Item("AccqlyPremium")
            xQlyPrmTR = FoundRecord.Item("TRqlyPremium")
            xQlyPrmCIR = FoundRecord.Item("CIRqlyPremium")
            xQlyPrmPWB = FoundRecord.Item("CIRPWBqlyPremium") + FoundRecord.Item("CHLDpwbQlypremium")
            xMlyPrmBase = FoundRecord.Item("BaseMlyECSPremium")
            xMlyPrmAcc = FoundRecord.Item("AccMlyECSPremium")
            xMlyPrmTR = FoundRecord.Item("TRMlyECSPremium")
            xMlyPrmCIR = FoundRecord.Item("CIRMlyECSPremium")
            xMlyPrmPWB = FoundRecord.Item("CIRPWBMlyECSPremium")
            xMlyORDBase = FoundRecord.Item("BaseMlyORDPremium")
            xMlyORDAcc = FoundRecord.Item("AccMlyORDPremium")
            xMlyORDTR = FoundRecord.Item("TRMlyORDPremium")
            xMlyORDCIR = FoundRecord.Item("CIRMlyORDPremium")
            xMlyORDPWB = FoundRecord.Item("CIRPWBMlyORDPremium")
            xSinglePrmBase = FoundRecord.Item("BaseSinglePremium")
            xSinglePrmAcc = FoundRecord.Item("AccSinglePremium")
            xSinglePrmTR = FoundRecord.Item("TRSinglePremium")
            xSinglePrmCIR = FoundRecord.Item("CIRSinglePremium")
        End If
        ' Plan 913 zeroes the accident rider for the yearly, half-yearly and quarterly modes
        ' before the totals are formed, because its Acc columns carry other values that are read
        ' near the end.
        If FoundRecord.Item("PLANCODE") = "913" Then
            xYlyPrmAcc = 0
            xHlyPrmAcc = 0
            xQlyPrmAcc = 0
        End If

        ' Each mode total is base plus accident, term, CIR and waiver. For example, 10000 + 500 +
        ' 0 + 0 + 200 gives 10700.
        xTotalYlyPrm = xYlyPrmBase + xYlyPrmAcc + xYlyPrmTR + xYlyPrmCIR + xYlyPrmPWB
        xTotalHlyPrm = xHlyPrmBase + xHlyPrmAcc + xHlyPrmTR + xHlyPrmCIR + xHlyPrmPWB
        xTotalQlyPrm = xQlyPrmBase + xQlyPrmAcc + xQlyPrmTR + xQlyPrmCIR + xQlyPrmPWB
        xTotalMlyECSprm = xMlyPrmBase + xMlyPrmAcc + xMlyPrmTR + xMlyPrmCIR + xMlyPrmPWB
        xTotalMlyORDPrm = xMlyORDBase + xMlyORDAcc + xMlyORDTR + xMlyORDCIR + xMlyORDPWB
        ' The single-premium total has no waiver part. It is recomputed from the record a few
        ' lines below.
        xTotalSinglePrm = xSinglePrmBase + xSinglePrmAcc + xSinglePrmTR + xSinglePrmCIR

        xFundType = FoundRecord.Item("ULIPfundTYPE")
        ' The fund growth rate and the projected value both come from the ProjectedLA column.
        xFundGrowthRate = FoundRecord.Item("ProjectedLA")
        xprojectedLA = FoundRecord.Item("ProjectedLA")
        xSPBase = FoundRecord.Item("BaseSinglePremium")
        xSPAcc = FoundRecord.Item("AccSinglePremium")
        xSPTR = FoundRecord.Item("TRSinglePremium")
        xSPCIR = FoundRecord.Item("CIRSinglePremium")
        ' This overwrites the earlier single total with values taken directly from this record,
        ' which also covers plan 186, where the single fields were not read above.
        xTotalSinglePrm = xSPBase + xSPAcc + xSPTR + xSPCIR
        ' Plan 102 replaces each waiver field with the child waiver column alone. This happens
        ' after the totals, so those totals still include the CIR waiver amount.
        If FoundRecord.Item("Plancode") = "102" Then
            xYlyPrmPWB = FoundRecord.Item("CHLDPWBYlyPremium")
            xHlyPrmPWB = FoundRecord.Item("CHLDPWBhlyPremium")
            xQlyPrmPWB = FoundRecord.Item("CHLDPWBqlyPremium")
            xMlyPrmPWB = FoundRecord.Item("CHLDPWBMlyECSPremium")
        End If

        ' The plan code is accepted both with and without a leading zero.
        If FoundRecord.Item("Plancode") = "89" Or FoundRecord.Item("PlanCOde") = "089" Then
            SecondLANametitle = FoundRecord.Item("secondLAnametitle")
            SecondLaName = FoundRecord.Item("secondLAname")
        End If
        ' Pension plans 810 and 812 also load purchase price, pension mode, amount and type.
        If FoundRecord.Item("Plancode") = "810" Or FoundRecord.Item("Plancode") = "812" Then
            xSinglePremium = FoundRecord.Item("PensionPurchasePrice")
            xAnnuityMode = FoundRecord.Item("PensionMode")
            xAnnuityAmount = FoundRecord.Item("PensionAmount")
            xAnnuityType = FoundRecord.Item("PensionType")
        End If
        ' For plan 913, the maturity amount and LA value are stored in the accident quarterly and
        ' yearly columns.
        If FoundRecord.Item("Plancode") = "913" Then
            MatAmt913 = FoundRecord.Item("AccQlyPremium")
            LA913 = FoundRecord.Item("AccYlyPremium")
        End If
        GotIRR = FoundRecord.Item("IRR")

        Finally
        ' The Finally block releases the connection and command whether the reads succeed or
        ' throw.
        conn.Close()
        conn.Dispose()
        conn = Nothing
        foundrecordcommand.Dispose()
        foundrecordcommand = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Scans every cashflowsheet row and keeps the largest bonus, FAB and LA rate, then publishes
    ''' them on m. Because each maximum starts at 0, an empty table or all-negative rates give 0.
    ''' For example, bonus rates of 4 and 6 give m.AssumedBonusRate 6.
    ''' </summary>
    Private Sub GetAssumedBonusRate()
        Dim conn As OleDbConnection
        Dim foundrecordcommand As OleDbCommand
        Dim foundRecord As OleDbDataReader
        GotBonusRate = 0
        GotFABRate = 0
        GotLArate = 0
        Dim Scripts As String = "select * from cashflowsheet "
        conn = New Data.OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        foundrecordcommand = New OleDb.OleDbCommand(Scripts, conn)
        foundRecord = foundrecordcommand.ExecuteReader

        ' A column's value replaces the running maximum only when it is strictly greater.
        While foundRecord.Read
            If foundRecord.Item("xbonusrate") > GotBonusRate Then GotBonusRate = foundRecord.Item("xbonusrate")
            If foundRecord.Item("xfabrate") > GotFABRate Then GotFABRate = foundRecord.Item("xfabrate")
            If foundRecord.Item("xlaRate") > GotLArate Then GotLArate = foundRecord.Item("xlarate")
        End While
        conn.Close()
        conn.Dispose()
        conn = Nothing
        foundrecordcommand.Dispose()
        foundrecordcommand = Nothing
        ' The results are copied to m only after the scan finishes, so m.Assumed* change only if
        ' the query and the full read succeed.
        m.AssumedBonusRate = GotBonusRate
        m.AssumedFAB = GotFABRate
        m.AssumedLA = GotLArate
    End Sub

    ''' <summary>
    ''' Stores the IRR and plan code of one presentation on m for use elsewhere.
    ''' </summary>
    Private Sub GetIRRfromInputToPresentation(ByVal xcsrno, ByVal xpsr1, ByVal xpsr2)
        Dim ScriptsCon As String
        Dim conn As OleDb.OleDbConnection
        Dim foundrecordcommand As OleDb.OleDbCommand
        Dim foundRecord As OleDb.OleDbDataReader
        ScriptsCon = "select IRR, plancode from inputtopresentation where csrno=? and psrno1=? and psrno2=?"
        conn = New Data.OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        foundrecordcommand = New OleDb.OleDbCommand(ScriptsCon, conn)
        Try
        ' The binding order here is csrno, psrno1, psrno2, which matches this query's placeholders
        ' and differs from the order used in the other lookups.
        foundrecordcommand.Parameters.AddWithValue("@csrno", xcsrno)
        foundrecordcommand.Parameters.AddWithValue("@psrno1", xpsr1)
        foundrecordcommand.Parameters.AddWithValue("@psrno2", xpsr2)
        foundRecord = foundrecordcommand.ExecuteReader
        foundRecord.Read()
        m.IRRinInputToPresentation = foundRecord.Item("IRR")
        m.PlanCodeinInputToPresentation = foundRecord.Item("PlanCode")
        Finally
        foundrecordcommand.Dispose()
        foundrecordcommand = Nothing
        conn.Close()
        conn.Dispose()
        conn = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the mortality rate for an exact age in mortrates805806. If no row has that age, it
    ''' returns 0.0, boxed as Object.
    ''' </summary>
    Private Function GetMortCharge805806(ByVal age) As Object
        Dim RetVal As Double = 0.0
        Dim ScriptsCon As String
        Dim conn As OleDb.OleDbConnection
        Dim foundrecordcommand As OleDb.OleDbCommand
        Dim foundRecord As OleDb.OleDbDataReader
        ScriptsCon = "select Mrate from mortrates805806 where age=?"
        conn = New Data.OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        foundrecordcommand = New OleDb.OleDbCommand(ScriptsCon, conn)
        foundrecordcommand.Parameters.AddWithValue("@age", age)
        foundRecord = foundrecordcommand.ExecuteReader
        foundRecord.Read()
        ' HasRows is true when the query returned any row, so Mrate is read only when a match
        ' exists.
        If foundRecord.HasRows Then
            RetVal = foundRecord.Item("Mrate")
        End If
        conn.Close()
        Return RetVal
    End Function

    ''' <summary>
    ''' Records on m the combo serial number that the linker table joins to the presentation
    ''' identified by the three serial numbers.
    ''' </summary>
    Private Sub GetPresentationSerialNumberforCombo(ByVal PSRNO1, ByVal PSRNO2, ByVal CSRNO)
        Dim ScriptsCon As String
        Dim conn As OleDb.OleDbConnection
        Dim foundrecordcommand As OleDb.OleDbCommand
        Dim foundRecord As OleDb.OleDbDataReader
        ScriptsCon = "Select comboserialnumber from combocontrolandpresentationlinker where psrno1=? and psrno2=? and csrno=?"
        conn = New Data.OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then conn.Open()
        foundrecordcommand = New OleDb.OleDbCommand(ScriptsCon, conn)
        Try
        foundrecordcommand.Parameters.AddWithValue("@psrno1", PSRNO1)
        foundrecordcommand.Parameters.AddWithValue("@psrno2", PSRNO2)
        foundrecordcommand.Parameters.AddWithValue("@csrno", CSRNO)
        foundRecord = foundrecordcommand.ExecuteReader
        ' As in the main loader, a missing link row makes the Item access throw, and the Finally
        ' block still closes the connection.
        foundRecord.Read()
        m.PresentationNumberforCOMBO = foundRecord.Item("comboserialnumber")
        Finally
        conn.Close()
        conn.Dispose()
        conn = Nothing
        foundrecordcommand.Dispose()
        foundrecordcommand = Nothing
        End Try
    End Sub
End Class
