Imports System.Data.OleDb
Imports Perfect_Agent_Plus.PerFectNew

Public Class TotalLapsed

    ''' <summary>
    ''' Main.CheckKey runs first, then the browser loads the address returned for the typed dates,
    ''' login ID and password, passed as raw text.
    ''' </summary>
    Private Sub btnShowWB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowWB.Click
        Main.CheckKey()
        WebBrowser1.Navigate(WebLink.ai.GO("n", "", txtFromDate.Text, txtToDate.Text, txtloginID.Text, txtPW.Text, ""))
    End Sub

    Private Sub txtloginID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtloginID.TextChanged

    End Sub

    Private Sub TotalLapsed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filling the list selects item 0, which raises SelectedIndexChanged and fills the login
        ' boxes at once.
        FillAgeents()
    End Sub

    ''' <summary>
    ''' Adds each agency code in AgencySerial order, and releases the connection, command and reader
    ''' before returning.
    ''' </summary>
    Private Sub FillAgeents()
        Dim ConnI As New OleDbConnection(strConnAgent)
        If ConnI.State = ConnectionState.Closed Then ConnI.Open()
        Dim cmd As New OleDbCommand("select AgencyCode from AgencyMaster order by AgencySerial", ConnI)
        Dim RdI As OleDbDataReader = cmd.ExecuteReader
        While RdI.Read = True
            GDComboAgencyCode.Items.Add(RdI("AgencyCode"))
        End While
        ' With no rows, no index is set, so the login boxes keep whatever they held.
        If GDComboAgencyCode.Items.Count > 0 Then GDComboAgencyCode.SelectedIndex = 0
        RdI.Close()
        RdI = Nothing
        cmd.Dispose()
        cmd = Nothing
        ConnI.Close()
        ConnI.Dispose()
        ConnI = Nothing
    End Sub

    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        Dim ConnI As New OleDbConnection(strConnAgent)
        If ConnI.State = ConnectionState.Closed Then ConnI.Open()
        ' OleDb binds the single ? by position, so the parameter name below is not what matches
        ' it.
        Dim cmd As New OleDbCommand("select AgencyMF,AgencyNameTitle from AgencyMaster where AgencyCode=?", ConnI)
        cmd.Parameters.AddWithValue("@AgencyCode", GDComboAgencyCode.Text)
        Dim RdI As OleDbDataReader = cmd.ExecuteReader
        ' Only the first matching row is used; with no match, both boxes keep their earlier text.
        RdI.Read()
        If RdI.HasRows Then
            ' Concatenating with "" turns a DBNull column into an empty string instead of
            ' throwing.
            txtloginID.Text = "" & RdI("AgencyMF")
            txtPW.Text = "" & RdI("AgencyNameTitle")
        End If
        RdI.Close()
        RdI = Nothing
        cmd.Dispose()
        cmd = Nothing
        ConnI.Close()
        ConnI.Dispose()
        ConnI = Nothing
        If txtloginID.TextLength = 0 Or txtPW.TextLength = 0 Then
        End If
    End Sub
End Class
