Imports System.Data.OleDb
Public Class Login

    ''' <summary>
    ''' NewFormMain stays hidden behind this window, so closing it ends the application.
    ''' </summary>
    Private Sub Login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    ''' <summary>
    ''' The password is the one SetPass keeps in NewPerfectClient.PCPassword. Main hides this
    ''' window when it has loaded.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtPassword.Text = PCPassword() Then
            m.mainusercode = lblusercode.Text
            Main.lblusercode.Text = lblusercode.Text
            Main.Show()
        Else
            MsgBox("Invalid Password", MsgBoxStyle.Critical, m.strCompany)
            txtPassword.Text = ""
            txtPassword.Focus()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' PCPassword of the registration record, read as SetPass reads it: "" when nobody is
    ''' registered or no password was set.
    ''' </summary>
    Private Function PCPassword() As String
        Dim LOGINPASS As String = ""
        Dim MyConnectionSearch As OleDbConnection
        Dim MyCommandSearch As OleDbCommand
        Dim MyDataReaderSearch As OleDbDataReader
        MyConnectionSearch = New OleDbConnection(m.strConnAgent)
        If MyConnectionSearch.State = ConnectionState.Closed Then
            MyConnectionSearch.Open()
        End If
        MyCommandSearch = New OleDbCommand("select PCPassword from  NewPerfectClient", MyConnectionSearch)
        MyDataReaderSearch = MyCommandSearch.ExecuteReader
        If MyDataReaderSearch.Read Then
            If MyDataReaderSearch.Item(0).Equals(DBNull.Value) Then
                LOGINPASS = ""
            Else
                LOGINPASS = MyDataReaderSearch.Item(0)
            End If
        End If
        MyDataReaderSearch.Close()
        MyCommandSearch.Dispose()
        MyConnectionSearch.Close()
        MyConnectionSearch.Dispose()
        Return LOGINPASS
    End Function

End Class
