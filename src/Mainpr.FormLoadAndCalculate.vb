' Prepares the Mainpr form when it loads and responds to the Calculate button. On load it resets
' selections, fills the title list from the titlenames table through an OLE DB adapter, labels and
' styles the seven rows of the D1 premium grid, and fills several combo boxes with fixed choices.
' The Calculate handler clears the two result grids only while m.SCType is "N", which load sets.
' It then copies the entered proposal values into fields of m and calls CalPremium. Finally it
' turns on service tax for a fixed list of plan codes, and ticks the FAB option for five of them.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.SQLite

Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns on the settlement option and offers choices 1 through 10, so after any call the combo
    ''' shows 1.
    ''' </summary>
    Private Sub EnableSettlementOption()
        CB_SO.Enabled = True
        CB_SO.Checked = True
        ComboSetOption.Enabled = True
        ' Clearing first keeps a repeated call from adding a second run of 1 to 10.
        ComboSetOption.Items.Clear()
        For i As Integer = 1 To 10
            ComboSetOption.Items.Add(i)
        Next
        ComboSetOption.SelectedIndex = 0
    End Sub

    Private Sub Mainpr_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Comsex.SelectedIndex = 0
        ComPlanSts.SelectedIndex = 0
        ' With SCType at "N", btnCalculate_Click empties DataGridView1 and DataGridView2 before
        ' each calculation.
        m.SCType = "N"
        AddFieldsInAccess()
        NextCR()

        Dim myConnection As OleDbConnection
        Dim myCommand As OleDbDataAdapter 'Declare variables
        Dim DataSet As DataSet
        Dim myDataView As DataView
        Dim strSQLSelectFromTablEX As String

        strSQLSelectFromTablEX = "SELECT * FROM titlenames"

        myConnection = New OleDbConnection(u.strConnAgent)
        myCommand = New OleDbDataAdapter(strSQLSelectFromTablEX, myConnection) 'Create data adapters from the table

        DataSet = New DataSet 'Define a data set
        ' Fill opens the closed connection itself and closes it again after reading.
        myCommand.Fill(DataSet, "Titles") 'Fills the defined dataset

        myDataView = DataSet.Tables("Titles").DefaultView

        txtNameTitle1.DataSource = myDataView
        txtNameTitle1.DisplayMember = "TitleName"
        ' Setting index 0 needs titlenames to return at least one row, because an empty list
        ' cannot take index 0.
        txtNameTitle1.SelectedIndex = 0

        myCommand.Dispose() '// Releases the data adapter
        DataSet.Dispose() '// Releases the data set

        btnNext.Visible = False
        ComboFundType.Visible = False
        lblFundType.Visible = False
        btnWithdrawals.Visible = False
        m.AgeExtraRate = 0.0
        txtLA2.Visible = False
        txtLA02CSRNO.Visible = False
        txtDOB2.Visible = False
        txtNBD2.Visible = False
        txtLBD2.Visible = False
        txtEntryAge2.Visible = False
        ComboNameTitle2.Visible = False
        lblMonths.Visible = False

        ' The row count must be set before the labels below index rows 0 to 6.
        D1.RowCount = 7

        ' Column 1 holds the row labels, and the widths below reach column 8, so the grid needs at
        ' least nine columns.
        D1(1, 0).Value = "Base S.A."
        D1(1, 1).Value = "Acc. S.A."
        D1(1, 2).Value = "T.R.S.A."
        D1(1, 3).Value = "CIR S.A."
        D1(1, 4).Value = "CIR-PWB"
        D1(1, 5).Value = "Age Extra"
        D1(1, 6).Value = "Total"

        D1.Columns(0).Width = 41
        D1.Columns(1).Width = 67
        D1.Columns(2).Width = 60
        D1.Columns(3).Width = 60
        D1.Columns(4).Width = 60
        D1.Columns(5).Width = 60
        D1.Columns(6).Width = 60
        D1.Columns(7).Width = 60
        D1.Columns(8).Width = 60

        ' This black text applies to all seven rows, and the Total row's colours are set again
        ' just below.
        For J As Integer = 0 To D1.Rows.Count - 1
            D1.Rows(J).DefaultCellStyle.ForeColor = Color.Black
        Next
        D1.Columns(3).HeaderText = "Yearly"
        D1.Columns(4).HeaderText = "Half Yearly"
        D1.Columns(5).HeaderText = "Quarterly"
        D1.Columns(6).HeaderText = "ECS/SSS"

        ' With seven rows the last one is the Total row, which gets the highlight.
        D1.Rows(D1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.FromArgb(98, 165, 164)
        D1.Rows(D1.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

        ' Each list is cleared before it is filled, so running this again does not duplicate
        ' entries.
        ComboMode.Items.Clear()
        ComboMode.Items.Add("Y")
        ComboMode.Items.Add("H")
        ComboMode.Items.Add("Q")
        ComboMode.Items.Add("ECS/SSS")
        ComboMode.Items.Add("Monthly")
        ComboMode.Items.Add("Single")

        ComboNameTitle2.Items.Clear()
        ComboNameTitle2.Items.Add("MR.")
        ComboNameTitle2.Items.Add("MRS.")
        ComboNameTitle2.Items.Add("MISS.")
        ComboNameTitle2.Items.Add("MAST.")

        ComboBen.Items.Clear()
        ComboBen.Items.Add("MR.")
        ComboBen.Items.Add("MRS.")
        ComboBen.Items.Add("MISS.")
        ComboBen.Items.Add("MAST.")

        txtBeneficiary.Items.Clear()
        txtBeneficiary.Items.Add("self")
        txtBeneficiary.Items.Add("family")
        txtBeneficiary.Items.Add("self & Family")
        txtBeneficiary.Items.Add("")
        txtBeneficiary.Text = "self & Family"

        txtFABrate.Text = "0"

        LblSubsPrm.Visible = False
        txtSubsPrm.Visible = False
        LblPaymentOnDeath.Visible = False
        txtPaymentOnDeath.Visible = False

        ComboGoal.Items.Clear()
        ComboGoal.Items.Add("Wedding Fund")
        ComboGoal.Items.Add("Education Fund")
        ComboGoal.Items.Add("Savings & Proection")
        ComboGoal.Items.Add("Protection")
        ComboGoal.Items.Add("Investment")
        ComboGoal.Items.Add("")
        ' Index 2 makes "Savings & Proection" the default goal.
        ComboGoal.SelectedIndex = 2

        txtBeneficiary.Visible = False
        ComboBen.Visible = False
        Label8.Visible = False
        MakeIRRVISIble.Visible = False
        txtDBR.Visible = False
        btnShowAddlFields.Visible = False

        'For JKLP AFYP/TXR03
        cmbTXR03.Items.Clear()
        cmbTXR03.Items.Add("30.9")
        cmbTXR03.Items.Add("20.6")
        cmbTXR03.Items.Add("10.3")
        cmbTXR03.Items.Add("00.0")
        ' Index 0 selects "30.9".
        cmbTXR03.SelectedIndex = 0

        txtLA.Focus()
    End Sub

    ''' <summary>
    ''' Copies entries 0 to 99 of safeHeaven into vals, so both must hold at least 100 elements.
    ''' </summary>
    Private Sub BringFromHeaven()
        Dim Cnt As Int16 = 0
        For Cnt = 0 To 99
            If Cnt >= 100 Then Exit Sub
            vals(Cnt) = safeHeaven(Cnt)
        Next Cnt

    End Sub

    Private Sub btnCalculate_Click(sender As System.Object, e As System.EventArgs) Handles btnCalculate.Click

        If m.SCType = "N" Then
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
        End If

        ' The row has the plan code in the first column and the life assured name repeated in the
        ' other eight.
        My.Forms.DataGrid.DGsingle.Rows.Add(txtPlanCode.Text, txtLA.Text, txtLA.Text, txtLA.Text, txtLA.Text, txtLA.Text, txtLA.Text, txtLA.Text, txtLA.Text)

        m.Sglname = txtLA.Text
        m.SglSA = txtSA.Text
        m.SglAge = txtNBD.Text
        m.SglMode = ComboMode.Text
        m.SglPrem = txtPrm.Text
        m.SglPPT = ComboPolTerm.Text & "-" & ComboPPT.Text
        m.Sglplan = txtPlanCode.Text
        m.Cnewname = txtLA.Text
        ' Mid drops the first four characters, so "ABCDName" gives "Name", and text shorter than
        ' five characters gives an empty string.
        m.SglPName = Mid(ComboBox2.Text, 5, 100)

        ' The premium is worked out from the values above before any plan-specific options are
        ' changed.
        CalPremium()

        If txtPlanCode.Text = "815" Or txtPlanCode.Text = "189" Or txtPlanCode.Text = "818" Or _
            txtPlanCode.Text = "822" Or txtPlanCode.Text = "823" Or txtPlanCode.Text = "816" Or _
            txtPlanCode.Text = "814" Or txtPlanCode.Text = "817" Or txtPlanCode.Text = "820" Or _
            txtPlanCode.Text = "821" Then
            ' Unchecking first makes the final check a real change from False to True, so
            ' CheckedChanged is raised even if the box was already ticked.
            SerTax.Checked = False
            SerTax.Enabled = True
            ComboSetOption.Enabled = True
            SerTax.Checked = True
        End If

        ' All five codes also appear in the service tax list above.
        If txtPlanCode.Text = "815" Or txtPlanCode.Text = "814" Or txtPlanCode.Text = "817" Or txtPlanCode.Text = "820" Or txtPlanCode.Text = "821" Then
            CBIncludeFAB.Checked = True
        End If

    End Sub

End Class
