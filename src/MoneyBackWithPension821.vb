' Builds a quotation for a money back plan joined with a follow-on plan 189. The calculate button
' checks the inputs, then runs three steps in a fixed order. FirstRound fills DVPlan with one
' premium row per plan and a total row. SecoundRound passes DVPlan's rows to the AllCal schedule
' routines. ThirdRound merges the money back schedule into a yearly summary in DataGridView2 and
' fills the summary boxes. Saving writes each DVPlan row to NewQuotations, and loading a quotation
' refills DVPlan from that table and reruns only the second and third steps.
Imports Perfect_Agent_Plus.Common
Public Class MoneyBackWithPension821

    ''' <summary>
    ''' FirstRound multiplies the rounded maturity total by this factor to get the plan 189 sum
    ''' assured; a maturity of 200000 gives Math.Round(200000 * mo) = 193237.
    ''' </summary>
    Dim mo As Double = 0.9661835749


    ''' <summary>
    ''' Checks run in order and stop at the first failure, so blank fields are reported before any
    ''' range check; Val on a blank box would give 0, but the blank checks catch it first. Age 13
    ''' and 45 pass while 12 and 46 fail; a sum assured of 100000 passes and 99999 fails.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtSA.Text = "" Then
            MsgBox("Please Enter Sum Assured...", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If txtAge.Text = "" Then
            MsgBox("Please Enter Age...", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If txtName.Text = "" Then
            MsgBox("Please Enter Name...", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If Val(txtSA.Text) < 100000.0 Then
            MsgBox("Please Enter Minimum Sum Assured Rs. 1,00,000", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If Val(txtAge.Text) > 45 Then
            MsgBox("Age Not Valid (13 To 45).", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        ElseIf Val(txtAge.Text) < 13 Then
            MsgBox("Age Not Valid (13 To 45).", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        ' The order matters: SecoundRound reads rows 0 and 1 of DVPlan, and ThirdRound reads
        ' DataGridView1, which SecoundRound fills.
        FirstRound()
        SecoundRound()
        ThirdRound()

    End Sub
    ''' <summary>
    ''' Clears the grids, then adds the plan row from AllCal results, a plan 189 row, and a Total
    ''' row, so DVPlan ends with the three rows the later steps expect.
    ''' </summary>
    Private Sub FirstRound()
        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim CAge As Integer = Val(txtAge.Text)
        Dim CT As Integer = Val(txtSA.Text)
        Dim DABYes As String = "Yes"
        Dim YlyBPrem As String = "Yearly"
        Dim Bonus As String = "0"
        Dim BonusYes As String = "No"
        Dim StrDOC As String = DOC.Text
        Dim Tax As String = ComboTRH.Text
        Dim DAB() As Double

        ' Called with code 921, age, 25 and 20, which also fill DVPlan columns 2 and 3. Indexes 0,
        ' 1, 2 and 4 feed the premium columns 14 to 17, index 6 goes to column 6, index 7 is the
        ' maturity total, and indexes 8 and 9 go to columns 20 and 21.
        Dim CAMT() As Double = AllCal.calMt(921, CAge, 25, 20, CT, 40, "NO", 0, "No", 0, "No")

        Dim TotaMat As Double = Math.Round(CAMT(7))
        DAB = AllCal.calDAB(921, CAge, 25, 20, CT)

        ' Index 0 of both arrays, times FirstYear_Tax, divided by 365 and rounded; the result goes
        ' to column 19 and is reused in the Total row.
        Dim YRTax As String = Math.Round((CAMT(0) + DAB(0)) * FirstYear_Tax / 365)
        DVPlan.Rows.Add(821, CAge, 25, 20, StrDOC, 1, CAMT(6), CAMT(0), DAB(5), DABYes, Tax, YlyBPrem, Bonus, BonusYes, Math.Round((CAMT(0) + DAB(0)) * FirstYear_Tax), Math.Round((CAMT(1) + DAB(1)) * FirstYear_Tax), Math.Round((CAMT(2) + DAB(2)) * FirstYear_Tax), Math.Round((CAMT(4) + DAB(4)) * FirstYear_Tax), 0, YRTax, CAMT(8), CAMT(9), txttitle.Text, txtName.Text, 0)
        ' Assumes DOC.Text is dd/mm/yyyy with the year at characters 7 to 10. Plan 189 starts 25
        ' years later.
        StrDOC = Mid(DOC.Text, 1, 6) + CStr(Val(Mid(DOC.Text, 7, 4)) + 25)
        ' Str puts a leading space before a positive number; CDbl on the next line reads it back
        ' to work out column 18.
        Dim SumAsured As String = Str(Math.Round(TotaMat * mo))
        DVPlan.Rows.Add(189, CAge, 0, 1, StrDOC, 10, SumAsured, SumAsured, "0", "0", "0", YlyBPrem, 0, "NO", 0, 0, 0, 0, Math.Round(CDbl(SumAsured) * FirstYear_Tax189), 0, 0, 0, txttitle.Text, txtName.Text, 0)

        ' The Total row copies row 0's figures only, so the plan 189 amount in column 18 is not
        ' added in and is written as "0".
        DVPlan.Rows.Add("Total", "", "", "", "", "", CAMT(6), "", DAB(5), "", "", "", "", "", DVPlan.Item(14, 0).Value, DVPlan.Item(15, 0).Value, DVPlan.Item(16, 0).Value, DVPlan.Item(17, 0).Value, "0", YRTax, "", "", "", "", "")

        ' Colours every row except the last one.
        For i As Integer = 0 To DVPlan.Rows.Count - 2
            DVPlan.Rows(i).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Next
    End Sub
    ''' <summary>
    ''' Needs the plan row at index 0 and the plan 189 row at index 1 of DVPlan, whether FirstRound
    ''' or AllDetails filled them. Clearing DataGridView2 here matters because ThirdRound only
    ''' appends to it.
    ''' </summary>
    Private Sub SecoundRound()
        DataGridView1.Rows.Clear()
        DataGridView1Pen.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim Term As Integer = DVPlan.Rows(0).Cells(6).Value
        Dim SA As Double = DVPlan.Rows(0).Cells(7).Value
        Dim DAB As Double = DVPlan.Rows(0).Cells(8).Value
        Dim DOC As String = DVPlan.Rows(0).Cells(4).Value
        Dim CAge As Integer = Val(txtAge.Text)
        ' The combo text is converted to Double without a check; the choices added in Load are all
        ' numeric.
        Dim Tax As Double = ComboTRH.Text

        ' Writes the money back schedule into DataGridView1, which ThirdRound reads.
        AllCal.GSF_MB821(921, CAge, 25, 20, DOC, 1, Term, SA, DAB, "Yes", Tax, 40, "No", "Yearly", Me.DataGridView1)

        DOC = DVPlan.Rows(1).Cells(4).Value
        SA = DVPlan.Rows(1).Cells(7).Value

        ' Plan 189 starts at the entry age plus 25. Its output goes to DataGridView3 and
        ' DataGridView1Pen, which ThirdRound does not read.
        AllCal.GSF_ENDOW189(CAge + 25, 10, SA, DOC, Tax, "Yearly", Me.DataGridView3, Me.DataGridView1Pen)
    End Sub
    ''' <summary>
    ''' Builds one DataGridView2 row per age, from the smallest to the largest age in column 1 of
    ''' DataGridView1. It then sums the matching schedule rows into those rows, appends a Total row
    ''' and fills the text boxes.
    ''' </summary>
    Private Sub ThirdRound()
        Dim StrDOC As String = DOC.Text
        Dim YR As Integer
        Dim TY As Integer
        Dim MaxY As Double = 100
        Dim MinY As Double = 0
        ' MaxY starts at 100 and MinY at 0, and the loop leaves MaxY at the smallest age and MinY
        ' at the largest, so the next loop counts upward; ages 30 to 55 give 26 rows. If
        ' DataGridView1 has no rows, the range is 100 to 0 and no row is added.
        For Each dr As DataGridViewRow In DataGridView1.Rows
            If dr.Cells(1).Value > MinY Then MinY = dr.Cells(1).Value
            If dr.Cells(1).Value < MaxY Then MaxY = dr.Cells(1).Value
        Next
        YR = 0
        TY = 0
        Dim Count As Integer = 0
        For Y As Double = MaxY To MinY
            ' The calendar year is the year in characters 7 to 10 of DOC.Text plus the row offset.
            TY = Val(Mid(StrDOC, 7, 4)) + YR
            DataGridView2.Rows.Add(TY, Y, "", "", "", "", "", "", "", "", "")
            YR += 1
        Next

        Dim AP, BP, CP, DP, EP, FP, GP, HP, IP As Integer
        AP = 0
        BP = 0
        CP = 0
        DP = 0
        EP = 0
        FP = 0
        GP = 0
        HP = 0
        IP = 0
        ' For each summary row, adds columns 2 to 9 of every schedule row with the same age, so
        ' several schedule rows for one age add up to one row; Val turns blanks into 0. A match
        ' also resets column 10 to 0, and the next loop fills it.
        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            For j As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView2.Item(1, i).Value = DataGridView1.Item(1, j).Value Then
                    DataGridView2.Item(2, i).Value = Val(DataGridView2.Item(2, i).Value) + Val(DataGridView1.Item(2, j).Value)
                    DataGridView2.Item(3, i).Value = Val(DataGridView2.Item(3, i).Value) + Val(DataGridView1.Item(3, j).Value)
                    DataGridView2.Item(4, i).Value = Val(DataGridView2.Item(4, i).Value) + Val(DataGridView1.Item(4, j).Value)
                    DataGridView2.Item(5, i).Value = Val(DataGridView2.Item(5, i).Value) + Val(DataGridView1.Item(5, j).Value)
                    DataGridView2.Item(6, i).Value = Val(DataGridView2.Item(6, i).Value) + Val(DataGridView1.Item(6, j).Value)
                    DataGridView2.Item(7, i).Value = Val(DataGridView2.Item(7, i).Value) + Val(DataGridView1.Item(7, j).Value)
                    DataGridView2.Item(8, i).Value = Val(DataGridView2.Item(8, i).Value) + Val(DataGridView1.Item(8, j).Value)
                    DataGridView2.Item(9, i).Value = Val(DataGridView2.Item(9, i).Value) + Val(DataGridView1.Item(9, j).Value)
                    DataGridView2.Item(10, i).Value = 0

                End If
            Next
        Next
        Dim PreFY As Integer = 0
        Dim PreY As Integer = 0
        Dim PreMT As Integer = 0
        Dim ECS As Integer = 0
        Dim ECS2 As Integer = 0
        Dim SV As Integer = 0
        ' Sets three columns of the 26th summary row (index 25) to "0" before the totals are
        ' taken, so those amounts are left out of the row and of the totals. The grid must hold at
        ' least 26 rows at this point.
        DataGridView2.Item(4, 25).Value = "0"
        DataGridView2.Item(6, 25).Value = "0"
        DataGridView2.Item(9, 25).Value = "0"

        For i As Integer = 0 To DataGridView2.Rows.Count - 1
            PreY += DataGridView2.Item(4, i).Value
            PreMT += DataGridView2.Item(5, i).Value
            PreFY += DataGridView2.Item(6, i).Value
            ECS += DataGridView2.Item(9, i).Value
            ' Column 10 gets column 9 minus column 6 only when the result is not negative; 12000
            ' and 10000 store 2000 and add 2000 to ECS2. A negative result leaves column 10 as it
            ' was, 0 or blank.
            SV = Val(DataGridView2.Item(9, i).Value) - Val(DataGridView2.Item(6, i).Value)
            If SV >= 0 Then
                DataGridView2.Item(10, i).Value = SV
                ECS2 += DataGridView2.Item(10, i).Value

            End If
        Next
        DataGridView2.Rows.Add("Total", "", "", "", PreY, PreMT, PreFY, "", "", ECS, ECS2)

        ' Age and year 26 years after the start: an entry age of 30 gives 56, and the year part of
        ' DOC.Text gets 26 added.
        txtPAge.Text = Val(txtAge.Text) + 26
        txtPYear.Text = Mid(DOC.Text, 1, 6) + CStr(Val(Mid(DOC.Text, 7, 4)) + 26)
        ' These four boxes read the row two places from the end of DataGridView2, after the Total
        ' row was appended.
        txtPAmount.Text = DataGridView2.Item(9, DataGridView2.RowCount - 2).Value
        txtPlAge.Text = DataGridView2.Item(1, DataGridView2.RowCount - 2).Value
        txtPlYear.Text = Mid(DOC.Text, 1, 6) & DataGridView2.Item(0, DataGridView2.RowCount - 2).Value
        txtPlAount.Text = DataGridView2.Item(9, DataGridView2.RowCount - 2).Value
        ' Each of the four boxes shows 15 percent of the sum assured, rounded; 100000 gives 15000.
        txtFMB.Text = Math.Round(Val(txtSA.Text) * 0.15)
        txtSMB.Text = Math.Round(Val(txtSA.Text) * 0.15)
        txtTMB.Text = Math.Round(Val(txtSA.Text) * 0.15)
        txt4MB.Text = Math.Round(Val(txtSA.Text) * 0.15)

    End Sub

    ''' <summary>
    ''' Fills the title list (its last item blank), gets a new quotation number and loads the combo
    ''' choices with "0" selected.
    ''' </summary>
    Private Sub MoneyBackWithPension821_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        txttitle.Items.Add("")
        txttitle.Text = "Mr."
        QID.Text = CountNextValue("NewQuotations")

        ComboTRH.Items.Clear()
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "0"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' DataGridView2 only has rows after a calculation or after a quotation is loaded.
        If DataGridView2.Rows.Count < 1 Then
            MsgBox("Please Calculate First...", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        If txtName.Text = "" Then
            MsgBox("Please Enter Name.....", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        GeneratePresentationMBP821.Show()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DVPlan.Rows.Count < 1 Then
            MsgBox("Please Calculate First ..", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        ' When CheckQuotations returns 1, a second save under the same QID is blocked; Button8
        ' gives a new number.
        If CheckQuotations(QID.Text) = 1 Then
            MsgBox("Quotation Already saved..", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        With DVPlan
            ' Saves every DVPlan row except the last one as its own record under the same QID,
            ' with grid column X going to CH(X + 2).
            For X As Integer = 0 To .Rows.Count - 2

                ' Holds indexes 0 to 35, the 36 fields InsertQuotation reads.
                Dim CH(35) As String
                CH(0) = QID.Text
                CH(1) = "MBP821"
                CH(2) = .Item(0, X).Value
                CH(3) = .Item(1, X).Value
                CH(4) = .Item(2, X).Value
                CH(5) = .Item(3, X).Value
                CH(6) = .Item(4, X).Value
                CH(7) = .Item(5, X).Value
                CH(8) = .Item(6, X).Value
                CH(9) = .Item(7, X).Value
                CH(10) = .Item(8, X).Value
                CH(11) = .Item(9, X).Value
                CH(12) = .Item(10, X).Value
                CH(13) = .Item(11, X).Value
                CH(14) = .Item(12, X).Value
                CH(15) = .Item(13, X).Value
                CH(16) = .Item(14, X).Value
                CH(17) = .Item(15, X).Value
                CH(18) = .Item(16, X).Value
                CH(19) = .Item(17, X).Value
                CH(20) = .Item(18, X).Value
                CH(21) = .Item(19, X).Value
                CH(22) = .Item(20, X).Value
                CH(23) = .Item(21, X).Value
                CH(24) = .Item(22, X).Value
                CH(25) = .Item(23, X).Value
                CH(26) = .Item(24, X).Value
                CH(27) = .Item(25, X).Value
                CH(28) = .Item(26, X).Value
                CH(29) = .Item(27, X).Value
                CH(30) = txtDOB.Text
                CH(31) = 0
                CH(32) = ""
                CH(33) = "MBP821"
                CH(34) = ""
                CH(35) = ""

                InsertQuotation(CH)
            Next
        End With
        MsgBox("Quotation Saved successfully..", MsgBoxStyle.Information, q.strCompany)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Clears the list and shows Panel2, then adds one OldQT row per record read; CZ tracks the
        ' index of the row just added.
        OldQT.Rows.Clear()
        Panel2.Visible = True
        Dim CZ As Integer = 0
        Dim rd As OleDb.OleDbDataReader
        ' Lists only quotations stored with QPID 'MBP821'; DISTINCT folds the rows of one
        ' quotation into one entry when they share the code, name and age.
        Dim sqlstr As String = "select DISTINCT QTCode,CName,CAge from NewQuotations where QPID='MBP821'"
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(u.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sqlstr, cn)
        rd = cmd.ExecuteReader()
        While rd.Read() = True
            OldQT.Rows.Add()

            OldQT.Rows(CZ).Cells(0).Value = rd("QTCode")
            OldQT.Rows(CZ).Cells(1).Value = rd("CName")
            OldQT.Rows(CZ).Cells(2).Value = rd("CAge")
            CZ += 1


        End While
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Panel2.Visible = False
    End Sub

    Private Sub OldQT_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles OldQT.CellClick
        ' A click on the header row gives a row index of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Panel2.Visible = False
        Dim I As Integer = e.RowIndex
        Dim QT As String = OldQT.Item(0, I).Value
        AllDetails(QT)

    End Sub
    ''' <summary>
    ''' Rebuilds DVPlan from every stored row for QT and puts the first row's customer fields back
    ''' into the form. It then reruns SecoundRound and ThirdRound on the stored figures instead of
    ''' running FirstRound.
    ''' </summary>
    Private Sub AllDetails(ByVal QT As String)
        DVPlan.Rows.Clear()
        Dim IZ As Integer = 0
        Dim rd As OleDb.OleDbDataReader
        Dim sqlstr As String = "select * from NewQuotations where QTCode=?"
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(u.strConnAgent)
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sqlstr, cn)
        ' OleDb binds parameters by their position at each ?, not by name; if QT is Nothing, an
        ' empty string is sent instead.
        cmd.Parameters.AddWithValue("@QTCode", If(QT, ""))
        rd = cmd.ExecuteReader()
        Dim TSGLD As Integer = 0
        Dim TSGLW As Integer = 0
        Dim D2 As Integer = 0
        Dim DMB As Integer = 0
        Dim DLY As Integer = 0
        While rd.Read() = True
            ' Only the first record fills the form fields; every record becomes a DVPlan row.
            If IZ < 1 Then
                QID.Text = rd("QTCode")
                txttitle.Text = rd("CTitle")
                txtName.Text = rd("CName")
                DOC.Text = rd("DOC")
                txtDOB.Text = rd("CDOB")
                txtAge.Text = rd("CAge")
                ComboTRH.Text = rd("Tax")
                txtSA.Text = rd("SA")
            End If

            DVPlan.Rows.Add()
            DVPlan.Item(0, IZ).Value = rd("Plan")
            DVPlan.Item(1, IZ).Value = rd("CAge")
            DVPlan.Item(2, IZ).Value = rd("Term")
            DVPlan.Item(3, IZ).Value = rd("PPT")
            DVPlan.Item(4, IZ).Value = rd("DOC")
            DVPlan.Item(5, IZ).Value = rd("SO")
            DVPlan.Item(6, IZ).Value = rd("SA")
            DVPlan.Item(7, IZ).Value = rd("YlyBPrem")
            DVPlan.Item(8, IZ).Value = rd("AccSA")
            DVPlan.Item(9, IZ).Value = rd("DABYes")
            DVPlan.Item(10, IZ).Value = rd("Tax")
            DVPlan.Item(11, IZ).Value = rd("Mode")
            DVPlan.Item(12, IZ).Value = rd("Bonus")
            DVPlan.Item(13, IZ).Value = rd("BonusYes")
            DVPlan.Item(14, IZ).Value = rd("Yly")
            DVPlan.Item(15, IZ).Value = rd("Hly")
            DVPlan.Item(16, IZ).Value = rd("Qly")
            DVPlan.Item(17, IZ).Value = rd("ECS")
            DVPlan.Item(18, IZ).Value = rd("Sgl")
            DVPlan.Item(19, IZ).Value = rd("Dly")
            DVPlan.Item(20, IZ).Value = rd("RBonus")
            DVPlan.Item(21, IZ).Value = rd("RFAB")
            DVPlan.Item(22, IZ).Value = rd("CTitle")
            DVPlan.Item(23, IZ).Value = rd("CName")
            DVPlan.Item(24, IZ).Value = rd("DAge")
            ' DMB sums column 19 over all loaded rows for the Total row, while FirstRound's Total
            ' shows only row 0's value there.
            DMB = DMB + CInt(rd("Dly"))
            IZ += 1


        End While
        cmd.Dispose()
        cmd = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
        ' The other totals copy row 0, the same layout FirstRound uses.
        DVPlan.Rows.Add("Total", "", "", "", "", "", DVPlan.Item(6, 0).Value, "", DVPlan.Item(8, 0).Value, "", "", "", "", "", DVPlan.Item(14, 0).Value, DVPlan.Item(15, 0).Value, DVPlan.Item(16, 0).Value, DVPlan.Item(17, 0).Value, "0", DMB, "", "", "", "", "")
        For i As Integer = 0 To DVPlan.Rows.Count - 2
            DVPlan.Rows(i).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Next
        SecoundRound()
        ThirdRound()

    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        ' Once set, all later typing in the box comes out in upper case.
        Me.txtName.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Lets through backspace (8) and the digits 0 to 9 (48 to 57) and drops every other key,
    ''' including a decimal point. Pasted text is not filtered here; Val at the calculate step reads
    ''' only its leading number.
    ''' </summary>
    Private Sub txtSA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSA.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Gets a fresh quotation number, so the same figures can be saved again under a new QID.
        QID.Text = CountNextValue("NewQuotations")
    End Sub
End Class
