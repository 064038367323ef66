' Shows every row of the NAVDownLoaded table in the grid D1 and works out a fund value from a
' plan, a fund type and a unit count. A plan is picked either by code or by name. Two parallel
' arrays pair 18 known codes with names, and choosing in one box sets the other through them
' before FillFundType reloads the fund types for the trimmed plan code. FillFundType selects the
' first fund type and calls GetLatestNAV, which puts the NAV for that code and fund type into
' txtNAV, where btnCalculate_Click reads it. Each query opens and closes its own OleDbConnection
' on strConnXLDB.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew

Public Class NAV2
    Dim selectedPlanName As String
    ''' <summary>
    ''' Parallel to UplanCodes: the name at an index belongs to the code at the same index. Only
    ''' indexes 0 to 17 are filled, and every loop in this class stops at 17.
    ''' </summary>
    Dim UplanNames() As String
    Dim UplanCodes() As String
    Dim ACtr As Integer
    ''' <summary>
    ''' Next grid row to write in FillGrid; after a fill it equals the number of records read.
    ''' </summary>
    Dim DR As Integer


    Private Sub NAV2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Left = 50
        Me.Top = 50
        FillGrid()
        ' ReDim without Preserve gives fresh arrays of 102 empty slots each time the form loads.
        ReDim UplanNames(101)
        ReDim UplanCodes(101)

        UplanNames(0) = "BIMA PLUS"
        UplanNames(1) = "FUTURE PLUS"
        UplanNames(2) = "JEEVAN PLUS"
        UplanNames(3) = "MONEY  PLUS"
        UplanNames(4) = "MARKET PLUS"
        UplanNames(5) = "FORTUNE PLUS"
        UplanNames(6) = "PROFIT PLUS"
        UplanNames(7) = "MARKET PLUS - I"
        UplanNames(8) = "MONEY PLUS - I"
        UplanNames(9) = "CHILD FORTUNE PLUS"
        UplanNames(10) = "JEEVAN SAATHI PLUS"
        UplanNames(11) = "WEALTH PLUS"
        UplanNames(12) = "ENDOWMENT PLUS"
        UplanNames(13) = "PENSION PLUS"
        UplanNames(14) = "SAMRIDHI PLUS"
        UplanNames(15) = "FLEXI PLUS"
        UplanNames(16) = "HEALTH PLUS"
        UplanNames(17) = "HEALTH PROTECTION PLUS"

        UplanCodes(0) = "140"
        UplanCodes(1) = "172"
        UplanCodes(2) = "173"
        UplanCodes(3) = "180"
        UplanCodes(4) = "181"
        UplanCodes(5) = "187"
        UplanCodes(6) = "188"
        UplanCodes(7) = "191"
        UplanCodes(8) = "193"
        UplanCodes(9) = "194"
        UplanCodes(10) = "197"
        UplanCodes(11) = "801"
        UplanCodes(12) = "802"
        UplanCodes(13) = "803"
        UplanCodes(14) = "804"
        UplanCodes(15) = "811"
        UplanCodes(16) = "901"
        UplanCodes(17) = "902"

        cmbPlanName.Items.Clear()
        Dim strSelect1 As String
        Dim cmd1 As OleDbCommand
        Dim Conn1 As OleDbConnection
        Dim Reader1 As OleDbDataReader

        ' The name list comes from the table, while the code list below comes from UplanCodes, so
        ' a name only syncs to a code when it equals an array entry after trimming.
        strSelect1 = "select distinct planname from NAVDownLoaded"
        Conn1 = New OleDbConnection(strConnXLDB)

        If Conn1.State = ConnectionState.Closed Then
            Conn1.Open()
        End If

        cmd1 = New OleDbCommand(strSelect1, Conn1)
        Reader1 = cmd1.ExecuteReader()

        While Reader1.Read()
            cmbPlanName.Items.Add(Reader1.Item("Planname"))
        End While

        cmd1.Dispose()
        cmd1 = Nothing
        Conn1.Close()
        Conn1.Dispose()
        Conn1 = Nothing

        CmbPlanCode.Items.Clear()
        Dim ASub As Integer
        ASub = 0

        For ASub = 0 To 17

            CmbPlanCode.Items.Add(UplanCodes(ASub))
        Next

    End Sub

    Private Sub FillFundType()
        cmbFundType.Items.Clear()
        Dim strSelect1 As String
        Dim cmd1 As OleDbCommand
        Dim Conn1 As OleDbConnection
        Dim Reader1 As OleDbDataReader

        ' There is no DISTINCT, so a fund type stored on several rows of the plan is listed
        ' several times.
        strSelect1 = "select fundtype from  NAVDownLoaded  where trim(plancode)=?"

        Conn1 = New OleDbConnection(strConnXLDB)

        If Conn1.State = ConnectionState.Closed Then
            Conn1.Open()
        End If

        cmd1 = New OleDbCommand(strSelect1, Conn1)
        ' OleDb binds ? placeholders by position, so parameters must be added in the order they
        ' appear in the query.
        cmd1.Parameters.AddWithValue("?", Trim(CmbPlanCode.Text))
        Reader1 = cmd1.ExecuteReader()

        While Reader1.Read()
            cmbFundType.Items.Add(Reader1.Item("fundtype"))

        End While
        cmd1.Dispose()
        cmd1 = Nothing
        Conn1.Close()
        Conn1.Dispose()
        Conn1 = Nothing
        ' Selecting the first fund type gives GetLatestNAV a fund type to look up; with no rows
        ' the box stays empty and GetLatestNAV finds no match.
        If cmbFundType.Items.Count > 0 Then
            cmbFundType.SelectedIndex = 0
        End If

        GetLatestNAV()
    End Sub

    Private Sub FillGrid()
        ' Setting RowCount to 1 discards rows from an earlier fill, and 2 leaves one row to write
        ' the first record into.
        D1.RowCount = 1
        D1.RowCount = 2
        Dim strSelect1 As String
        Dim cmd1 As OleDbCommand
        Dim Conn1 As OleDbConnection
        Dim Reader1 As OleDbDataReader
        DR = 0
        strSelect1 = "select * from  NAVDownLoaded"

        Conn1 = New OleDbConnection(strConnXLDB)

        If Conn1.State = ConnectionState.Closed Then
            Conn1.Open()
        End If

        cmd1 = New OleDbCommand(strSelect1, Conn1)
        Reader1 = cmd1.ExecuteReader()

        While Reader1.Read()
            D1.Item(0, DR).Value = Reader1.Item("PlanName")
            D1.Item(1, DR).Value = Reader1.Item("Plancode")
            D1.Item(2, DR).Value = Reader1.Item("fundtype")
            D1.Item(3, DR).Value = Reader1.Item("launchdate")
            D1.Item(4, DR).Value = Reader1.Item("NAVdate")
            D1.Item(5, DR).Value = Reader1.Item("NAV")
            DR = DR + 1
            ' One spare row is added per record, so three records fill rows 0 to 2 and leave
            ' RowCount at 5.
            D1.RowCount = D1.RowCount + 1
        End While

        cmd1.Dispose()
        cmd1 = Nothing
        Conn1.Close()
        Conn1.Dispose()
        Conn1 = Nothing



    End Sub

    Private Sub GetLatestNAV()
        Dim strSelect1 As String
        Dim cmd1 As OleDbCommand
        Dim Conn1 As OleDbConnection
        Dim Reader1 As OleDbDataReader

        strSelect1 = "select NAV  from  NAVDownLoaded  where trim(plancode)=? and trim(fundtype)=?"

        Conn1 = New OleDbConnection(strConnXLDB)

        If Conn1.State = ConnectionState.Closed Then
            Conn1.Open()
        End If

        cmd1 = New OleDbCommand(strSelect1, Conn1)
        ' Added in the same order as the placeholders: plan code first, then fund type.
        cmd1.Parameters.AddWithValue("?", Trim(CmbPlanCode.Text))
        cmd1.Parameters.AddWithValue("?", Trim(cmbFundType.Text))
        Reader1 = cmd1.ExecuteReader()

        ' Only the first matching row is read, and the query has no ORDER BY. With no match,
        ' txtNAV is cleared.
        If Reader1.Read() Then
            ' Val keeps only the leading numeric part of the value, so text that does not start
            ' with a number gives 0.
            txtNAV.Text = Val(Reader1.Item("NAV"))
        Else
            txtNAV.Text = ""
        End If

        cmd1.Dispose()
        cmd1 = Nothing
        Conn1.Close()
        Conn1.Dispose()
        Conn1 = Nothing

    End Sub

    Private Sub btnCalculate_Click(sender As System.Object, e As System.EventArgs) Handles btnCalculate.Click
        If txtUnitsCount.Text = "" Or IsNumeric(txtUnitsCount.Text) = False Then
            MsgBox("Please enter the Number of Units.", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If

        If txtNAV.Text = "" Or IsNumeric(txtNAV.Text) = False Then
            MsgBox("NAV incorrect", MsgBoxStyle.Information, strCompany)
            Exit Sub
        End If

        ' Example: NAV 20.1234 with 15 units gives 301.851, shown as 301.85.
        txtFundValue.Text = Math.Round(CDbl(txtNAV.Text) * CDbl(txtUnitsCount.Text), 2)

    End Sub

    ''' <summary>
    ''' Can also be raised when FillFundType sets SelectedIndex, so txtNAV follows every fund type
    ''' change.
    ''' </summary>
    Private Sub cmbFundType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFundType.SelectedIndexChanged
        GetLatestNAV()
    End Sub

    Private Sub CmbPlanCode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbPlanCode.SelectedIndexChanged

        Dim ASub As Integer
        ASub = 0

        For ASub = 0 To 17

            ' Trim only removes outer spaces, so inner spacing must match exactly; entry 3 holds
            ' two spaces between its words. With no match, cmbPlanName keeps its text.
            If Trim(UplanCodes(ASub)) = Trim(CmbPlanCode.Text) Then
                cmbPlanName.Text = UplanNames(ASub)
            End If

        Next

        FillFundType()
    End Sub

    Private Sub cmbPlanName_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlanName.SelectedIndexChanged


        Dim ASub As Integer
        ASub = 0

        For ASub = 0 To 17
            If Trim(UplanNames(ASub)) = Trim(cmbPlanName.Text) Then
                CmbPlanCode.Text = UplanCodes(ASub)

            End If

        Next
        ' Fund types are reloaded even when no array entry matched, using whatever CmbPlanCode
        ' holds.
        FillFundType()

    End Sub
End Class
