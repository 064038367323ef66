' Lists the policies of one agency in a grid and, once a password is given, deletes those policies
' and their customers and empties the temporary policy table. Choosing an agency in the combo box
' reads NewPolicyMaster through the agent connection and fills the grid. The update button checks
' the password and then runs DeleteAll, which walks the grid rows. The delete helpers take their
' keys from the grid, so the grid must be filled before deleting.
Imports System.Data.OleDb
Public Class ReFreshMain
    Dim LOGINPASS As String = ""
    Dim Names As String = ""
    Dim r As Integer = 0
    Private Sub txtNewName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass.TextChanged
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim LPass As String = ""
        ' Both branches load the same setting, so the password in effect is always
        ' My.Settings.DeleteAllPassword.
        If LOGINPASS = "" Then
            LPass = My.Settings.DeleteAllPassword
        Else
            LPass = My.Settings.DeleteAllPassword
        End If
        ' A mismatch, including an empty box, only shows a message, and nothing is deleted.
        If txtPass.Text = LPass Then
            DeleteAll()
        Else
            MsgBox("Please Enter Password", MsgBoxStyle.Critical, u.strCompany)
        End If
    End Sub
#Region "DELETE FROM MASTER"
    ''' <summary>
    ''' Each call opens its own connection to m.strConnXLDB and deletes every row whose PolicyNumber
    ''' matches. A null key is sent as an empty string.
    ''' </summary>
    Private Sub DeletePolicyMaster(ByVal PolicyNo As String)
        Dim olecmd As OleDbCommand
        Dim oleconn As OleDbConnection
        oleconn = New OleDbConnection(m.strConnXLDB)
        ' The connection is newly built, so it is always closed here and gets opened. An Open
        ' failure happens before the Try and is thrown to the caller.
        If oleconn.State = ConnectionState.Closed Then
            oleconn.Open()
        End If
        Dim SQLS As String = "delete from  NewPolicyMaster where PolicyNumber=?"
        olecmd = New OleDbCommand(SQLS, oleconn)
        olecmd.Parameters.AddWithValue("?", If(PolicyNo, ""))
        Try
            olecmd.ExecuteNonQuery()
        Finally
            olecmd.Dispose()
            oleconn.Close()
            oleconn.Dispose()
        End Try
    End Sub
    Private Sub DeleteCusMaster(ByVal CusCode As String)
        Dim olecmd As OleDbCommand
        Dim oleconn As OleDbConnection
        oleconn = New OleDbConnection(m.strConnXLDB)
        If oleconn.State = ConnectionState.Closed Then
            oleconn.Open()
        End If
        Dim SQLS As String = "delete from  NewCustomarMaster where CusCode=?"
        olecmd = New OleDbCommand(SQLS, oleconn)
        olecmd.Parameters.AddWithValue("?", If(CusCode, ""))
        Try
            olecmd.ExecuteNonQuery()
        Finally
            olecmd.Dispose()
            oleconn.Close()
            oleconn.Dispose()
        End Try
    End Sub
    Private Sub DeleteTermMaster()
        Dim olecmd As OleDbCommand
        Dim oleconn As OleDbConnection
        oleconn = New OleDbConnection(m.strConnXLDB)
        If oleconn.State = ConnectionState.Closed Then
            oleconn.Open()
        End If
        ' Has no filter, so every row of TempPolMaster is removed, whichever agency is selected.
        Dim SQLS As String = "delete from TempPolMaster"
        olecmd = New OleDbCommand(SQLS, oleconn)
        Try
            olecmd.ExecuteNonQuery()
        Finally
            olecmd.Dispose()
            oleconn.Close()
            oleconn.Dispose()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' The grid was filled through u.strConnAgent, but the deletes go through m.strConnXLDB.
    ''' Policies are removed in a first pass and customers in a second, one connection per row.
    ''' </summary>
    Private Sub DeleteAll()
        PB01.Visible = True
        Label1.Visible = True
        Dim agnt As String
        Dim i As Integer
        Dim POLNUMBER As String
        Dim CUSTCODE As String
        For i = 0 To Me.DataGridView1.Rows.Count - 1
            ' Each row waits 100 ms in each pass, so 50 rows take about 10 seconds in all.
            System.Threading.Thread.Sleep(100)
            PB01.PerformStep()
            ' Wraps the bar back to zero so that long lists keep showing progress.
            If PB01.Value = 100 Then
                PB01.Value = 0
            End If
            POLNUMBER = DataGridView1.Rows(i).Cells(1).Value
            agnt = DataGridView1.Rows(i).Cells(3).Value
            DeletePolicyMaster(POLNUMBER)
        Next
        For i = 0 To Me.DataGridView1.Rows.Count - 1
            System.Threading.Thread.Sleep(100)
            PB01.PerformStep()
            If PB01.Value = 100 Then
                PB01.Value = 0
            End If
            POLNUMBER = DataGridView1.Rows(i).Cells(1).Value
            ' Column 3 holds CusCode, matching the order in which the grid rows are added.
            CUSTCODE = DataGridView1.Rows(i).Cells(3).Value
            DeleteCusMaster(CUSTCODE)
        Next
        DeleteTermMaster()
        ' The grid is cleared only after all deletes finish. An exception in a helper leaves the
        ' rows and the progress bar visible.
        DataGridView1.Rows.Clear()
        PB01.Visible = False
        Label1.Visible = False
        MsgBox("Completed..", MsgBoxStyle.Information, u.strCompany)
    End Sub

    Private Sub ReFreshMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PerFectNew.Module12.FillAgeents(GDComboAgencyCode)
    End Sub
    ''' <summary>
    ''' Turns a database null into an empty string and any other value into its string form.
    ''' </summary>
    Public Function NV(ByVal NullVals As Object)
        If IsDBNull(NullVals) Then
            Return ""
        Else
            Return CStr(NullVals)
        End If
    End Function
    Private Sub GDComboAgencyCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDComboAgencyCode.SelectedIndexChanged
        ' Clears the grid before reloading, so rows from the previous agency do not stay.
        DataGridView1.Rows.Clear()
        Dim SrNo As Integer = 0
        Dim oleconn As OleDbConnection = Nothing
        Dim olerd As OleDbDataReader = Nothing
        Try

            oleconn = New OleDbConnection(u.strConnAgent)
            If oleconn.State = ConnectionState.Closed Then
                oleconn.Open()
            End If
            Dim olecmd As OleDbCommand = New OleDbCommand("select * from NewPolicyMaster where AgencyCode=?", oleconn)
            olecmd.Parameters.AddWithValue("?", GDComboAgencyCode.Text)
            olerd = olecmd.ExecuteReader()
            While olerd.Read()
                ' Serial numbers restart at 1 for each agency load.
                SrNo = SrNo + 1
                Dim PolicyNumber As String = NV(olerd("PolicyNumber"))
                Dim PolName As String = NV(olerd("CusName"))
                Dim CusCode As String = NV(olerd("CusCode"))
                Dim AgentCode As String = NV(olerd("AgencyCode"))
                Me.DataGridView1.Rows.Add(SrNo, PolicyNumber, PolName, CusCode, AgentCode)
            End While
            olerd.Close()
            olerd = Nothing

            olecmd.Dispose()
            olecmd = Nothing

            oleconn.Close()
            oleconn.Dispose()
            oleconn = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, u.strCompany)
        Finally
            ' On success both references were already set to Nothing, so this cleans up only after
            ' an exception.
            If olerd IsNot Nothing Then olerd.Close()
            If oleconn IsNot Nothing Then oleconn.Dispose()
        End Try

    End Sub
End Class
