' Fills the shared TotalFamily grid with one master list at a time (families, companies or
' sub-agents) and gives the grid a cover image lookup. Each Show method clears the grid, reads its
' master table in code order and writes eight display cells per row. It then calls CountAllDetails
' for the ninth cell, which opens its own connection and counts the matching policy rows. So every
' listed row costs one extra query against NewPolicyMaster.
Imports System.Data.OleDb
Imports System.IO
Imports PdfSharp.Drawing
Imports Perfect_Agent_Plus.Common

Partial Public Class PolicyCalender
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an 800 by 800 white bitmap up front, converted through ToXImage, so a blank picture
    ''' is ready when no cover exists. For imageName "A12" it looks for
    ''' StartupPath\Images\Cover\Perfect\A12.jpg. It returns the file only when both the folder and
    ''' the file exist, and the blank in both other cases. The return type is undeclared, so callers
    ''' get Object.
    ''' </summary>
    Private Function ImageFind(ByVal imageName As String)
        Dim mybitmap As New Bitmap(800, 800)
        Dim mybitmapg As Graphics = Graphics.FromImage(mybitmap)
        mybitmapg.Clear(Color.White)
        ' The Graphics is released before conversion, and the bitmap is disposed right after it,
        ' so only the XImage outlives this block.
        mybitmapg.Dispose()
        Dim NoImage As XImage = ToXImage(mybitmap)
        mybitmap.Dispose()

        If Directory.Exists(Application.StartupPath & "\Images\Cover\Perfect\") = True Then
            If File.Exists(Application.StartupPath & "\Images\Cover\Perfect\" & imageName & ".jpg") = True Then
                Dim myimage As XImage = XImage.FromFile(Application.StartupPath & "\Images\Cover\Perfect\" & imageName & ".jpg")
                Return myimage
            Else
                Return NoImage
            End If
        Else
            Return NoImage
        End If
    End Function

    Private Sub ShowFamilyChart()
        ' Clearing first keeps the counter i in step with the row index, because the first added
        ' row is then row 0.
        TotalFamily.Rows.Clear()
        Dim i As Integer = 0
        Dim strFind As String = "select * from NewFamilyMaster order by FamilyCode asc"
        Dim oleConn As New OleDb.OleDbConnection(u.strConnAgent)
        If oleConn.State = ConnectionState.Closed Then oleConn.Open()
        Dim oleComm As New OleDb.OleDbCommand(strFind, oleConn)
        Dim oleReader As OleDb.OleDbDataReader = oleComm.ExecuteReader
        While oleReader.Read = True
            ' Each read adds one row and i then addresses that same row. Cells 0 to 7 follow the
            ' grid's column order: code, name, three address lines, mobile, telephone and email.
            TotalFamily.Rows.Add()
            TotalFamily.Rows(i).Cells(0).Value = Null(oleReader("FamilyCode"))
            TotalFamily.Rows(i).Cells(1).Value = Null(oleReader("FamilyName"))
            TotalFamily.Rows(i).Cells(2).Value = Null(oleReader("FamilyAdd1"))
            TotalFamily.Rows(i).Cells(3).Value = Null(oleReader("FamilyAdd2"))
            TotalFamily.Rows(i).Cells(4).Value = Null(oleReader("FamilyAdd3"))
            TotalFamily.Rows(i).Cells(5).Value = Null(oleReader("FamilyMob"))
            TotalFamily.Rows(i).Cells(6).Value = Null(oleReader("FamilyTel"))
            TotalFamily.Rows(i).Cells(7).Value = Null(oleReader("FamilyEmail"))
            Dim Pcode As String = Null(oleReader("FamilyCode"))
            ' Cell 8 is the number of policies whose CusFamilyCode equals this family's code,
            ' shown as text.
            Dim count As Integer = CountAllDetails("CusFamilyCode", Pcode)
            TotalFamily.Rows(i).Cells(8).Value = CStr(count)
            i = i + 1
        End While
        oleComm.Dispose()
        oleComm = Nothing
        oleConn.Close()
        oleConn.Dispose()
        oleConn = Nothing
    End Sub

    Private Sub ShowCompanyChart()
        ' Same layout as the family chart, reused for companies; the contact person's mobile and
        ' the land line fill cells 5 and 6.
        TotalFamily.Rows.Clear()
        Dim i As Integer = 0
        Dim strFind As String = "select * from NewCompanyMaster order by ComCode asc"
        Dim oleConn As New OleDb.OleDbConnection(u.strConnAgent)
        If oleConn.State = ConnectionState.Closed Then oleConn.Open()
        Dim oleComm As New OleDb.OleDbCommand(strFind, oleConn)
        Dim oleReader As OleDb.OleDbDataReader = oleComm.ExecuteReader
        While oleReader.Read = True
            TotalFamily.Rows.Add()
            TotalFamily.Rows(i).Cells(0).Value = Null(oleReader("ComCode"))
            TotalFamily.Rows(i).Cells(1).Value = Null(oleReader("ComName"))
            TotalFamily.Rows(i).Cells(2).Value = Null(oleReader("ComAdd1"))
            TotalFamily.Rows(i).Cells(3).Value = Null(oleReader("ComAdd2"))
            TotalFamily.Rows(i).Cells(4).Value = Null(oleReader("ComAdd3"))
            TotalFamily.Rows(i).Cells(5).Value = Null(oleReader("ComConPersionMob"))
            TotalFamily.Rows(i).Cells(6).Value = Null(oleReader("ComLand"))
            TotalFamily.Rows(i).Cells(7).Value = Null(oleReader("ComEmail"))
            Dim Pcode As String = Null(oleReader("ComCode"))
            ' Policies are matched on CusCompanyCode for companies.
            Dim count As Integer = CountAllDetails("CusCompanyCode", Pcode)
            TotalFamily.Rows(i).Cells(8).Value = CStr(count)
            i = i + 1
        End While
        oleComm.Dispose()
        oleComm = Nothing
        oleConn.Close()
        oleConn.Dispose()
        oleConn = Nothing
    End Sub

    Private Sub ShowAgentChart()
        TotalFamily.Rows.Clear()
        Dim i As Integer = 0
        Dim strFind As String = "select * from NewSubAgentMaster order by SACode asc"
        Dim oleConn As New OleDb.OleDbConnection(u.strConnAgent)
        If oleConn.State = ConnectionState.Closed Then oleConn.Open()
        Dim oleComm As New OleDb.OleDbCommand(strFind, oleConn)
        Dim oleReader As OleDb.OleDbDataReader = oleComm.ExecuteReader
        While oleReader.Read = True
            TotalFamily.Rows.Add()
            TotalFamily.Rows(i).Cells(0).Value = Null(oleReader("SACode"))
            TotalFamily.Rows(i).Cells(1).Value = Null(oleReader("SAName"))
            TotalFamily.Rows(i).Cells(2).Value = Null(oleReader("SAAdd1"))
            TotalFamily.Rows(i).Cells(3).Value = Null(oleReader("SAAdd2"))
            TotalFamily.Rows(i).Cells(4).Value = Null(oleReader("SAAdd3"))
            TotalFamily.Rows(i).Cells(5).Value = Null(oleReader("SAMob"))
            ' No telephone column is read for sub-agents, so cell 6 is set to an empty string,
            ' keeping the nine-column layout.
            TotalFamily.Rows(i).Cells(6).Value = ""
            TotalFamily.Rows(i).Cells(7).Value = Null(oleReader("SAEmail"))
            Dim Pcode As String = Null(oleReader("SACode"))
            ' Policies are matched on CusSubAgentCode for sub-agents.
            Dim count As Integer = CountAllDetails("CusSubAgentCode", Pcode)
            TotalFamily.Rows(i).Cells(8).Value = CStr(count)
            i = i + 1
        End While
        oleComm.Dispose()
        oleComm = Nothing
        oleConn.Close()
        oleConn.Dispose()
        oleConn = Nothing
    End Sub

    ''' <summary>
    ''' Counts the NewPolicyMaster rows where the given column equals FindValue by stepping through
    ''' every returned row. For example, if three policies carry CusFamilyCode "F01", the loop runs
    ''' three times and returns 3. No match returns 0.
    ''' </summary>
    Private Function CountAllDetails(ByVal FieldName As String, ByVal FindValue As String) As Integer
        Dim i As Integer = 0
        ' FieldName becomes part of the SQL text itself, while the value is bound below as the
        ' single positional "?" parameter. The three callers pass fixed column names.
        Dim strFind As String = "select * from NewPolicyMaster where " & FieldName & "=?"
        Dim oleConn As New OleDb.OleDbConnection(u.strConnAgent)
        ' A fresh connection is opened on each call, because the calling chart method still holds
        ' its own reader open on its connection.
        If oleConn.State = ConnectionState.Closed Then oleConn.Open()
        Dim oleComm As New OleDb.OleDbCommand(strFind, oleConn)
        oleComm.Parameters.AddWithValue("?", FindValue)
        Dim oleReader As OleDb.OleDbDataReader = oleComm.ExecuteReader
        While oleReader.Read = True
            i = i + 1
        End While
        oleComm.Dispose()
        oleComm = Nothing
        oleConn.Close()
        oleConn.Dispose()
        oleConn = Nothing
        Return i
    End Function
End Class
