' Lists agency codes from AgencyMaster in a combo box when the form loads, and each selection
' copies that agency's AgencyMF and AgencyNameTitle into the login ID and password boxes. The show
' button navigates the embedded browser to the address WebLink.ai.GO returns, built from the dates
' and whatever the two boxes hold at click time, so edits made after a selection are used.
Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew

Public Class TotalPl

    Private Sub btnShowWB_Click(sender As System.Object, e As System.EventArgs) Handles btnShowWB.Click
        ' Main.CheckKey is called before the address is built, so it runs on every click.
        Main.CheckKey()

        WebBrowser1.Navigate(WebLink.ai.GO("o", "", txtFromDate.Text, txtToDate.Text, txtloginID.Text, txtPW.Text, ""))
    End Sub

    Private Sub txtloginID_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtloginID.TextChanged

    End Sub

    Private Sub TotalPl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FillAgeents()
    End Sub
    ''' <summary>
    ''' Codes are read in AgencySerial order, so the lowest serial becomes the default selection.
    ''' Items are only appended, so a second call would duplicate them.
    ''' </summary>
    Private Sub FillAgeents()

        Dim OleDbConnection As New OleDbConnection(strConnAgent)
        Dim FillCode As OleDbCommand = Nothing
        Dim FillCodeRead As OleDbDataReader = Nothing
        Try
            ' A state of 0 is ConnectionState.Closed, which a new connection always is, so Open
            ' always runs.
            If OleDbConnection.State = 0 Then OleDbConnection.Open()
            FillCode = New System.Data.OleDb.OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", OleDbConnection)
            FillCodeRead = FillCode.ExecuteReader
            While FillCodeRead.Read
                GDComboAgencyCode.Items.Add(FillCodeRead.Item("AgencyCode"))
            End While
            ' Setting index 0 raises SelectedIndexChanged, which opens a second connection while this
            ' reader is still open. The index is only set when AgencyMaster has rows.
            If GDComboAgencyCode.Items.Count > 0 Then GDComboAgencyCode.SelectedIndex = 0
        Finally
            ' Runs even when Open or the query throws, and closes the reader before its
            ' connection.
            If FillCodeRead IsNot Nothing Then FillCodeRead.Close()
            FillCodeRead = Nothing
            If FillCode IsNot Nothing Then FillCode.Dispose()
            FillCode = Nothing
            OleDbConnection.Close()
            OleDbConnection.Dispose()
            OleDbConnection = Nothing
        End Try
    End Sub

    Private Sub GDComboAgencyCode_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged

        Dim OleDbConnection As New OleDbConnection(strConnAgent)
        If OleDbConnection.State = 0 Then OleDbConnection.Open()
        Dim FillCode As OleDbCommand
        FillCode = New System.Data.OleDb.OleDbCommand("select AgencyMF,AgencyNameTitle from AgencyMaster where AgencyCode=?", OleDbConnection)
        ' OleDb binds ? markers by position, so the parameter name is not used for matching.
        FillCode.Parameters.AddWithValue("?", GDComboAgencyCode.Text)

        Dim FillCodeRead As OleDbDataReader
        FillCodeRead = FillCode.ExecuteReader
        ' Only the first matching row is used. With no match, both boxes keep their previous
        ' values.
        FillCodeRead.Read()
        If FillCodeRead.HasRows Then
            ' Concatenating with "" turns a DBNull column into empty text instead of throwing.
            txtloginID.Text = "" & FillCodeRead.Item("AgencyMF")
            txtPW.Text = "" & FillCodeRead.Item("AgencyNameTitle")
        End If


        FillCodeRead.Close()
        FillCodeRead = Nothing
        FillCode.Dispose()
        FillCode = Nothing
        OleDbConnection.Close()
        OleDbConnection.Dispose()
        OleDbConnection = Nothing


        If Not (txtloginID.TextLength = 0 Or txtPW.TextLength = 0) Then Exit Sub

    End Sub
End Class
