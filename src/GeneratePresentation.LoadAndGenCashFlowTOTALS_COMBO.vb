' Builds an insurance presentation on this form: load sizes the layout and starts the cover logo
' loading, and the logo's LoadCompleted handler runs the rest of the setup. That handler fills the
' agency list, empties five work tables, and generates cash flows and totals for each row of the
' main grid. It then summarises them and shows either a single-plan or a mixed presentation. A
' separate routine reads one InputtoPresentation row and adds its sums assured and premiums into
' the form's running CMB fields. Nothing here resets those fields, so they keep accumulating
' across calls.
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first matching row is read. If no row matches, Read returns False and the Item
    ''' access raises an error, but the Finally block still closes everything.
    ''' </summary>
    Private Sub GenCashFlowTOTALS_COMBO(ByVal PSRNO1, ByVal PSRNO2, ByVal CSRNO)
        Dim dtrCovInfo As OleDb.OleDbDataReader
        Dim imgCmd As OleDb.OleDbCommand
        Dim IMGstr As String = ""
        IMGstr = "select * from InputtoPresentation where psrno1=? and psrno2=? and csrno=?"
        Dim vConn As New OleDb.OleDbConnection(m.strConnXLDB)
        If vConn.State = ConnectionState.Closed Then vConn.Open()
        imgCmd = New OleDb.OleDbCommand(IMGstr, vConn)
        Try
        ' OleDb binds the ? placeholders by position, so these three parameters must stay in the
        ' same order as the query's columns. CSRNO is bound as a Double while the other two are
        ' bound as strings.
        imgCmd.Parameters.AddWithValue("?", Convert.ToString(PSRNO1))
        imgCmd.Parameters.AddWithValue("?", Convert.ToString(PSRNO2))
        imgCmd.Parameters.AddWithValue("?", CDbl(CSRNO))
        dtrCovInfo = imgCmd.ExecuteReader
        dtrCovInfo.Read()
        ' The name is overwritten on each call, so it holds the name from the last row read.
        m.NameForCombo = dtrCovInfo.Item("nametitle") & " " & dtrCovInfo.Item("name")
        CMBBaseSA = CMBBaseSA + dtrCovInfo.Item("BaseSumAssured")
        CMBaccSA = CMBaccSA + dtrCovInfo.Item("AccSumAssured")
        CMBTRSA = CMBTRSA + dtrCovInfo.Item("TermSumAssured")
        CMBCIRSA = CMBCIRSA + dtrCovInfo.Item("CIRSumAssured")

        CMBYlyPrmBase = CMBYlyPrmBase + dtrCovInfo.Item("BaseYlyPremium")
        ' For plan 913 the accident premium is skipped for the yearly, half-yearly and quarterly
        ' modes. The monthly ECS and ordinary sums below still add it.
        If dtrCovInfo.Item("PlanCode") <> "913" Then CMBYlyPrmAcc = CMBYlyPrmAcc + dtrCovInfo.Item("AccYlyPremium")
        CMBYlyPrmTR = CMBYlyPrmTR + dtrCovInfo.Item("TRYlyPremium")
        CMBYlyPrmCIR = CMBYlyPrmCIR + dtrCovInfo.Item("CIRYlyPremium")
        ' Each PWB total combines two columns, the CIR PWB premium and the child PWB premium.
        CMBYlyPrmPWB = CMBYlyPrmPWB + dtrCovInfo.Item("CIRPWBYlyPremium") + dtrCovInfo.Item("CHLDpwbYlypremium")

        ' For plan 186 the half-yearly base takes the quarterly column, and the quarterly and
        ' monthly bases add zero. For example, plan 186 with BaseqlyPremium 500 adds 500 to
        ' CMBHlyPrmBase and nothing to CMBQlyPrmBase.
        If dtrCovInfo.Item("Plancode") <> "186" Then
            CMBHlyPrmBase = CMBHlyPrmBase + dtrCovInfo.Item("BasehlyPremium")
        Else
            CMBHlyPrmBase = CMBHlyPrmBase + dtrCovInfo.Item("BaseqlyPremium")
        End If
        If dtrCovInfo.Item("PlanCode") <> "913" Then CMBHlyPrmAcc = CMBHlyPrmAcc + dtrCovInfo.Item("AcchlyPremium")
        CMBHlyPrmTR = CMBHlyPrmTR + dtrCovInfo.Item("TRhlyPremium")
        CMBHlyPrmCIR = CMBHlyPrmCIR + dtrCovInfo.Item("CIRhlyPremium")
        CMBHlyPrmPWB = CMBHlyPrmPWB + dtrCovInfo.Item("CIRPWBhlyPremium") + dtrCovInfo.Item("CHLDpwbHlypremium")

        If dtrCovInfo.Item("plancode") <> "186" Then
            CMBQlyPrmBase = CMBQlyPrmBase + dtrCovInfo.Item("BaseqlyPremium")
        Else
            CMBQlyPrmBase = CMBQlyPrmBase + 0
        End If
        If dtrCovInfo.Item("PlanCode") <> "913" Then CMBQlyPrmAcc = CMBQlyPrmAcc + dtrCovInfo.Item("AccqlyPremium")
        CMBQlyPrmTR = CMBQlyPrmTR + dtrCovInfo.Item("TRqlyPremium")
        CMBQlyPrmCIR = CMBQlyPrmCIR + dtrCovInfo.Item("CIRqlyPremium")
        CMBQlyPrmPWB = CMBQlyPrmPWB + dtrCovInfo.Item("CIRPWBqlyPremium") + dtrCovInfo.Item("CHLDpwbQlypremium")

        If dtrCovInfo.Item("plancode") <> "186" Then
            CMBMlyPrmBase = CMBMlyPrmBase + dtrCovInfo.Item("BaseMlyEcsPremium")
        Else
            CMBMlyPrmBase = CMBMlyPrmBase + 0
        End If
        CMBMlyPrmAcc = CMBMlyPrmAcc + dtrCovInfo.Item("AccMlyECSPremium")
        CMBMlyPrmTR = CMBMlyPrmTR + dtrCovInfo.Item("TRMlyECSPremium")
        CMBMlyPrmCIR = CMBMlyPrmCIR + dtrCovInfo.Item("CIRMlyECSPremium")
        CMBMlyPrmPWB = CMBMlyPrmPWB + dtrCovInfo.Item("CIRPWBMlyECSPremium") + dtrCovInfo.Item("CHLDpwbMLYECSpremium")

        If dtrCovInfo.Item("plancode") <> "186" Then
            CMBMlyORDBase = CMBMlyORDBase + dtrCovInfo.Item("BaseMlyORDPremium")
        Else
            CMBMlyORDBase = CMBMlyORDBase + 0
        End If
        CMBMlyORDAcc = CMBMlyORDAcc + dtrCovInfo.Item("AccMlyORDPremium")
        CMBMlyORDTR = CMBMlyORDTR + dtrCovInfo.Item("TRMlyORDPremium")
        CMBMlyORDCIR = CMBMlyORDCIR + dtrCovInfo.Item("CIRMlyORDPremium")
        CMBMlyORDPWB = CMBMlyORDPWB + dtrCovInfo.Item("CIRPWBMlyORDPremium") + dtrCovInfo.Item("CHLDpwbMLYORDpremium")

        CMBSinglePrmBase = CMBSinglePrmBase + dtrCovInfo.Item("BaseSinglePremium")
        CMBSinglePrmAcc = CMBSinglePrmAcc + dtrCovInfo.Item("AccSinglePremium")
        CMBSinglePrmTR = CMBSinglePrmTR + dtrCovInfo.Item("TRSinglePremium")
        CMBSinglePrmCIR = CMBSinglePrmCIR + dtrCovInfo.Item("CIRSinglePremium")

        ' The grand totals are recomputed from the running sums on every call, so they cover all
        ' rows read so far. For example, a first row with base 1000 and accident 100, then a
        ' second row with base 2000, gives a yearly total of 3100. The single-premium total has no
        ' PWB term.
        CMBTotalYlyPrm = CMBYlyPrmBase + CMBYlyPrmAcc + CMBYlyPrmTR + CMBYlyPrmCIR + CMBYlyPrmPWB
        CMBTotalHlyPrm = CMBHlyPrmBase + CMBHlyPrmAcc + CMBHlyPrmTR + CMBHlyPrmCIR + CMBHlyPrmPWB
        CMBTotalQlyPrm = CMBQlyPrmBase + CMBQlyPrmAcc + CMBQlyPrmTR + CMBQlyPrmCIR + CMBQlyPrmPWB
        CMBTotalMlyECSprm = CMBMlyPrmBase + CMBMlyPrmAcc + CMBMlyPrmTR + CMBMlyPrmCIR + CMBMlyPrmPWB
        CMBTotalMlyORDPrm = CMBMlyORDBase + CMBMlyORDAcc + CMBMlyORDTR + CMBMlyORDCIR + CMBMlyORDPWB
        CMBTotalSinglePrm = CMBSinglePrmBase + CMBSinglePrmAcc + CMBSinglePrmTR + CMBSinglePrmCIR

        Finally
        ' The reader is checked for Nothing because ExecuteReader may have failed before assigning
        ' it.
        If dtrCovInfo IsNot Nothing Then dtrCovInfo.Close()
        vConn.Close()
        vConn.Dispose()
        vConn = Nothing

        imgCmd.Dispose()
        imgCmd = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Agency codes are appended in AgencySerial order without clearing the combo first, so calling
    ''' this again would add the codes a second time.
    ''' </summary>
    Private Sub FillAgeents()
        Dim Cmd As OleDb.OleDbCommand
        Dim vConn1 As New OleDb.OleDbConnection(m.strConnAgent)
        Dim dtr2 As OleDb.OleDbDataReader

        If vConn1.State = ConnectionState.Closed Then vConn1.Open()
        Cmd = New OleDb.OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", vConn1)
        dtr2 = Cmd.ExecuteReader

        While dtr2.Read
            GDComboAgencyCode.Items.Add(dtr2.Item("AgencyCode"))
        End While

        ' With no AgencyMaster rows the list is empty, and no index is set.
        If GDComboAgencyCode.Items.Count > 0 Then GDComboAgencyCode.SelectedIndex = 0
        dtr2.Close()
        dtr2 = Nothing
        Cmd.Dispose()
        Cmd = Nothing
        vConn1.Close()
        vConn1.Dispose()
        vConn1 = Nothing

    End Sub


    Private Sub GeneratePresentation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Panel2 is centred on the assumption that it is 1000 pixels wide. The PDF viewer is made
        ' 40 pixels shorter than the panel.
        Panel2.Location = New Point((Me.Width - 1000) / 2, 0)
        Panel2.Height = Me.Height - 75
        Me.AxAcroPDF1.Height = Panel2.Height - 40

        Me.btnwhatHappensif.Enabled = True
        NewPlanName.Visible = False
        ' The logo loads from a file under the startup folder, named by the first element GetImage
        ' returns. The rest of the setup runs in logos_LoadCompleted.
        Me.logos.ImageLocation = Application.StartupPath & "\Images\Cover\Perfect\" & Common.GetImage()(0)
    End Sub

    Private Sub logos_LoadCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles logos.LoadCompleted
        ' The text is converted implicitly to Integer, so a non-numeric plan code raises an error
        ' and leading zeros are lost: "043" becomes 43.
        Dim xPlancode As Integer = Mainpr.txtPlanCode.Text
        xCoverPlanCode = xPlancode
        NewPlanName.SelectedIndex = 0

        CltName = Mainpr.txtNameTitle1.Text & " " & Mainpr.txtLA.Text

        FillAgeents()
        RadioButton1.Checked = True
        btnwhatHappensif.Visible = False
        ' Reallocates GoalDefinitions with 52 elements, indexes 0 to 51, and discards any earlier
        ' contents.
        ReDim GoalDefinitions(51)

        Dim xDeletecmd As OleDb.OleDbCommand
        Dim vConn = New OleDb.OleDbConnection(m.strConnXLDB)
        If vConn.State = ConnectionState.Closed Then vConn.Open()
        ' The five work tables are emptied first so that the regenerated cash flows reflect only
        ' the current grid.
        xDeletecmd = New OleDb.OleDbCommand("delete from cashflowsheet", vConn)
        xDeletecmd.ExecuteNonQuery()
        xDeletecmd.Dispose()
        xDeletecmd = New OleDb.OleDbCommand("delete from cashflowsheetULIP", vConn)
        xDeletecmd.ExecuteNonQuery()
        xDeletecmd.Dispose()
        xDeletecmd = New OleDb.OleDbCommand("delete from CashFlowSheetVARLIFE", vConn)
        xDeletecmd.ExecuteNonQuery()
        xDeletecmd.Dispose()

        xDeletecmd = New OleDb.OleDbCommand("delete from cashflowsheetSUMMARY ", vConn)
        xDeletecmd.ExecuteNonQuery()
        xDeletecmd.Dispose()

        xDeletecmd = New OleDb.OleDbCommand("delete from packagecompocombos ", vConn)
        xDeletecmd.ExecuteNonQuery()
        xDeletecmd.Dispose()

        vConn.Close()
        vConn.Dispose()
        vConn = Nothing

        ' Each grid row passes its column 9 value as the third argument, with zeros for the first
        ' two. Cash flows are generated before totals for each row. An empty grid makes no calls.
        For I = 0 To Mainpr.DataGridView1.RowCount - 1
            GenCashFlow(0, 0, Mainpr.DataGridView1.Rows.Item(I).Cells(9).Value)
            GenCashFlowTOTALS(0, 0, Mainpr.DataGridView1.Rows.Item(I).Cells(9).Value)

        Next

        ' The summary runs only after every row's cash flows and totals have been written.
        SummariseCashFlowSheet()

        System.Threading.Thread.Sleep(100)

        ' The plan code is compared as a string, which is why both "043" and "43" appear in the
        ' list.
        If m.PlanCodeinInputToPresentation = "043" Or _
            m.PlanCodeinInputToPresentation = "43" Or _
            m.PlanCodeinInputToPresentation = "164" Or _
            m.PlanCodeinInputToPresentation = "190" Or _
            m.PlanCodeinInputToPresentation = "805" Or _
            m.PlanCodeinInputToPresentation = "806" Or _
            m.PlanCodeinInputToPresentation = "171" Or _
            m.PlanCodeinInputToPresentation = "175" Or _
            m.PlanCodeinInputToPresentation = "913" Then
            Me.btnwhatHappensif.Visible = True
        End If

        ' An SCType of "N" shows the single-plan cover and presentation for the grid's plan code.
        ' Any other value shows the mixed version with the plan-name selector visible.
        If m.SCType = "N" Then
            btnwhatHappensif.Enabled = True
            NewPlanName.Visible = False
            Coverimag(xCoverPlanCode)
            showprentationInWeb(xCoverPlanCode)
        Else
            btnwhatHappensif.Enabled = False
            NewPlanName.Visible = True
            LblPlanType.Text = "Mix"
            Call CoverimagMulti()
            showprentationInMultiWeb()
        End If
        ' The wait picture is hidden only at the very end, so it stays visible if any earlier step
        ' raises an error.
        Waitpic.Visible = False
    End Sub
End Class
