' Builds, saves and reloads a quotation made of an 820 plan row and a 189 plan row on a Windows
' form. Button1 validates the inputs, then FirstRound fills DVPlan, SecoundRound reads DVPlan's
' first two rows to fill DataGridView1 and DataGridView1Pen, and ThirdRound folds DataGridView1
' into the year-by-year grid DataGridView2 and the result text boxes. The rounds must run in that
' order, since each reads grids the previous one wrote. Saving writes every DVPlan row except the
' last to NewQuotations. Loading rebuilds DVPlan from the database and reruns only the second and
' third rounds, so the stored figures are used as they are.
Imports Perfect_Agent_Plus.AllCal
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Partial Public Class MoneyBackWithPension820
    Dim mo As Double = 0.9661835749 'MONARY FACTOR
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Empty fields are checked before the range checks, because Val("") returns 0 and would
        ' otherwise show the minimum-amount or age message instead.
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
        ' The key-press handlers let only digits and backspace into txtSA and txtAge, so Val here
        ' normally sees a plain number.
        If Val(txtSA.Text) < 100000 Then
            MsgBox("Please Enter Minimum Sum Assured Rs. 1,00,000", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        ' Together with the next check, this accepts ages 13 to 45 inclusive; for example, 45
        ' passes and 46 is rejected.
        If Val(txtAge.Text) > 45 Then
            MsgBox("Age Not Valid (13 To 45).", MsgBoxStyle.Critical, u.strCompany)

            Exit Sub
        End If

        If Val(txtAge.Text) < 13 Then
            MsgBox("Age Not Valid (13 To 45).", MsgBoxStyle.Critical, u.strCompany)

            Exit Sub
        End If

        ' Order matters: SecoundRound reads DVPlan rows 0 and 1 written by FirstRound, and
        ' ThirdRound reads DataGridView1 written by SecoundRound.
        FirstRound()
        SecoundRound()
        ThirdRound()

    End Sub

    Private Sub FirstRound()

        ' All result grids are cleared so a second calculation does not append to the rows of the
        ' first.
        DVPlan.Rows.Clear()
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim age, sa As Integer
        Dim cac, dob As String
        Dim TMB As Double

        Dim M() As Double
        Dim D() As Double

        Dim Z As String
        Dim T As String

        Dim RQ As String
        Dim AST As String
        Dim rt As String

        age = Val(txtAge.Text)
        sa = Val(txtSA.Text)

        AST = "Yes"
        T = "Yearly"
        RQ = "0"
        cac = "No"

        dob = DOC.Text
        rt = ComboTRH.Text


        ' The calMt and calDAB result arrays are read only by index below: M(0), M(1), M(2) and
        ' M(4) go into columns 14 to 17, M(6) into column 6, M(8) and M(9) into columns 20 and 21,
        ' and M(7) gives TMB for the 189 row.
        M = calMt(920, age, 20, 15, sa, 40, "NO", 0, "No", 0, "No")
        TMB = Math.Round(M(7))


        D = calDAB(920, age, 20, 15, sa)

        ' Z is the first-year amount divided by 365 and rounded; if (M(0)+D(0))*FirstYear_Tax is
        ' 36500, Z is 100. It goes into column 19, which is saved and reloaded as Dly.
        Z = Math.Round((M(0) + D(0)) * FirstYear_Tax / 365)

        ' Row 0 must stay the 820 row, because SecoundRound and the total row read it by index.
        ' Its column order is the one Button3 saves and AllDetails reloads.
        DVPlan.Rows.Add(820, age, 20, 15, dob, 1, M(6), M(0), D(5), AST, rt, T, RQ, cac, Math.Round((M(0) + D(0)) * FirstYear_Tax), Math.Round((M(1) + D(1)) * FirstYear_Tax), Math.Round((M(2) + D(2)) * FirstYear_Tax), Math.Round((M(4) + D(4)) * FirstYear_Tax), 0, Z, M(8), M(9), txttitle.Text, txtName.Text, 0, 0, 0, 0)

        ' Keeps the first 6 characters of DOC and adds 20 to the 4-character year at position 7.
        dob = Mid(DOC.Text, 1, 6) & CStr(Val(Mid(DOC.Text, 7, 4)) + 20)
        Dim TI As String
        ' TI is TMB scaled by mo and rounded; for M(7) = 10350 it gives 10000. Str adds a leading
        ' space, so TI is " 10000", and the next line converts it back to a number when
        ' multiplying.
        TI = Str(Math.Round(TMB * mo))
        ' Row 1 is the 189 row: term 0, premium paying term 1, the shifted date, and TI as both
        ' amount and premium. SecoundRound reads its date and premium from this row.
        DVPlan.Rows.Add(189, age, 0, 1, dob, 10, TI, TI, "0", "0", "0", T, 0, "NO", 0, 0, 0, 0, Math.Round(TI * FirstYear_Tax189), 0, 0, 0, txttitle.Text, txtName.Text, 0, 0, 0, 0)



        ' The total row copies columns 6, 8 and 14 to 17 from row 0 and puts Z in column 19, so
        ' the 189 row's column 18 amount is not added into it.
        DVPlan.Rows.Add("Total", "", "", "", "", "", M(6), "", D(5), "", "", "", "", "", DVPlan.Item(14, 0).Value, DVPlan.Item(15, 0).Value, DVPlan.Item(16, 0).Value, DVPlan.Item(17, 0).Value, "0", Z, "", "", "", "", "", "", "", "")

        ' The loop stops one short of the last grid row when colouring.
        For A As Int32 = 0 To DVPlan.Rows.Count - 2
            DVPlan.Rows(A).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Next

    End Sub


    Private Sub SecoundRound()

        DataGridView1.Rows.Clear()
        DataGridView1Pen.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim age, sa As Integer
        Dim cac As String
        Dim ar As Double
        Dim TMB As Double

        ' Column 8 holds D(5) from calDAB, not M(7), so TMB here is a different value from TMB in
        ' FirstRound.
        sa = DVPlan.Rows(0).Cells(6).Value
        ar = DVPlan.Rows(0).Cells(7).Value
        TMB = DVPlan.Rows(0).Cells(8).Value
        cac = DVPlan.Rows(0).Cells(4).Value
        age = Val(txtAge.Text)
        Dim RT As Double
        ' Assigning the combo text to a Double relies on it being numeric. The Load handler offers
        ' only "0", "10.3", "20.6" and "30.9".
        RT = ComboTRH.Text

        GSF_MB820(920, age, 20, 15, cac, 1, sa, ar, TMB, "Yes", RT, 40, "No", "Yearly", DataGridView1)
        ' The 189 row's date is the commencement date moved 20 years ahead, so its schedule starts
        ' at age + 20 and runs for 10 years.
        cac = DVPlan.Rows(1).Cells(4).Value
        ar = DVPlan.Rows(1).Cells(7).Value
        GSF_ENDOW189(age + 20, 10, ar, cac, RT, "Yearly", DataGridView3, DataGridView1Pen)

    End Sub

    Private Sub ThirdRound()
        Dim n, a As Integer
        Dim Sd As String
        Sd = DOC.Text

        Dim z, z1, j, k, a1, a2 As Integer
        Dim pa, pa1 As Integer
        'display
        Dim List1 As Double = 100
        Dim list2 As Double = 0

        ' The loop finds the smallest and largest column 1 values in DataGridView1. List1 starts
        ' at 100 and list2 at 0, so values outside 0 to 100 only move one bound.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Cells(1).Value > list2 Then
                list2 = row.Cells(1).Value
            End If

            If row.Cells(1).Value < List1 Then
                List1 = row.Cells(1).Value
            End If
        Next

        n = 0
        a2 = 0
        z = 0
        ' One summary row is made for each whole value from the minimum to the maximum, and the
        ' year advances by one each row from DOC's year. A range from 31 to 50 gives 20 rows.
        For xx2 As Double = List1 To list2
            a2 = Val(Mid(Sd, 7, 4)) + n
            DataGridView2.Rows.Add(a2, xx2, "", "", "", "", "", "", "", "", "")
            n = n + 1
        Next

        z1 = 0
        k = 0
        a1 = 0
        a = 0
        j = 0
        pa1 = 0
        pa = 0


        ' Each summary row adds columns 2 to 9 of every DataGridView1 row with the same column 1
        ' value. Val turns empty cells into 0, so the running sums start cleanly from "". Column
        ' 10 is set to 0 only where at least one match was found.
        For xx As Integer = 0 To DataGridView2.Rows.Count() - 1
            For xx2 As Integer = 0 To DataGridView1.Rows.Count() - 1
                If DataGridView2.Item(1, xx).Value = DataGridView1.Item(1, xx2).Value Then

                    DataGridView2.Item(2, xx).Value = Val(DataGridView2.Item(2, xx).Value) + Val(DataGridView1.Item(2, xx2).Value)
                    DataGridView2.Item(3, xx).Value = Val(DataGridView2.Item(3, xx).Value) + Val(DataGridView1.Item(3, xx2).Value)
                    DataGridView2.Item(4, xx).Value = Val(DataGridView2.Item(4, xx).Value) + Val(DataGridView1.Item(4, xx2).Value)
                    DataGridView2.Item(5, xx).Value = Val(DataGridView2.Item(5, xx).Value) + Val(DataGridView1.Item(5, xx2).Value)
                    DataGridView2.Item(6, xx).Value = Val(DataGridView2.Item(6, xx).Value) + Val(DataGridView1.Item(6, xx2).Value)
                    DataGridView2.Item(7, xx).Value = Val(DataGridView2.Item(7, xx).Value) + Val(DataGridView1.Item(7, xx2).Value)
                    DataGridView2.Item(8, xx).Value = Val(DataGridView2.Item(8, xx).Value) + Val(DataGridView1.Item(8, xx2).Value)
                    DataGridView2.Item(9, xx).Value = Val(DataGridView2.Item(9, xx).Value) + Val(DataGridView1.Item(9, xx2).Value)
                    DataGridView2.Item(10, xx).Value = 0
                End If
            Next
        Next

        Dim tp As Integer
        tp = 0
        a = 0
        a2 = 0
        a1 = 0
        a1 = 0
        pa = 0

        ' This needs at least 21 summary rows, or the index fails. It blanks columns 4, 6 and 9 of
        ' the row at index 20, so that row adds nothing from them to the totals and its column 10
        ' becomes 0.
        DataGridView2(4, 20).Value = "0"
        DataGridView2(6, 20).Value = "0"
        DataGridView2(9, 20).Value = "0"

        For xx As Integer = 0 To DataGridView2.Rows.Count() - 1

            a2 += (DataGridView2.Item(4, xx).Value)
            a1 += (DataGridView2.Item(5, xx).Value)
            a += (DataGridView2.Item(6, xx).Value)
            tp += (DataGridView2.Item(9, xx).Value)

            ' Column 10 is column 9 minus column 6, kept only when it is not negative. For 500 and
            ' 300 it stores 200 and adds it to pa. A negative difference leaves the cell as it was
            ' and adds nothing.
            z = Val(DataGridView2.Item(9, xx).Value) - Val(DataGridView2.Item(6, xx).Value)

            If z >= 0 Then
                DataGridView2.Item(10, xx).Value = z
                pa += (DataGridView2.Item(10, xx).Value)

            End If

        Next

        ' The total row sums columns 4, 5, 6, 9 and 10. The text boxes below then read the row
        ' just above it.
        DataGridView2.Rows.Add("Total", "", "", "", a2, a1, a, "", "", tp, pa)
        ' The pension fields are placed 21 years after entry. Age 30 gives 51, and DOC's year gets
        ' the same +21 shift.
        txtPAge.Text = Val(txtAge.Text) + 21
        txtPYear.Text = Mid(DOC.Text, 1, 6) & CStr(Val(Mid(DOC.Text, 7, 4)) + 21)
        txtPAmount.Text = DataGridView2.Item(9, DataGridView2.RowCount - 2).Value
        txtPlAge.Text = DataGridView2.Item(1, DataGridView2.RowCount - 2).Value
        txtPlYear.Text = Mid(DOC.Text, 1, 6) & DataGridView2.Item(0, DataGridView2.RowCount - 2).Value
        txtPlAount.Text = DataGridView2.Item(9, DataGridView2.RowCount - 2).Value
        ' Each of the three text boxes shows 20% of the sum assured; 100000 gives 20000.
        txtFMB.Text = Math.Round(Val(txtSA.Text) * 0.2)
        txtSMB.Text = Math.Round(Val(txtSA.Text) * 0.2)
        txtTMB.Text = Math.Round(Val(txtSA.Text) * 0.2)
    End Sub

    Private Sub MoneyBackWithPension820_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        ComboTRH.Items.Clear()
        ' These tax-rate options are the values SecoundRound converts to a Double.
        ComboTRH.Items.Add("0")
        ComboTRH.Items.Add("10.3")
        ComboTRH.Items.Add("20.6")
        ComboTRH.Items.Add("30.9")
        ComboTRH.Text = "0"

        ' QID gets the next quotation code from CountNextValue for the NewQuotations table.
        ' Button8 repeats this to refresh it.
        QID.Text = CountNextValue("NewQuotations")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGridView2.Rows.Count < 1 Then
            MsgBox("Please Calculate First...", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If

        If txtName.Text = "" Then
            MsgBox("Please Enter Name.....", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        GeneratePresentationMBP820.Show()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DVPlan.Rows.Count < 1 Then
            MsgBox("Please Calculate First ..", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If
        ' A result of 1 from CheckQuotations means the code already exists, and nothing is
        ' inserted.
        If CheckQuotations(QID.Text) = 1 Then
            MsgBox("Quotation Already saved..", MsgBoxStyle.Critical, q.strCompany)
            Exit Sub
        End If

        With DVPlan
            ' One InsertQuotation call is made per DVPlan row, stopping one short of the last row.
            ' Every row shares the same QTCode, so AllDetails can read them back together.
            For i As Int32 = 0 To .Rows.Count - 2
                ' The array has 36 slots. Slot i+2 holds grid column i for columns 0 to 27, and
                ' slots 30 to 35 hold the birth date and fixed plan values.
                Dim stracc(35) As String
                Dim qtc, qpl, Sdate, pt, rt, rbo, cac As String
                qtc = QID.Text
                qpl = "MBP820"
                Sdate = txtDOB.Text
                pt = "0"
                rt = ""
                rbo = "MBP820"
                cac = ""
                Dim ts As String = ""
                stracc(0) = qtc
                stracc(1) = qpl
                stracc(2) = .Item(0, i).Value
                stracc(3) = .Item(1, i).Value
                stracc(4) = .Item(2, i).Value
                stracc(5) = .Item(3, i).Value
                stracc(6) = .Item(4, i).Value
                stracc(7) = .Item(5, i).Value
                stracc(8) = .Item(6, i).Value
                stracc(9) = .Item(7, i).Value
                stracc(10) = .Item(8, i).Value
                stracc(11) = .Item(9, i).Value
                stracc(12) = .Item(10, i).Value
                stracc(13) = .Item(11, i).Value
                stracc(14) = .Item(12, i).Value
                stracc(15) = .Item(13, i).Value
                stracc(16) = .Item(14, i).Value
                stracc(17) = .Item(15, i).Value
                stracc(18) = .Item(16, i).Value
                stracc(19) = .Item(17, i).Value
                stracc(20) = .Item(18, i).Value
                stracc(21) = .Item(19, i).Value
                stracc(22) = .Item(20, i).Value
                stracc(23) = .Item(21, i).Value
                stracc(24) = .Item(22, i).Value
                stracc(25) = .Item(23, i).Value
                stracc(26) = .Item(24, i).Value
                stracc(27) = .Item(25, i).Value
                stracc(28) = .Item(26, i).Value
                stracc(29) = .Item(27, i).Value
                stracc(30) = Sdate
                stracc(31) = pt
                stracc(32) = rt
                stracc(33) = rbo
                stracc(34) = cac
                stracc(35) = ts
                InsertQuotation(stracc)
            Next
            MsgBox("Quotation Saved successfully..", MsgBoxStyle.Information, q.strCompany)
        End With
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        OldQT.Rows.Clear()
        Panel2.Visible = True
        Dim Ro As Integer
        Ro = 0
        ' DISTINCT lists each saved MBP820 quotation once, even though Button3 stores one row per
        ' plan line.
        Dim strSQLOldQ As String = "select DISTINCT QTCode,CName,CAge from NewQuotations where QPID='MBP820'"
        Dim CNytOldQ As New OleDbConnection(u.strConnAgent)
        If CNytOldQ.State = ConnectionState.Closed Then
            CNytOldQ.Open()
        End If
        Dim cmdOldQ As New OleDbCommand(strSQLOldQ, CNytOldQ)
        Dim readOldQ As OleDbDataReader = cmdOldQ.ExecuteReader
        Do While readOldQ.Read
            ' Ro follows the row just added, so each reader record fills its own grid row.
            OldQT.Rows.Add()
            OldQT.Rows(Ro).Cells(0).Value = readOldQ("QTCode")
            OldQT.Rows(Ro).Cells(1).Value = readOldQ("CName")
            OldQT.Rows(Ro).Cells(2).Value = readOldQ("CAge")
            Ro = Ro + 1
        Loop
        cmdOldQ.Dispose()
        cmdOldQ = Nothing
        CNytOldQ.Close()
        CNytOldQ.Dispose()
        CNytOldQ = Nothing

    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Panel2.Visible = False
    End Sub

    Private Sub OldQT_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles OldQT.CellClick
        ' Clicks on the header row give a negative RowIndex and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Panel2.Visible = False
        Dim K As Integer
        K = e.RowIndex
        Dim QTC As String = OldQT.Item(0, K).Value
        AllDetails(QTC)
    End Sub
    Private Sub AllDetails(ByVal Q As String)
        DVPlan.Rows.Clear()
        Dim n As Integer
        n = 0
        Dim p As Integer
        p = 0

        Dim PP As Integer = 0
        Dim AC As Integer = 0
        Dim RT As Integer = 0
        Dim RBON As Integer = 0
        Dim TabQuotationTot As Integer = 0
        Dim TotalReidedDay As Integer = 0
        Dim cnt As Integer = 0

        ' The code is passed as a parameter, not joined into the SQL text.
        Dim strSQLQT As String = "select * from NewQuotations where QTCode=?"
        Dim CNytQT As New OleDbConnection(u.strConnAgent)
        If CNytQT.State = ConnectionState.Closed Then
            CNytQT.Open()
        End If
        Dim cmdQT As New OleDbCommand(strSQLQT, CNytQT)
        cmdQT.Parameters.AddWithValue("@QTCode", Q)
        Dim readQT As OleDbDataReader = cmdQT.ExecuteReader

        Do While readQT.Read

            ' Only the first record fills the form fields, since every row of one quotation shares
            ' the customer, date, age, tax and sum values.
            If cnt < 1 Then
                QID.Text = readQT("QTCode")
                txttitle.Text = readQT("CTitle")
                txtName.Text = readQT("CName")
                DOC.Text = readQT("DOC")
                txtDOB.Text = readQT("CDOB")
                txtAge.Text = readQT("CAge")
                ComboTRH.Text = readQT("Tax")
                txtSA.Text = readQT("SA")
            End If

            DVPlan.Rows.Add()

            ' The field-to-column mapping mirrors the slot order Button3 saves, so the rebuilt
            ' rows match what FirstRound produced.
            DVPlan.Item(0, cnt).Value = readQT("Plan")
            DVPlan.Item(1, cnt).Value = readQT("CAge")
            DVPlan.Item(2, cnt).Value = readQT("Term")
            DVPlan.Item(3, cnt).Value = readQT("PPT")
            DVPlan.Item(4, cnt).Value = readQT("DOC")
            DVPlan.Item(5, cnt).Value = readQT("SO")
            DVPlan.Item(6, cnt).Value = readQT("SA")
            DVPlan.Item(7, cnt).Value = readQT("YlyBPrem")
            DVPlan.Item(8, cnt).Value = readQT("AccSA")
            DVPlan.Item(9, cnt).Value = readQT("DABYes")
            DVPlan.Item(10, cnt).Value = readQT("Tax")
            DVPlan.Item(11, cnt).Value = readQT("Mode")
            DVPlan.Item(12, cnt).Value = readQT("Bonus")
            DVPlan.Item(13, cnt).Value = readQT("BonusYes")
            DVPlan.Item(14, cnt).Value = readQT("Yly")
            DVPlan.Item(15, cnt).Value = readQT("Hly")
            DVPlan.Item(16, cnt).Value = readQT("Qly")
            DVPlan.Item(17, cnt).Value = readQT("ECS")
            DVPlan.Item(18, cnt).Value = readQT("Sgl")
            DVPlan.Item(19, cnt).Value = readQT("Dly")
            DVPlan.Item(20, cnt).Value = readQT("RBonus")
            DVPlan.Item(21, cnt).Value = readQT("RFAB")
            DVPlan.Item(22, cnt).Value = readQT("CTitle")
            DVPlan.Item(23, cnt).Value = readQT("CName")
            DVPlan.Item(24, cnt).Value = readQT("DAge")
            DVPlan.Item(25, cnt).Value = readQT("PenNo")
            DVPlan.Item(26, cnt).Value = readQT("PenMaturty")
            DVPlan.Item(27, cnt).Value = readQT("PenMode")
            ' The total row's column 19 is the sum of every row's Dly, where FirstRound's total
            ' used only the 820 row's value.
            TotalReidedDay += CInt(readQT("Dly"))
            cnt = cnt + 1
        Loop
        cmdQT.Dispose()
        cmdQT = Nothing
        CNytQT.Close()
        CNytQT.Dispose()
        CNytQT = Nothing

        DVPlan.Rows.Add("Total", "", "", "", "", "", DVPlan.Item(6, 0).Value, "", DVPlan.Item(8, 0).Value, "", "", "", "", "", DVPlan.Item(14, 0).Value, DVPlan.Item(15, 0).Value, DVPlan.Item(16, 0).Value, DVPlan.Item(17, 0).Value, "0", TotalReidedDay, "", "", "", "", "", "", "", "")

        For A As Int32 = 0 To DVPlan.Rows.Count - 2
            DVPlan.Rows(A).DefaultCellStyle.BackColor = Color.LightSteelBlue
        Next
        ' FirstRound is skipped, so the schedules are built from the stored premiums and dates
        ' rather than recalculated ones.
        SecoundRound()
        ThirdRound()
    End Sub

    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        ' Upper casing is applied on each key release, so any lowercase text typed before it takes
        ' effect is converted too.
        txtName.CharacterCasing = CharacterCasing.Upper
    End Sub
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
        QID.Text = CountNextValue("NewQuotations")
    End Sub
End Class
