' Sets up and validates the input form for an annuity quote. On load it picks the first annuity
' type, which fills the option list, and fills the agency and title lists. Key-down handlers
' record whether date of birth, commencement date or age was edited last, and the two date fields
' recompute age only while they are that field, so a write to DOB from calculateageTwo after
' typing an age does not start a recalculation. Choosing an annuity type rebuilds the option list,
' and choosing an option decides whether the joint-life age is shown.
Imports System.Data.SQLite
Imports System.Threading.Thread
Partial Public Class P850
    Inherits System.Windows.Forms.Form

    'Variables

    Shared MsgT As String = "", CMD As String = ""

    ''' <summary>Shows a check message of the input to the user.</summary>
    Private Sub massege(ByVal msg As String)
        MessageBox.Show(msg, MsgT, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Shared xSA As Integer = 0, xYA As Integer = 0, xHA As Integer = 0, xQA As Integer = 0, xMA As Integer = 0

    ''' <summary>
    ''' AddANNOPt copies these in order, so a combo index equals the array index; AddANNNew looks
    ''' for "Joint" in the chosen text, which matches [H] to [J] here and the second Deferred entry.
    ''' </summary>
    Shared AnnOp_1_850() As String = {"[A] Immediate Annuity for life", "[B] Immediate Annuity with guaranteed period of 5 years and life thereafter", "[C] Immediate Annuity with guaranteed period of 10 years and life thereafter", "[D] Immediate Annuity with guaranteed period of 15 years and life thereafter", "[E] Immediate Annuity with guaranteed period of 20 years and life thereafter", "[F] Immediate Annuity for life with return of Purchase Price", "[G] Immediate Annuity for life increasing at a simple rate of 3% p.a.", "[H] Joint Life Immediate Annuity for life with a provision for 50% of the annuity to the Secondary Annuitant on death of the Primary Annuitant.", "[I] Joint Life Immediate Annuity for life with a provision for 100% of the annuity payable as long as one of the Annuitant survives.", "[J] Joint Life Immediate Annuity for life with a provision for 100% of the annuity payable as long as one of the Annuitant survives and return of Purchase Price on death of last survivor"}
    Shared AnnOp_2_850() As String = {"Deferred annuity for Single life", "Deferred annuity for Joint life"}
    Shared TAX_1 As Double = 4.5
    Shared TAX_2 As Double = 2.25
    Shared TAX_3 As Double = 18
    Shared TAX_4 As Double = 1.8

    Shared aopt1 As Integer = 0
    Shared currentString As Integer = 0
    Shared dterm As Double = 99.99
    Shared iterm As Integer = 99
    Shared mrebatetbp As Double = 0
    Shared stermridersa As String = "0"
    '=============================================

    Private Sub P850_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index raises SelectedIndexChanged only if the index actually changes, so the
        ' explicit call below makes sure the Immediate list is loaded either way.
        Me.CbAnnuityType.SelectedIndex = 0
        AddANNOPt("Immediate")

        Call PerFectNew.FillAgeents(GDComboAgencyCode)
        txttitle.Items.Clear()
        txttitle.Items.Add("Mr.")
        txttitle.Items.Add("Mrs.")
        txttitle.Items.Add("Miss.")
        txttitle.Items.Add("Mast.")
        txttitle.Items.Add("Shri ")
        txttitle.Items.Add("Smt.")
        txttitle.Items.Add("Doc.")
        ' The empty entry lets the user choose no title.
        txttitle.Items.Add("")

        txttitle.Text = "Mr."
    End Sub
    ''' <summary>
    ''' The three flags are mutually exclusive and mark the last field typed in; the TextChanged
    ''' handlers read them.
    ''' </summary>
    Private Sub DOB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DOB.KeyDown
        DOBEnteredBit = True
        DOCEnteredBit = False
        AGEEnteredBit = False
    End Sub
    Private Sub DOC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DOC.KeyDown
        DOBEnteredBit = False
        DOCEnteredBit = True
        AGEEnteredBit = False
    End Sub
    Private Sub txtAge_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAge.KeyDown
        DOBEnteredBit = False
        DOCEnteredBit = False
        AGEEnteredBit = True
    End Sub

    ''' <summary>
    ''' A change counts only if the user is editing DOC, so a change made by code while age or DOB
    ''' was being typed is ignored.
    ''' </summary>
    Private Sub DOC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOC.TextChanged
        If DOCEnteredBit = True Then
            Call calculateage()
        End If
    End Sub

    Private Sub DOB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOB.TextChanged
        If DOBEnteredBit = True Then
            Call calculateage()
        End If
    End Sub
    Private Sub calculateageTwo()

        If txtAge.Text = "" Then
        Else

            Dim icday, icmonth, icyear, idbyear, idbdate As Integer

            ' DOC is read as dd/mm/yyyy by position; a non-numeric part throws
            ' InvalidCastException, which is caught here and leaves DOB unchanged.
            Try
                icday = CInt(Mid(DOC.Text, 1, 2))
                icmonth = CInt(Mid(DOC.Text, 4, 2))
                icyear = CInt(Mid(DOC.Text, 7, 4))

                ' DOB keeps the day and month of DOC and moves back only the year. For example, DOC
                ' 01/04/2024 with age 40 gives 01/04/1984. An empty or non-numeric age leaves DOB
                ' unchanged.
                idbyear = icyear - CInt(txtAge.Text)
                DOB.Text = Mid(DOC.Text, 1, 6) + CStr(idbyear)
            Catch ex As InvalidCastException
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Works out the age at DOC from DOB, with both read by position as dd/mm/yyyy, and writes the
    ''' result to txtAge.
    ''' </summary>
    Private Sub calculateage()
        Dim dbirthday As Integer        'Birth day
        Dim dbirthmonth As Integer      'Birth Month
        Dim dbirthyear As Integer       'Birth Year

        Dim icday, icmonth As Integer      'Commencement Date
        Dim icyear As Integer         'Commementm Year

        dbirthday = CInt(Mid(DOB.Text, 1, 2))
        dbirthmonth = CInt(Mid(DOB.Text, 4, 2))
        dbirthyear = CInt(Mid(DOB.Text, 7, 4))

        icday = CInt(Mid(DOC.Text, 1, 2))
        icmonth = CInt(Mid(DOC.Text, 4, 2))
        icyear = CInt(Mid(DOC.Text, 7, 4))

        'dayDiff = Calculatinmg Day Difference
        'MonthDiff = Calculatinmg Month Difference
        'YearDiff = Calculating the Year Difference
        Dim dayDiff As Integer = 0
        Dim MonthDiff As Integer = 0
        Dim YearDiff As Integer = 0

        ' Borrowing uses a fixed 30-day month. Example: DOB 15/08/1980 and DOC 10/04/2024 give day
        ' 40-15 and month 3, then month 15-8=7 and year 2023, so YearDiff is 43.
        If (icday < dbirthday) Then
            icday = icday + 30
            icmonth = icmonth - 1
        End If
        dayDiff = icday - dbirthday

        If (icmonth < dbirthmonth) Then
            icmonth = icmonth + 12
            icyear = icyear - 1
        End If
        MonthDiff = icmonth - dbirthmonth

        YearDiff = icyear - dbirthyear

        Dim agetext1 As String = ""
        Dim agetext2 As String = ""

        agetext1 = YearDiff.ToString
        ' With more than five extra months the age rounds up to the next year: MonthDiff 7 gives
        ' agetext2 44 and agetext1 43.
        If MonthDiff <= 5 Then
            agetext2 = YearDiff.ToString
        Else
            Dim years As Double
            years = Val(YearDiff) + 1
            agetext2 = years.ToString
        End If

        ' The completed-years age is used unless either value is under 19. Example: YearDiff 18
        ' with 6 months gives agetext2 19 and agetext1 18, so the age becomes 19, while the
        ' earlier example gives 43.
        If Val(agetext2) < 19 Or Val(agetext1) < 19 Then
            txtAge.Text = Val(agetext2)
        Else
            txtAge.Text = Val(agetext1)
        End If
    End Sub
    ''' <summary>
    ''' Every non-digit is removed, including the decimal point, so "12,500.75" becomes 1250075, and
    ''' input with no digits returns 0.
    ''' </summary>
    Public Function OnlyNumber(ByVal SendVal As String) As Double
        Dim ReceiveVal As String, CUNumberOn As Double = 0.0
        ReceiveVal = System.Text.RegularExpressions.Regex.Replace(SendVal, "[^0-9]", "")
        If ReceiveVal <> "" Then CUNumberOn = CDbl(ReceiveVal)

        Return CUNumberOn
    End Function
    ''' <summary>
    ''' Both optional field pairs are hidden first, and only Deferred shows the term. Text other
    ''' than "Immediate" or "Deferred" leaves the option list as it was. Clearing the items resets
    ''' the selection, so setting index 0 raises cbAnnuOpt's handler; neither first option contains
    ''' "Joint", so the joint-life age stays hidden.
    ''' </summary>
    Sub AddANNOPt(ByVal annType As String)
        lblJAge.Visible = False
        txtJAge.Visible = False

        lblTerm.Visible = False
        txtTerm.Visible = False
        Dim i1 As Integer, j1 As Integer
        If annType = "Immediate" Then
            cbAnnuOpt.Items.Clear()
            For i1 = 0 To AnnOp_1_850.Length - 1
                cbAnnuOpt.Items.Add(AnnOp_1_850(i1))
            Next i1
            lblAge.Text = "Age (30 to 85)"
            lblJAge.Text = "Joint Life Age (30 t0 85)"
            cbAnnuOpt.SelectedIndex = 0
        End If

        If annType = "Deferred" Then
            lblTerm.Visible = True
            txtTerm.Visible = True

            cbAnnuOpt.Items.Clear()
            For j1 = 0 To AnnOp_2_850.Length - 1
                cbAnnuOpt.Items.Add(AnnOp_2_850(j1))
            Next j1
            lblAge.Text = "Age (30 to 79)"
            lblJAge.Text = "Joint Life Age (30 t0 79)"
            cbAnnuOpt.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' This only reveals the joint-life fields; they are hidden only in AddANNOPt.
    ''' </summary>
    Sub AddANNNew(ByVal annOption As String)
        If annOption.Contains("Joint") Then
            lblJAge.Visible = True
            txtJAge.Visible = True
        End If
    End Sub
    Private Sub CbAnnuityType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbAnnuityType.SelectedIndexChanged
        AddANNOPt(CbAnnuityType.Text)
    End Sub
    Private Sub cbAnnuOpt_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbAnnuOpt.SelectedIndexChanged
        AddANNNew(cbAnnuOpt.Text)
    End Sub
    ''' <summary>
    ''' Backspace (8) and the digits 0 to 9 (48 to 57) are let through, and every other typed
    ''' character is suppressed.
    ''' </summary>
    Private Sub txtAge_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtAge.KeyPress
        If Asc(e.KeyChar) = 8 Then Return
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True
    End Sub
    ''' <summary>
    ''' This filter is the same as the age filter and applies to the sum-assured box.
    ''' </summary>
    Private Sub txtSA_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtSA.KeyPress
        If Asc(e.KeyChar) = 8 Then Return
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True
    End Sub

End Class
