' Prepares the GS06 form and works out the age from a typed date of birth. On load, it copies the
' title, name, age and date of birth from q, deletes every row from GScashflowtablesummary and
' GScashflowtable through q.strConnXLDB, and fills the tax, title and date combo boxes with their
' defaults. The age button reads txtDOB by fixed character positions as dd/mm/yyyy, checks each
' part, rewrites the text, and passes the three strings to CalAge. The back button empties
' GScashflowtable again but leaves GScashflowtablesummary as it is.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Partial Public Class GS06
    Inherits System.Windows.Forms.Form

    Private Sub GS06_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Top = 210
        Me.Left = 10
        btnFindPlans.Visible = False
        ComboPlans.Text = "90"

        txtAge.Text = q.age_txt
        txtDOB.Text = q.dob_txt

        txttitle.Text = q.title_txt
        txtName.Text = q.Name_txt
        ' Both tables are emptied on each load, so results from an earlier session do not carry
        ' into this one.
        Dim strDelQuery As String = "delete from GScashflowtablesummary"
        Dim mConnection As OleDbConnection = New OleDbConnection(q.strConnXLDB)
        If mConnection.State = ConnectionState.Closed Then
            mConnection.Open()
        End If
        Dim ocmdDel As New OleDbCommand(strDelQuery, mConnection)
        ocmdDel.ExecuteNonQuery()
        mConnection.Close()

        'clearing GScashflowtable at the start
        Dim strDelQuery1 As String = "delete from GScashflowtable "
        ' Each delete opens its own new connection, so the State check always finds it closed and
        ' opens it.
        Dim cnnXlCon1 As OleDbConnection = New OleDbConnection(q.strConnXLDB)
        If cnnXlCon1.State = ConnectionState.Closed Then
            cnnXlCon1.Open()
        End If
        Dim ocmdDel1 As New OleDbCommand(strDelQuery1, cnnXlCon1)
        ocmdDel1.ExecuteNonQuery()
        ocmdDel1.Dispose()
        ocmdDel1 = Nothing
        cnnXlCon1.Close()
        cnnXlCon1.Dispose()
        cnnXlCon1 = Nothing


        ComboTaxRate.Items.Add("30.90")
        ComboTaxRate.Items.Add("20.60")
        ComboTaxRate.Items.Add("10.30")
        ComboTaxRate.Items.Add("00.00")
        ComboTaxRate.Text = "30.90"

        'Change label is not visible initially
        lblModify.Visible = False

        Dim gintExcelColumns As Integer = 0
        Dim ginExcelrow As Integer = 0
        ginExcelrow = 0

        'Clear values in data grid 
        Do While ginExcelrow <= 10 '''this will run through column 0 to 10
            ' The grid indexer takes the column first, so the outer counter walks columns 0 to 10
            ' and this loop walks rows. DVG1 must have at least 11 columns or the indexer throws.
            For gintExcelColumns = 0 To (Me.DVG1.RowCount - 1)
                Me.DVG1(ginExcelrow, gintExcelColumns).Value = ""
            Next
            ginExcelrow = ginExcelrow + 1
        Loop
        Threading.Thread.Sleep(100)

        ' Cutting the grid to two rows happens after the clear, so only those two rows stay,
        ' already blanked.
        Me.DVG1.RowCount = 2

        txtInflationRate.Text = "00.00"


        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mr ")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Mrs ")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Miss ")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Mast ")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Smt ")
        txttitle.Items.Add("")
        txttitle.Text = "Mr."

        Dim x, count As Integer
        Dim intnow As Integer

        x = 0
        For x = 1 To 31
            ComboDD.Items.Add(x)
        Next

        For x = 1 To 12
            ComboMM.Items.Add(x)
        Next
        intnow = Microsoft.VisualBasic.DateAndTime.Now.Year
        Dim range As Integer = 10
        ' The year list runs from ten years before to ten years after the current year, 21 entries
        ' in all.
        Dim before As Integer = intnow - range
        Dim after As Integer = intnow + range
        For count = before To after
            ComboYYYY.Items.Add(count)
        Next

        ' The date combos start on today's day, month and year, not on the date of birth.
        ComboDD.Text = Microsoft.VisualBasic.DateAndTime.Now.Day
        ComboMM.Text = Microsoft.VisualBasic.DateAndTime.Now.Month
        ComboYYYY.Text = Microsoft.VisualBasic.DateAndTime.Now.Year


    End Sub


    Private Sub btnCalAge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalAge.Click
        Dim strDobDD As String = ""
        Dim strDobMM As String = ""
        Dim strdobYYYY As String = ""
        ' Mid reads fixed positions, so "05/03/1980" gives "05", "03" and "1980". Whatever
        ' characters sit at those positions are taken as they are.
        strDobDD = Mid(txtDOB.Text, 1, 2)
        strDobMM = Mid(txtDOB.Text, 4, 2)
        strdobYYYY = Mid(txtDOB.Text, 7, 4)

        ' Padding only helps when the text ends early. For "7", DD becomes "07", but the empty
        ' year then fails the length check.
        If strDobDD.Length < 2 Then
            strDobDD = "0" & strDobDD
        End If


        If strDobMM.Length < 2 Then
            strDobMM = "0" & strDobMM
        End If

        If (strdobYYYY.Length < 4) Then
            MsgBox("Invalid date entered. Pl. Rectify and  ensure the date of birth entered is in dd/mm/yyyy format", MsgBoxStyle.Information, q.strCompany)
            Exit Sub
        End If

        If Not IsNumeric(strDobDD) Then
            MsgBox("Invalid date entered. Pl. rectify and ensure the date of birth entered is in dd/mm/yyyy format", MsgBoxStyle.Information, q.strCompany)
            Exit Sub
        End If

        If Not IsNumeric(strDobMM) Then
            MsgBox("Invalid date entered. Pl. rectify and ensure the date of birth entered is in dd/mm/yyyy format", MsgBoxStyle.Information, q.strCompany)
            Exit Sub
        End If

        If Not IsNumeric(strdobYYYY) Then
            MsgBox("Invalid date entered. Pl. rectify.", MsgBoxStyle.Information, q.strCompany)
            Exit Sub
        End If


        ' The date is written back in its padded form before CalAge receives the same three parts.
        txtDOB.Text = strDobDD & "/" & strDobMM & "/" & strdobYYYY
        CalAge(strDobDD, strDobMM, strdobYYYY)

    End Sub

    ''' <summary>
    ''' Only GScashflowtable is emptied here, while the summary table keeps its rows until the next
    ''' load.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        'clearing GScashflowtable at the close
        Dim strDelQuery1 As String = "delete from GScashflowtable "
        Dim cnnXlCon1 As OleDbConnection = New OleDbConnection(q.strConnXLDB)
        If cnnXlCon1.State = ConnectionState.Closed Then
            cnnXlCon1.Open()
        End If
        Dim ocmdDel1 As New OleDbCommand(strDelQuery1, cnnXlCon1)
        ocmdDel1.ExecuteNonQuery()
        ocmdDel1.Dispose()
        ocmdDel1 = Nothing
        cnnXlCon1.Close()
        cnnXlCon1.Dispose()
        cnnXlCon1 = Nothing
    End Sub

End Class
