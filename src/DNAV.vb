' Downloads current NAV values from a web portal page for the plans listed in the local
' NAVdownloaded table, writes them back to that table and exports a text summary as CurrentNAV.xml
' in the application folder. The download button loads the stored serial numbers into a field
' array and starts the browser navigation. The browser's DocumentCompleted handler then matches
' each serial number to a span on the page, updates that row, rebuilds the inputtoXML table and
' writes the XML file. Setting the help label to "XML Generated" is what refreshes the grid,
' through the label's TextChanged handler.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.IO
Imports Perfect_Agent_Plus.PerFectNew

Public Class DNAV
    ''' <summary>
    ''' Row cursor for filling D1. It is kept between calls and reset to 0 after each fill.
    ''' </summary>
    Dim DR As Integer
    ''' <summary>
    ''' Filled from index 1 upward. Index 0 is never used.
    ''' </summary>
    Dim NAVSerialNumbers As Integer()
    Dim DLctr As Integer
    ''' <summary>
    ''' Page date taken from the first label element and stamped on every updated row.
    ''' </summary>
    Dim NAVDate As String
    ''' <summary>
    ''' Number of serial numbers loaded. It is the upper bound for the matching loop and the
    ''' progress bar.
    ''' </summary>
    Dim NAVctr As Integer
    Private Sub btnDownLoadNAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownLoadNAV.Click
        Dim SQL As String
        Dim dbConn As OleDbConnection
        Dim CMD As OleDbCommand
        Dim rs As OleDbDataReader
        Main.CheckKey()
        If InternetConnection() = True Then
            lblHelp.Text = ""
            ' Gives indices 0 to 56. Filling starts at 1, so at most 56 stored rows fit, and a
            ' 57th row throws IndexOutOfRangeException.
            ReDim NAVSerialNumbers(56)
            SQL = "select navserialnumber from navdownloaded"
            dbConn = New OleDb.OleDbConnection(strConnXLDB)
            If dbConn.State = ConnectionState.Closed Then
                dbConn.Open()
            End If
            NAVctr = 0
            CMD = New OleDbCommand(SQL, dbConn)
            rs = CMD.ExecuteReader
            Do While rs.Read
                NAVctr = NAVctr + 1
                NAVSerialNumbers(NAVctr) = rs("navserialnumber")
            Loop
            CMD.Dispose()
            CMD = Nothing
            dbConn.Close()
            dbConn.Dispose()
            dbConn = Nothing
            ' Navigation is asynchronous. The rest of the work runs in WB_DocumentCompleted and
            ' depends on NAVSerialNumbers and NAVctr being set above.
            Dim url As String = X.PortalBase() & "/LICEPS/portlets/visitor/CurrentNAV/CurrentNAVDay/CurrentNAVDayController.jpf"
            WB.Navigate(url)
            lblHelp.Text = "Nav DownLoad begins."

        Else
            MsgBox("No Internet connection!", MsgBoxStyle.Information, strCompany)
        End If
    End Sub
    Private Sub btnSelectNAV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectNAV.Click
        NAV2.Show()

    End Sub
    Private Sub BtnShowNAV1()
        Dim SQL As String
        Dim dbConn As OleDbConnection
        Dim CMD As OleDbCommand
        Dim rs As OleDbDataReader
        ' Setting RowCount to 1 drops rows from an earlier display. Data then goes into rows from
        ' DR upward.
        D1.RowCount = 1
        D1.RowCount = 2
        SQL = "select * from NAVdownloaded order by navserialnumber"
        dbConn = New OleDb.OleDbConnection(strConnXLDB)
        If dbConn.State = ConnectionState.Closed Then
            dbConn.Open()
        End If
        CMD = New OleDbCommand(SQL, dbConn)
        rs = CMD.ExecuteReader
        Do While rs.Read
            ' Each record fills row DR, and one row is appended so the next record has a target.
            ' After n records the data sits in rows 0 to n-1.
            D1.Item(0, DR).Value = rs("PlanCode") & "-" & rs("PlanName")
            D1.Item(1, DR).Value = rs("Fundtype")
            D1.Item(2, DR).Value = rs("Launchdate")
            D1.Item(3, DR).Value = rs("NAVdate")
            D1.Item(4, DR).Value = rs("NAV")
            DR = DR + 1
            D1.RowCount = D1.RowCount + 1
        Loop
        DR = 0
        rs.Close()
        rs = Nothing
        CMD.Dispose()
        CMD = Nothing
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing
    End Sub
    Private Sub BuildinputToXML()
        Dim SQL As String
        Dim dbConn As OleDbConnection
        Dim CMD As OleDbCommand
        Dim rs As OleDbDataReader
        Dim txt As String
        SQL = "select * from NAVdownloaded order by navserialnumber"
        dbConn = New OleDb.OleDbConnection(strConnXLDB)
        If dbConn.State = ConnectionState.Closed Then
            dbConn.Open()
        End If
        CMD = New OleDbCommand(SQL, dbConn)
        rs = CMD.ExecuteReader
        Do While rs.Read
            ' Builds one text line per plan in serial-number order. Each line becomes one
            ' inputtoXML row.
            txt = "   Plan: " & rs("PlanName") & "-" & rs("Plancode") & " FundType  " & rs("FundType") & "  Launched on  " & rs("Launchdate") & "   NAV  " & rs("NAV")
            writetoinputtoXML(txt)
        Loop
        CMD.Dispose()
        CMD = Nothing
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing
    End Sub
    Private Sub EmptyInputtoXML()
        Dim SQL As String
        Dim dbConn As OleDbConnection
        Dim CMD As OleDbCommand
        ' Clears the previous summary so a rebuild does not append to old lines.
        SQL = "delete * from inputtoXML"
        dbConn = New OleDb.OleDbConnection(strConnXLDB)
        If dbConn.State = ConnectionState.Closed Then
            dbConn.Open()
        End If
        CMD = New OleDbCommand(SQL, dbConn)
        CMD.ExecuteNonQuery()
        CMD.Dispose()
        CMD = Nothing
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing
    End Sub
    Private Sub ExportToXMLtable()
        ' Removes the old file first, so the export replaces it rather than depending on
        ' overwrite.
        If File.Exists(Application.StartupPath & "\CurrentNAV.xml") = True Then
            File.Delete(Application.StartupPath & "\CurrentNAV.xml")
        End If
        Dim ds As New DataSet
        Dim cn As New OleDbConnection(strConnXLDB)
        Dim ad As New OleDbDataAdapter("Select * from InputToXML", cn)
        ' Fill opens and closes the connection itself, so no explicit Open is needed.
        ad.Fill(ds)
        ds.WriteXml(Application.StartupPath & "\CurrentNAV.xml")
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
    Private Sub Navrecord(ByVal srlNo, ByVal navdata)
        Dim SQL As String
        Dim dbConn As OleDbConnection
        Dim CMD As OleDbCommand
        SQL = "insert into navtable (navserialnumber, navdata) values ( ?,?)"
        dbConn = New OleDb.OleDbConnection(strConnXLDB)
        If dbConn.State = ConnectionState.Closed Then
            dbConn.Open()
        End If
        CMD = New OleDbCommand(SQL, dbConn)
        ' OleDb binds ? placeholders by position, not by name. The AddWithValue order must match
        ' the column order in the SQL.
        CMD.Parameters.AddWithValue("@navserialnumber", srlNo)
        CMD.Parameters.AddWithValue("@navdata", CStr(navdata))
        CMD.ExecuteNonQuery()
        CMD.Dispose()
        CMD = Nothing
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing
    End Sub
    Private Sub UpdateNAV(ByVal NAVsrlNO, ByVal NAVdate, ByVal NAV)
        Dim SQL As String
        Dim dbConn As OleDbConnection
        Dim CMD As OleDbCommand
        ' Besides the NAV and date, every matched row gets launchdateNAV set to 10.00.
        SQL = "update NAVdownLoaded set NAV=?, navdate=? , launchdateNAV=10.00  where navserialnumber=?"
        dbConn = New OleDb.OleDbConnection(strConnXLDB)
        If dbConn.State = ConnectionState.Closed Then
            dbConn.Open()
        End If
        CMD = New OleDbCommand(SQL, dbConn)
        ' Val reads only the leading number. For example, "12.3456 " gives 12.3456, and text with
        ' no leading digits gives 0.
        CMD.Parameters.AddWithValue("@NAV", Val(NAV))
        CMD.Parameters.AddWithValue("@navdate", CStr(NAVdate))
        ' Added last because the serial-number placeholder is the third ? in the statement.
        CMD.Parameters.AddWithValue("@navserialnumber", NAVsrlNO)
        CMD.ExecuteNonQuery()
        CMD.Dispose()
        CMD = Nothing
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing
    End Sub
    Private Sub WB_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WB.DocumentCompleted
        Dim NAVs As HtmlElementCollection
        Dim element As HtmlElement
        Dim srlNO As Integer
        WB.Visible = False
        NAVs = WB.Document.GetElementsByTagName("label")
        ' DLctr starts at 1, so the first label makes it 2 and the loop stops there. Mid(…, 20,
        ' 10) keeps characters 20 to 29 of that label's text.
        DLctr = 1
        For Each element In NAVs
            DLctr = DLctr + 1
            If DLctr = 2 Then
                NAVDate = element.GetAttribute("innerText").ToString()
                NAVDate = Mid(NAVDate, 20, 10)
                Exit For
            End If
        Next
        PrgBar.Value = 1
        PrgBar.Maximum = NAVctr
        ' For each stored serial, spans are counted from 1 and serial n takes the text of the nth
        ' span. For example, serial 5 gets the fifth span. A serial larger than the span count
        ' leaves its row unchanged.
        For srlNO = 1 To NAVctr
            DLctr = 0
            NAVs = WB.Document.GetElementsByTagName("span")
            For Each element In NAVs
                DLctr = DLctr + 1
                If DLctr <> NAVSerialNumbers(srlNO) Then
                    PrgBar.Value = srlNO
                Else
                    Call UpdateNAV(DLctr, NAVDate, element.GetAttribute("innerText").ToString())
                    Exit For
                End If
            Next
        Next
        ' The order matters. The summary is cleared and rebuilt from the freshly updated rows
        ' before the grid refresh and the file export.
        EmptyInputtoXML()
        BuildinputToXML()
        ' This assignment raises lblHelp_TextChanged right away, so the grid is filled before the
        ' XML file is written.
        lblHelp.Text = "XML Generated"
        ExportToXMLtable()
        lblHelp.Text = "NAV Successfully Downloaded!"
    End Sub
    Private Sub writetoinputtoXML(ByVal txt)
        Dim SQL As String
        Dim dbConn As OleDbConnection
        Dim CMD As OleDbCommand
        ' Called once per summary line. Each call opens and closes its own connection.
        SQL = "insert into inputtoxml(combineddatafield) values(?)"
        dbConn = New OleDb.OleDbConnection(strConnXLDB)
        If dbConn.State = ConnectionState.Closed Then
            dbConn.Open()
        End If
        CMD = New OleDbCommand(SQL, dbConn)
        CMD.Parameters.AddWithValue("@combineddatafield", CStr(txt))
        CMD.ExecuteNonQuery()
        CMD.Dispose()
        CMD = Nothing
        dbConn.Close()
        dbConn.Dispose()
        dbConn = Nothing

    End Sub
    Private Sub lblHelp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHelp.TextChanged
        ' Only this exact text triggers the grid reload. The other status messages set elsewhere
        ' are ignored.
        If lblHelp.Text = "XML Generated" Then
            BtnShowNAV1()
        End If
    End Sub

End Class
