' Drives the premium side of a mixed-plan quotation form. ServiceTax reads seven premium-component
' boxes for each of five payment columns (yearly, half-yearly, quarterly, ECS, single), fills
' empty boxes with "0" and writes each column's tax at a rate chosen by plan code. The
' accident-benefit and age-extra checkboxes first fill or zero their component boxes, then call
' ServiceTax and duTotal in that order, so the tax always sees the new components. Two panels,
' shown and hidden by moving them on or off screen, give annuity payouts from PensionFlow and a
' list of saved MIXPLAN quotations that loads one on click.
Imports Perfect_Agent_Plus.AllCal
Imports Perfect_Agent_Plus.X
Imports Perfect_Agent_Plus.Common
Imports System.Data.OleDb
Partial Public Class NewSelfMixPlan
    Inherits Form

    ''' <summary>
    ''' Each column's tax is (basic + accident + term rider + critical illness + age extra + premium
    ''' waiver + AD + ST_A) times ST, rounded to a whole number; for example components 9000 and
    ''' 1000 with the rest 0 give 10000 × ST. The seven locals are reused and overwritten for every
    ''' column, so each column must re-read all seven of its own boxes.
    ''' </summary>
    Private Sub ServiceTax()
        ' Val returns a Double and assigning it to an Integer rounds it, so a non-numeric plan box
        ' gives 0 and falls through to the general rate.
        Dim txtSt As Integer
        Dim ST As Double = 0
        ' Components are held as Integer, so a fractional amount in a box is rounded to a whole
        ' number before the tax is applied.
        Dim ASA As Integer = 0 'Accident sum assured 
        Dim TR As Integer = 0 'Total Rider store variable
        Dim CIR As Integer = 0
        Dim AE As Integer = 0
        Dim PWB As Integer = 0
        Dim AD As Integer = 0
        ' ST_A is never given any value but 0 here, so its term adds nothing to any column's sum.
        Dim ST_A As Integer = 0
        ST = 0

        txtSt = Val(txtPlan.Text)

        ' The tax rate depends on the plan code: 922, 823 and 905 share one rate, 189 has its own,
        ' and every other plan uses the general first-year rate.
        If txtSt = 922 Or txtSt = 823 Or txtSt = 905 Then
            ST = Only_FiserYear_Tax822
        ElseIf txtSt = 189 Then
            ST = Only_FirstYear_Tax189

        Else
            ST = Only_FirstYear_Tax
        End If
        ' txttst_dis holds the basic premium of whichever column is being processed.
        Dim txttst_dis As Integer
        ' An empty box is set to "0" on the form itself, so after ServiceTax runs every component
        ' box in all five columns shows a number.
        If txtYlyBSA.Text = "" Then
            txtYlyBSA.Text = "0"
            txttst_dis = Val(txtYlyBSA.Text)
        Else
            txttst_dis = Val(txtYlyBSA.Text)
        End If
        If txtYlyASA.Text = "" Then
            txtYlyASA.Text = "0"
            ASA = Val(txtYlyASA.Text)
        Else
            ASA = Val(txtYlyASA.Text)
        End If
        If txtYlyTR.Text = "" Then
            txtYlyTR.Text = "0"
            TR = Val(txtYlyTR.Text)
        Else
            TR = Val(txtYlyTR.Text)
        End If
        If txtYlyCIR.Text = "" Then
            txtYlyCIR.Text = "0"
            CIR = Val(txtYlyCIR.Text)
        Else
            CIR = Val(txtYlyCIR.Text)
        End If
        If txtYlyAE.Text = "" Then
            txtYlyAE.Text = "0"
            AE = Val(txtYlyAE.Text)
        Else
            AE = Val(txtYlyAE.Text)
        End If
        If txtYlyPWB.Text = "" Then
            txtYlyPWB.Text = "0"
            PWB = Val(txtYlyPWB.Text)
        Else
            PWB = Val(txtYlyPWB.Text)
        End If
        If txtYlyAD.Text = "" Then
            txtYlyAD.Text = "0"
            AD = Val(txtYlyAD.Text)
        Else
            AD = Val(txtYlyAD.Text)
        End If
        ' Math.Round rounds to the nearest whole number with halves going to the even value, and
        ' Str puts a leading space before a non-negative result, e.g. " 450".
        txtYlyST.Text = Str(Math.Round((txttst_dis + ASA + TR + CIR + AE + PWB + AD + ST_A) * ST))


        ' Half-yearly column, processed the same way as the yearly one.
        If txtHlyBSA.Text = "" Then
            txtHlyBSA.Text = "0"
            txttst_dis = Val(txtHlyBSA.Text)
        Else
            txttst_dis = Val(txtHlyBSA.Text)
        End If

        If txtHlyASA.Text = "" Then
            txtHlyASA.Text = "0"
            ASA = Val(txtHlyASA.Text)
        Else
            ASA = Val(txtHlyASA.Text)
        End If

        If txtHlyTR.Text = "" Then
            txtHlyTR.Text = "0"
            TR = Val(txtHlyTR.Text)
        Else
            TR = Val(txtHlyTR.Text)
        End If

        If txtHlyCIR.Text = "" Then
            txtHlyCIR.Text = "0"
            CIR = Val(txtHlyCIR.Text)
        Else
            CIR = Val(txtHlyCIR.Text)
        End If

        If txtHlyAE.Text = "" Then
            txtHlyAE.Text = "0"
            AE = Val(txtHlyAE.Text)
        Else
            AE = Val(txtHlyAE.Text)
        End If
        If txtHlyPWB.Text = "" Then
            txtHlyPWB.Text = "0"
            PWB = Val(txtHlyPWB.Text)
        Else
            PWB = Val(txtHlyPWB.Text)
        End If

        If txtHlyAD.Text = "" Then
            txtHlyAD.Text = "0"
            AD = Val(txtHlyAD.Text)
        Else
            AD = Val(txtHlyAD.Text)
        End If
        txtHlyST.Text = Str(Math.Round((txttst_dis + ASA + TR + CIR + AE + PWB + AD + ST_A) * ST))


        ' Quarterly column.
        If txtQlyBSA.Text = "" Then
            txtQlyBSA.Text = "0"
            txttst_dis = Val(txtQlyBSA.Text)
        Else
            txttst_dis = Val(txtQlyBSA.Text)
        End If
        If txtQlyASA.Text = "" Then
            txtQlyASA.Text = "0"
            ASA = Val(txtQlyASA.Text)
        Else
            ASA = Val(txtQlyASA.Text)
        End If

        If txtQlyTR.Text = "" Then
            txtQlyTR.Text = "0"
            TR = Val(txtQlyTR.Text)
        Else
            TR = Val(txtQlyTR.Text)
        End If

        If txtQlyCIR.Text = "" Then
            txtQlyCIR.Text = "0"
            CIR = Val(txtQlyCIR.Text)
        Else
            CIR = Val(txtQlyCIR.Text)
        End If

        If txtQlyAE.Text = "" Then
            txtQlyAE.Text = "0"
            AE = Val(txtQlyAE.Text)
        Else
            AE = Val(txtQlyAE.Text)
        End If
        If txtQlyPWB.Text = "" Then
            txtQlyPWB.Text = "0"
            PWB = Val(txtQlyPWB.Text)
        Else
            PWB = Val(txtQlyPWB.Text)
        End If

        If txtQlyAD.Text = "" Then
            txtQlyAD.Text = "0"
            AD = Val(txtQlyAD.Text)
        Else
            AD = Val(txtQlyAD.Text)
        End If
        txtQlyST.Text = Str(Math.Round((txttst_dis + ASA + TR + CIR + AE + PWB + AD + ST_A) * ST))


        ' ECS column.
        If txtEcsBSA.Text = "" Then
            txtEcsBSA.Text = "0"
            txttst_dis = Val(txtEcsBSA.Text)
        Else
            txttst_dis = Val(txtEcsBSA.Text)
        End If
        If txtEcsASA.Text = "" Then
            txtEcsASA.Text = "0"
            ASA = Val(txtEcsASA.Text)
        Else
            ASA = Val(txtEcsASA.Text)
        End If


        If txtEcsTR.Text = "" Then
            txtEcsTR.Text = "0"
            TR = Val(txtEcsTR.Text)
        Else
            TR = Val(txtEcsTR.Text)
        End If

        If txtEcsCIR.Text = "" Then
            txtEcsCIR.Text = "0"
            CIR = Val(txtEcsCIR.Text)
        Else
            CIR = Val(txtEcsCIR.Text)
        End If

        If txtEcsAE.Text = "" Then
            txtEcsAE.Text = "0"
            AE = Val(txtEcsAE.Text)
        Else
            AE = Val(txtEcsAE.Text)
        End If
        If txtEcsPWB.Text = "" Then
            txtEcsPWB.Text = "0"
            PWB = Val(txtEcsPWB.Text)
        Else
            PWB = Val(txtEcsPWB.Text)
        End If

        If txtEcsAD.Text = "" Then
            txtEcsAD.Text = "0"
            AD = Val(txtEcsAD.Text)
        Else
            AD = Val(txtEcsAD.Text)
        End If
        txtEcsST.Text = Str(Math.Round((txttst_dis + ASA + TR + CIR + AE + PWB + AD + ST_A) * ST))


        ' Single-premium column.
        If txtSglBSA.Text = "" Then
            txtSglBSA.Text = "0"
            txttst_dis = Val(txtSglBSA.Text)
        Else
            txttst_dis = Val(txtSglBSA.Text)
        End If
        If txtSglASA.Text = "" Then
            txtSglASA.Text = "0"
            ASA = Val(txtSglASA.Text)
        Else
            ASA = Val(txtSglASA.Text)
        End If


        If txtSglTR.Text = "" Then
            txtSglTR.Text = "0"
            TR = Val(txtSglTR.Text)
        Else
            TR = Val(txtSglTR.Text)
        End If

        If txtSglCIR.Text = "" Then
            txtSglCIR.Text = "0"
            CIR = Val(txtSglCIR.Text)
        Else
            CIR = Val(txtSglCIR.Text)
        End If

        If txtSglAE.Text = "" Then
            txtSglAE.Text = "0"
            AE = Val(txtSglAE.Text)
        Else
            AE = Val(txtSglAE.Text)
        End If
        If txtSglPWB.Text = "" Then
            txtSglPWB.Text = "0"
            PWB = Val(txtSglPWB.Text)
        Else
            PWB = Val(txtSglPWB.Text)
        End If

        If txtSglAD.Text = "" Then
            txtSglAD.Text = "0"
            AD = Val(txtSglAD.Text)
        Else
            AD = Val(txtSglAD.Text)
        End If
        txtSglST.Text = Str(Math.Round((txttst_dis + ASA + TR + CIR + AE + PWB + AD + ST_A) * ST))
    End Sub
    ''' <summary>
    ''' Fills the accident-benefit boxes from calDAB's array: indices 0, 1, 2, 4 and 6 go to the
    ''' yearly, half-yearly, quarterly, ECS and single columns and index 5 to txtSaASA, while index
    ''' 3 is not read here.
    ''' </summary>
    Private Sub DABamount()
        Dim Pcd As Integer
        Dim PAge As Integer
        Dim intpterm As Integer
        Dim pterm As Integer
        Dim pmode As String
        Pcd = Val(txtPlan.Text)

        PAge = Val(txtAge.Text)
        ' The term comes from CbTerm and the paying term from CbPPT; AgeExtraCal reads the same
        ' boxes but passes them to its function in a different order.
        intpterm = Val(CbTerm.Text)
        pterm = Val(CbPPT.Text)

        pmode = Mid(CbMode.Text, 1, 1)
        Dim tmp() As Double
        tmp = calDAB(Pcd, PAge, intpterm, pterm, Val(txtSA.Text))
        ' Each Double result is converted to text implicitly when assigned.
        txtYlyASA.Text = tmp(0)
        txtHlyASA.Text = tmp(1)
        txtQlyASA.Text = tmp(2)
        txtEcsASA.Text = tmp(4)
        txtSglASA.Text = tmp(6)

        txtSaASA.Text = tmp(5)
    End Sub
    ''' <summary>
    ''' Clears the two AD_DB_845 fields on every toggle. When checked, CheckADSA is unchecked first
    ''' so only one accident option is active, then the ASA boxes are filled before tax and totals
    ''' are recalculated. When unchecked, all six ASA boxes are zeroed and then tax and totals are
    ''' recalculated.
    ''' </summary>
    Private Sub CheckAccSA_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAccSA.CheckedChanged
        AD_DB_845 = 0
        AD_DB_SA_845 = 0


        If CheckAccSA.Checked = True Then
            ' Unchecking CheckADSA raises its own CheckedChanged handler if it was checked.
            CheckADSA.Checked = False
            DABamount()
            ServiceTax()
            duTotal()
        Else

            txtYlyASA.Text = "0"

            txtHlyASA.Text = "0"

            txtQlyASA.Text = "0"

            txtEcsASA.Text = "0"

            txtSglASA.Text = "0"

            txtSaASA.Text = "0"
            ServiceTax()
            duTotal()

        End If
    End Sub
    ''' <summary>
    ''' With an empty age or sum-assured box nothing happens and the age-extra boxes keep their
    ''' earlier values. Otherwise AgeExraAll's indices 0 to 4 go to the five columns and index 5 to
    ''' the age-extra rate box.
    ''' </summary>
    Private Sub AgeExtraCal()
        If txtAge.Text = "" Then
        ElseIf txtSA.Text = "" Then


        Else

            Dim Pcd As Integer
            Dim Age As Integer
            Dim pterm As Integer
            Dim intpterm As Integer
            Dim SA As Integer
            Dim tmp() As Double

            Pcd = Val(txtPlan.Text)
            Age = Val(txtAge.Text)
            pterm = Val(CbTerm.Text)
            intpterm = Val(CbPPT.Text)
            SA = Val(txtSA.Text)
            ' Arguments go as plan, age, CbTerm value, sum assured, CbPPT value.
            tmp = AgeExraAll(Pcd, Age, pterm, SA, intpterm)
            txtYlyAE.Text = tmp(0)
            txtHlyAE.Text = tmp(1)
            txtQlyAE.Text = tmp(2)
            txtEcsAE.Text = tmp(3)
            txtSglAE.Text = tmp(4)
            txtAgeExtraRate.Text = tmp(5)
        End If
    End Sub
    ''' <summary>
    ''' With an empty txtSaBSA the toggle changes nothing, so the age-extra boxes and tax stay as
    ''' they were. Otherwise it either recalculates the age extra or zeroes its six boxes, and in
    ''' both cases it then recalculates tax and totals.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged


        If txtSaBSA.Text = "" Then

        Else

            If CheckBox1.Checked = True Then


                AgeExtraCal()
                ServiceTax()
                duTotal()
            Else
                txtYlyAE.Text = "0"

                txtHlyAE.Text = "0"

                txtQlyAE.Text = "0"

                txtEcsAE.Text = "0"

                txtSglAE.Text = "0"

                txtAgeExtraRate.Text = "0"
                ServiceTax()
                duTotal()
            End If
        End If


    End Sub
    ''' <summary>
    ''' Hides the annuity panel by moving it to x = -1000; btnAnnuty brings it back at x = 19.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        AnnuPanel.Location = New System.Drawing.Point(-1000, 207)

    End Sub
    ''' <summary>
    ''' Clears the four payout boxes so figures from an earlier annuity choice are not shown with
    ''' the new panel.
    ''' </summary>
    Private Sub btnAnnuty_Click(sender As Object, e As EventArgs) Handles btnAnnuty.Click

        AnnuPanel.Location = New System.Drawing.Point(19, 207)
        txtY.Text = ""
        txtH.Text = ""
        txtQ.Text = ""
        txtM.Text = ""

    End Sub
    ''' <summary>
    ''' The annuity code is the first two characters of the selected type. Payouts are computed only
    ''' when both premium and age are filled in.
    ''' </summary>
    Private Sub ComboAnnuityType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboAnnuityType.SelectedIndexChanged
        If ComboAnnuityType.Text <> "" Then
            txtAnnuity.Text = Mid(ComboAnnuityType.Text, 1, 2)
        End If

        If txtPrm.Text = "" Then

        ElseIf txtAge.Text = "" Then

        Else
            ' amt is an Integer, so a fractional premium or maturity amount is rounded before it
            ' is passed on.
            Dim amt As Integer
            amt = Val(txtPrm.Text)
            Dim ValFL() As Double
            ' For plan 818 the maturity amount replaces the premium, and the handler stops if it
            ' is empty.
            If txtPlan.Text = "818" Then
                If txtMat.Text = "" Then Exit Sub
                amt = Val(txtMat.Text)
            End If

            ValFL = Nothing
            ' Plan 189 uses the current age, while other plans use age plus term, e.g. age 40 and
            ' term 20 give 60.
            If txtPlan.Text = "189" Then
                ValFL = PensionFlow(Val(txtAge.Text), Val(txtAnnuity.Text), amt)

            Else
                ValFL = PensionFlow(Val(txtAge.Text) + Val(CbTerm.Text), Val(txtAnnuity.Text), amt)

            End If
            ' PensionFlow's indices 0 to 3 fill the yearly, half-yearly, quarterly and monthly
            ' payout boxes.
            txtY.Text = ValFL(0)
            txtH.Text = ValFL(1)
            txtQ.Text = ValFL(2)
            txtM.Text = ValFL(3)
        End If
    End Sub
    ''' <summary>
    ''' Hides the saved-quotation panel off screen.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        QuotPanel.Location = New System.Drawing.Point(-1000, 144)
    End Sub
    ''' <summary>
    ''' The grid is cleared before loading, so row index i matches each row appended by Rows.Add.
    ''' DISTINCT over all eight columns can still list one QTCode more than once if other columns
    ''' differ.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        OldQT.Rows.Clear()
        QuotPanel.Location = New System.Drawing.Point(105, 144)
        Dim str As String
        Dim i As Integer = 0
        str = "select DISTINCT QTCode,CName,CAge,Plan,Term,PPT,SA,DOC from NewQuotations where QPID='MIXPLAN'"
        Dim ad As OleDbConnection
        ad = New OleDbConnection(strConnAgent)
        ' A freshly created connection starts closed, so this check always opens it.
        If ad.State = ConnectionState.Closed Then ad.Open()
        Dim sc As New OleDbCommand(str, ad)
        Dim rs As OleDbDataReader
        rs = sc.ExecuteReader
        ' One grid row is added per record, with cells 0 to 7 in the order of the SELECT list.
        Do While rs.Read


            OldQT.Rows.Add()


            OldQT.Rows(i).Cells(0).Value = rs.Item("QTCode")
            OldQT.Rows(i).Cells(1).Value = rs.Item("CName")
            OldQT.Rows(i).Cells(2).Value = rs.Item("CAge")
            OldQT.Rows(i).Cells(3).Value = rs.Item("Plan")
            OldQT.Rows(i).Cells(4).Value = rs.Item("Term")
            OldQT.Rows(i).Cells(5).Value = rs.Item("PPT")
            OldQT.Rows(i).Cells(6).Value = rs.Item("SA")
            OldQT.Rows(i).Cells(7).Value = rs.Item("DOC")
            i = i + 1
        Loop
        sc.Dispose()
        sc = Nothing
        ad.Close()
        ad.Dispose()
        ad = Nothing
    End Sub
    ''' <summary>
    ''' Header clicks have RowIndex -1 and are ignored. Otherwise the panel is hidden and the QTCode
    ''' in column 0 of the clicked row is passed to AllDetails.
    ''' </summary>
    Private Sub OldQT_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles OldQT.CellClick
        If e.RowIndex < 0 Then Exit Sub
        QuotPanel.Location = New System.Drawing.Point(-1000, 145)
        Dim i As Integer
        i = e.RowIndex
        Dim Qtcode As String
        Qtcode = OldQT.Item(0, i).Value
        AllDetails(Qtcode)
    End Sub
End Class
