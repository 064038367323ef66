' Keeps a diary table in an OleDb database and shows its entries in D1. On load the status choices
' are filled and only entries whose xdaten begins with the date typed in txtDate are shown, while
' btnShowAll reloads every entry. Clicking a row stores its index in LineNo and copies that entry
' into the edit boxes. btnDelete then removes the entry whose xid is in column 0 of that row, and
' btnSave inserts the boxes' contents as a new entry. After a save or delete the full unfiltered
' list is reloaded, and each handler opens its own connection from m.strConnAgent and closes it
' when done.
Imports System.Data.OleDb

Public Class MyDiary
    ''' <summary>
    ''' Index of the last clicked row, set by D1_CellClick and read by btnDelete_Click; it is 0
    ''' until a row is clicked.
    ''' </summary>
    Dim LineNo As Integer

    Private Sub MyDiary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Left = 0
        Top = 0
        ComboStatus.Items.Add("ON")
        ComboStatus.Items.Add("HOT")
        ComboStatus.Items.Add("COLD")
        ComboStatus.Items.Add("OFF")
        ' The empty item lets the status be left blank, since the combo's text is what gets saved
        ' as xstatus.
        ComboStatus.Items.Add("")

        ' The first view is filtered by whatever txtDate holds when the form loads.
        ShowInGridSELECTED()
    End Sub
    ''' <summary>
    ''' Lists every entry sorted by xdaten then xtimen. The row count starts at 2 and grows by one
    ''' per record, so row i always exists when it is written: three records end with RowCount 5 and
    ''' rows 0 to 2 filled.
    ''' </summary>
    Private Sub ShowInGrid()
        D1.RowCount = 2
        Dim i As Integer = 0
        Dim com As OleDbCommand
        Dim rd As OleDbDataReader
        Dim myQuery As String
        myQuery = "select * from Diary order by xdaten, xtimen"

            Dim objConn = New OleDb.OleDbConnection(m.strConnAgent)
            If objConn.State = ConnectionState.Open Then
                objConn.Close()
            End If
            objConn.Open()

            com = New OleDbCommand(myQuery, objConn)
            rd = com.ExecuteReader
            Do While rd.Read

                D1.Item(0, i).Value = rd.Item("xid")
                ' Mid keeps the first 10 characters of the date and the first 8 of the time, the
                ' same widths as the 00/00/0000 and 00:00:00 placeholders used on save.
                D1.Item(1, i).Value = Mid(rd.Item("xdate"), 1, 10)
                D1.Item(2, i).Value = Mid(rd.Item("xtime"), 1, 8)

                D1.Item(5, i).Value = rd.Item("xname")
                D1.Item(6, i).Value = rd.Item("xpurpose")
                D1.Item(7, i).Value = rd.Item("xtel")
                D1.Item(8, i).Value = rd.Item("xminutes")
                D1.Item(9, i).Value = rd.Item("xStatus")

                ' Columns 3 and 4 show xdaten and xtimen, the fields the list is sorted by.
                D1.Item(3, i).Value = Mid(rd.Item("xdaten"), 1, 10)
                D1.Item(4, i).Value = Mid(rd.Item("xtimen"), 1, 8)

                i = i + 1

                D1.RowCount = D1.RowCount + 1
            Loop
            rd.Close()
            objConn.Close()








    End Sub
    ''' <summary>
    ''' Fills D1 in the same column layout as ShowInGrid, but only with entries whose first 10
    ''' characters of xdaten match the first 10 characters of txtDate.
    ''' </summary>
    Private Sub ShowInGridSELECTED()
        D1.RowCount = 2
        Dim i As Integer = 0
        Dim com As OleDbCommand
        Dim rd As OleDbDataReader
        Dim myQuery As String
        myQuery = "select * from Diary  where mid(xdaten,1,10) = ? order by  xdaten, xtimen "

            Dim objConn = New OleDb.OleDbConnection(m.strConnAgent)
            If objConn.State = ConnectionState.Closed Then
                objConn.Open()
            End If
            com = New OleDbCommand(myQuery, objConn)
            ' OleDb binds ? placeholders by position, so this single parameter fills the one ? and
            ' its name is not used for matching.
            com.Parameters.AddWithValue("@xdaten", Mid(txtDate.Text, 1, 10))
            rd = com.ExecuteReader
            Do While rd.Read

                D1.Item(0, i).Value = rd.Item("xid")
                D1.Item(1, i).Value = Mid(rd.Item("xdate"), 1, 10)
                D1.Item(2, i).Value = Mid(rd.Item("xtime"), 1, 8)
                D1.Item(5, i).Value = rd.Item("xname")
                D1.Item(6, i).Value = rd.Item("xpurpose")
                D1.Item(7, i).Value = rd.Item("xtel")
                D1.Item(8, i).Value = rd.Item("xminutes")
                D1.Item(9, i).Value = rd.Item("xStatus")


                D1.Item(3, i).Value = Mid(rd.Item("xdaten"), 1, 10)
                D1.Item(4, i).Value = Mid(rd.Item("xtimen"), 1, 8)

                i = i + 1

                D1.RowCount = D1.RowCount + 1
            Loop
            rd.Close()
            objConn.Close()


    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' LineNo is zero-based, so the prompt shows it plus one; Cancel leaves the entry in place.
        If MsgBox("entry at LineNo=" & LineNo + 1 & " shall be deleted ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
        Else
            Exit Sub
        End If

        Dim myQuery As String
        myQuery = "delete from Diary where xid = " & Val(D1.Item(0, LineNo).Value)
            Dim objConn = New OleDb.OleDbConnection(m.strConnAgent)

            If objConn.State = ConnectionState.Closed Then
                objConn.Open()
            End If
            Dim com = New OleDb.OleDbCommand(myQuery, objConn)
            com.ExecuteNonQuery()
            objConn.Close()
            ' Reloads all entries rather than the date-filtered view.
            ShowInGrid()

    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Empty next-date and next-time boxes get zero placeholders so those two columns are
        ' stored with text of the usual widths.
        If txtNMD.Text = "" Then txtNMD.Text = "00/00/0000"
        If txtNMT.Text = "" Then txtNMT.Text = "00:00:00"

        ' The nine placeholders are filled in the order the parameters are added below, which must
        ' follow this column list.
        Dim strQ As String = "insert into Diary(xdate, xtime,xname, xtel, xpurpose, xminutes, xstatus, xdateN, xtimeN)" & "values(?,?,?,?,?,?,?,?,?)"



            Dim objConnO = New OleDb.OleDbConnection(m.strConnAgent)
            If objConnO.State = ConnectionState.Open Then
                objConnO.Close()
            End If
            objConnO.Open()
            Dim ComO = New OleDb.OleDbCommand(strQ, objConnO)
            ComO.Parameters.AddWithValue("@xdate", txtDate.Text)
            ComO.Parameters.AddWithValue("@xtime", txttime.Text)
            ComO.Parameters.AddWithValue("@xname", txtname.Text)
            ComO.Parameters.AddWithValue("@xtel", txtPhone.Text)
            ComO.Parameters.AddWithValue("@xpurpose", txtPurpose.Text)
            ComO.Parameters.AddWithValue("@xminutes", txtminutes.Text)
            ComO.Parameters.AddWithValue("@xstatus", ComboStatus.Text)
            ComO.Parameters.AddWithValue("@xdateN", txtNMD.Text)
            ComO.Parameters.AddWithValue("@xtimeN", txtNMT.Text)
            ComO.ExecuteNonQuery()
            objConnO.Close()
            Me.ShowInGrid()

    End Sub

    Private Sub btnShowAll_Click(sender As Object, e As EventArgs) Handles btnShowAll.Click
        ShowInGrid()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ShowInGridSELECTED()
    End Sub

    ''' <summary>
    ''' Remembers the clicked row for Delete and copies that entry into the edit boxes; if several
    ''' records shared the xid, the last one read would fill the boxes.
    ''' </summary>
    Private Sub D1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles D1.CellClick
        LineNo = D1.CurrentRow.Index
        Dim myQuery As String
        myQuery = "select * from Diary where xid = " & Val(D1.Item(0, LineNo).Value)



            Dim objConn = New OleDb.OleDbConnection(m.strConnAgent)
            If objConn.State = ConnectionState.Closed Then
                objConn.Open()
            End If

            Dim Reader As OleDb.OleDbDataReader
            Reader = New OleDb.OleDbCommand(myQuery, objConn).ExecuteReader
            Do While Reader.Read
                txtDate.Text = Mid(Reader.Item("xdate"), 1, 10)
                txttime.Text = Mid(Reader.Item("xtime"), 1, 8)
                txtname.Text = Reader.Item("xname")
                txtPurpose.Text = Reader.Item("xpurpose")
                txtPhone.Text = Reader.Item("xtel")
                txtminutes.Text = Reader.Item("xminutes")
                ComboStatus.Text = Reader.Item("xStatus")
                ' The stored xdaten and xtimen are copied only when txtNMD already holds text;
                ' otherwise both boxes are reset to the zero placeholders.
                If Not txtNMD.Text = "" Then
                    txtNMD.Text = Mid(Reader.Item("xdaten"), 1, 10)
                    txtNMT.Text = Mid(Reader.Item("xtimen"), 1, 8)
                Else
                    txtNMD.Text = "00/00/0000"
                    txtNMT.Text = "00:00:00"
                End If

            Loop
            Reader.Close()
            Reader = Nothing
            objConn.Close()
            objConn.Dispose()
            objConn = Nothing
    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub
End Class
