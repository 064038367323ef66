Imports System.Data.OleDb
Public Class SetPass
    ''' <summary>
    ''' Password read from the first NewPerfectClient row, or empty when that column is null. It is
    ''' kept between clicks and compared with S1 in Button3_Click.
    ''' </summary>
    Dim LOGINPASS As String = ""
    Dim Names As String = ""
    ''' <summary>
    ''' Row count of NewPerfectClient from the last check. Zero blocks the update and shows the
    ''' registration message instead.
    ''' </summary>
    Dim r As Integer = 0
    Private Sub SetPass_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Not while Exit itself closes the forms: Mono's Application.Exit would call itself again.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    ''' <summary>
    ''' Clears the old, new and confirm password boxes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        S1.Text = ""
        S2.Text = ""
        S3.Text = ""

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        ' Check Code
        Dim MySearchCommand As OleDbCommand
        Dim MySearchConnection As OleDbConnection
        Dim MySearchDataReader As OleDbDataReader
        MySearchConnection = New OleDbConnection(m.strConnAgent)
        If MySearchConnection.State = ConnectionState.Closed Then
            MySearchConnection.Open()
        End If
        MySearchCommand = New OleDbCommand("select count(*) from  NewPerfectClient", MySearchConnection)
        MySearchDataReader = MySearchCommand.ExecuteReader
        If MySearchDataReader.Read Then
            ' Concatenating with "" turns the count into a string, and VB then converts it back to
            ' Integer for r. For example, a count of 3 becomes "3" and then 3.
            r = "" & MySearchDataReader.Item(0)
            ' With no rows, Names and LOGINPASS keep their values from an earlier click, which
            ' start as empty strings.
            If r = 0 Then

            Else
                Dim MyConnectionSearch As OleDbConnection
                Dim MyCommandSearch As OleDbCommand
                Dim MyDataReaderSearch As OleDbDataReader
                MyConnectionSearch = New OleDbConnection(m.strConnAgent)
                If MyConnectionSearch.State = ConnectionState.Closed Then
                    MyConnectionSearch.Open()
                End If
                MyCommandSearch = New OleDbCommand("select PCName, PCPassword, PCLicenseDate from  NewPerfectClient", MyConnectionSearch)
                MyDataReaderSearch = MyCommandSearch.ExecuteReader
                ' Only the first row returned is read, so its PCName is the row that updated()
                ' later targets.
                If MyDataReaderSearch.Read Then
                    Names = MyDataReaderSearch.Item(0)
                    ' A null password is stored as "", so an empty S1 then matches it.
                    If MyDataReaderSearch.Item(1).Equals(DBNull.Value) Then
                        LOGINPASS = ""
                    Else
                        LOGINPASS = MyDataReaderSearch.Item(1)
                    End If

                End If
                MyDataReaderSearch.Close()
                MyDataReaderSearch = Nothing
                MyCommandSearch.Dispose()
                MyCommandSearch = Nothing
                MyConnectionSearch.Close()
                MyConnectionSearch.Dispose()
                MyConnectionSearch = Nothing
            End If
        End If
        MySearchDataReader.Close()
        MySearchDataReader = Nothing
        MySearchCommand.Dispose()
        MySearchCommand = Nothing
        MySearchConnection.Close()
        MySearchConnection.Dispose()
        MySearchConnection = Nothing


        ' The checks run in this order: old password, then confirmation, then registration. With
        ' an empty table, LOGINPASS is "", so empty old-password and matching new-password boxes
        ' reach the "Please Registered First." message.
        If S1.Text = LOGINPASS Then
            If S2.Text = S3.Text Then


                If r = 0 Then
                    MsgBox("Please Registered First.", vbCritical, u.strCompany)
                Else
                    updated()
                End If

            Else
                MsgBox("Confirm Password is Not Same..", vbCritical, u.strCompany)
            End If
        Else

            MsgBox("Invalid Old Password", vbCritical, u.strCompany)

        End If

    End Sub
    ''' <summary>
    ''' Writes S2 as the new password for the row named by Names, which Button3_Click must set
    ''' first.
    ''' </summary>
    Private Sub updated()

        Dim MystrStest As String = "update NewPerfectClient set PCPassword=? where PCName =?"
        Dim MyConntest = New OleDbConnection(u.strConnAgent)
        Dim MYSETTEST As OleDbCommand = Nothing
        Try
            If MyConntest.State = ConnectionState.Closed Then
                MyConntest.Open()
            End If
            MYSETTEST = New OleDbCommand(MystrStest, MyConntest)
            ' OleDb binds ? placeholders by position, not by name, so these two AddWithValue calls
            ' must stay in the same order as the placeholders in the SQL text.
            MYSETTEST.Parameters.AddWithValue("@PCPassword", S2.Text)
            MYSETTEST.Parameters.AddWithValue("@PCName", Names)
            MYSETTEST.ExecuteNonQuery()
        Finally
            If MYSETTEST IsNot Nothing Then MYSETTEST.Dispose()
            MyConntest.Close()
            MyConntest.Dispose()
            MyConntest = Nothing
        End Try
        MsgBox("Password Updated..", vbInformation, u.strCompany)

    End Sub
    Private Sub SetPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Hides this form, shows MainPageNew modally, and closes this form only after that dialog
    ''' returns. Closing runs the FormClosing handler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Obj As New MainPageNew
        Me.Hide()
        Obj.ShowDialog()
        Me.Close()
    End Sub
End Class
