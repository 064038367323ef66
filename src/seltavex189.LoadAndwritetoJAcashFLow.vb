' A form that fills its annuity-type, tax-rate, title and pension-mode drop-downs on load and
' writes cash-flow rows to the jeevanakshaycashflow table. When m.NewJeevanNidhiBit is True, the
' load handler also pre-fills age, purchase price and date from Mainpr, then moves focus to
' btnCal141. Each call to writetoJAcashFLow inserts exactly one row, with the plan column fixed to
' '189'.
Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates, opens and closes its own connection on every call, so writing N rows opens N
    ''' connections. The parameters are untyped, so AddWithValue infers the OLE DB types from the
    ''' values passed at run time.
    ''' </summary>
    Private Sub writetoJAcashFLow(ByVal JAname, ByVal adder, ByVal JAage, ByVal JAplan, ByVal JASP, ByVal JAylypen, ByVal JAamtpayableOnDeath)
        Dim stTargeFile As String
        Dim OleDbCn As OleDb.OleDbConnection
        Dim OleDbCmd As OleDb.OleDbCommand
        stTargeFile = "insert into jeevanakshaycashflow( janame, jayear, jaage, japlan, jasp, jaylypension, jaamtpayableondeath)values("
        ' OLE DB binds ? placeholders by position, not by name, so the six AddWithValue calls
        ' below must stay in column order. The plan is a literal, so it has no parameter, and
        ' adder fills jayear.
        stTargeFile = stTargeFile & "?,?,?,'189',?,?,?)"
        OleDbCn = New OleDb.OleDbConnection(m.strConnAgent)
        ' A newly constructed connection is always Closed, so this branch always opens it.
        If OleDbCn.State = ConnectionState.Closed Then
            OleDbCn.Open()
        End If
        OleDbCmd = New OleDb.OleDbCommand(stTargeFile, OleDbCn)
        OleDbCmd.Parameters.AddWithValue("@janame", JAname)
        OleDbCmd.Parameters.AddWithValue("@jayear", adder)
        OleDbCmd.Parameters.AddWithValue("@jaage", JAage)
        OleDbCmd.Parameters.AddWithValue("@jasp", JASP)
        OleDbCmd.Parameters.AddWithValue("@jaylypension", JAylypen)
        OleDbCmd.Parameters.AddWithValue("@jaamtpayableondeath", JAamtpayableOnDeath)
        OleDbCmd.ExecuteNonQuery()
        OleDbCmd.Dispose()
        OleDbCmd = Nothing
        OleDbCn.Close()
        OleDbCn.Dispose()
        OleDbCn = Nothing
    End Sub

    Private Sub seltavex189_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Coverimag()
        PerFectNew.Module12.FillAgeents(Me.GDComboAgencyCode)
        Me.txtName1.Text = ""
        Me.RBJeevanSeltavexSinglePremium.Checked = True
        Me.ComboAnnuityType1.Items.Add("1. Life Annuity")
        Me.ComboAnnuityType1.Items.Add("2. For 5 Years Certain and Life thereafter")
        Me.ComboAnnuityType1.Items.Add("3. For 10 Years Certain and Life thereafter")
        Me.ComboAnnuityType1.Items.Add("4. For 15 Years Certain and Life thereafter")
        Me.ComboAnnuityType1.Items.Add("5. For 20 Years Certain and Life thereafter")
        Me.ComboAnnuityType1.Items.Add("6. Life Annuity with return of Purchase Price")
        Me.ComboAnnuityType1.Items.Add("7. Life Annuity increasing @ 3% per year")
        Me.ComboAnnuityType1.Items.Add("8. Jt. Life Last Survivor with 50% for Spouse after  death of annuitant")
        Me.ComboAnnuityType1.Items.Add("9. Jt. Life Last Survivor with 100% for Spouse after death of annuitant")

        Me.ComboTaxRate1.Items.Clear()
        Me.ComboTaxRate1.Items.Add("30.9")
        Me.ComboTaxRate1.Items.Add("20.6")
        Me.ComboTaxRate1.Items.Add("10.3")
        Me.ComboTaxRate1.Items.Add("0.0")
        ' The values are strings, and index 0 selects 30.9 by default.
        Me.ComboTaxRate1.SelectedIndex = 0
        Me.ComboNameTitle1.Items.Clear()
        Me.ComboNameTitle1.Items.Add("MR. ")
        Me.ComboNameTitle1.Items.Add("MRS. ")
        Me.ComboNameTitle1.Items.Add("MISS. ")
        Me.ComboNameTitle1.Items.Add("MAST. ")
        Me.ComboNameTitle1.SelectedIndex = 0

        Me.ComboPensionMode1.Items.Clear()

        Me.ComboPensionMode1.Items.Add("Yly")
        Me.ComboPensionMode1.Items.Add("Hly")
        Me.ComboPensionMode1.Items.Add("Qly")
        Me.ComboPensionMode1.Items.Add("Mly")
        Me.ComboPensionMode1.Text = "Mly"
        If m.NewJeevanNidhiBit = True Then
            ' Val yields 0 for non-numeric text; for example, txtNBD 40 with term 15 gives an age
            ' of 55.
            Me.txtAge1.Text = CType(Val(Mainpr.txtNBD.Text) + Val(Mainpr.ComboPolTerm.Text), String)
            Me.txtSP1.Text = CStr(Val(Mainpr.txtMatAmt.Text))
            ' Reads characters 1-2 as day, 4-5 as month and 7-10 as year, then adds the term to
            ' the year, so 01/04/2010 with term 15 becomes 01/04/2025.
            Me.txtDOC1.Text = Mid(Me.txtDOC1.Text, 1, 2) & "/" & Mid(Me.txtDOC1.Text, 4, 2) & "/" & CStr(Val(Mid(Me.txtDOC1.Text, 7, 4)) + Val(Mainpr.ComboPolTerm.Text))
            Me.txtPen1.Text = ""
            ' Index 3 is "Mly", the fourth item added above.
            Me.ComboPensionMode1.SelectedIndex = 3
            Me.btnCal141.Focus()
        End If
    End Sub

    Private Sub btnCLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
    End Sub
End Class
