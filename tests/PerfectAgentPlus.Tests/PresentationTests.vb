Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Perfect_Agent_Plus

''' <summary>
''' The discontinued-plan calculator (Mainpr), the presentation engine it feeds (GeneratePresentation,
''' Pdfpages.SingleFile) and the loan / surrender / maturity calculator (NewLSM), each driven through
''' the forms' own routines on the PerfectNDB.mdb laid beside the program. The tables the tests fill
''' and the forms' default instances they use are put back afterwards.
''' </summary>
<Collection("Program"), MessageBoxGuard>
Public Class PresentationTests
    Implements IDisposable

    Private Shared ReadOnly Tables() As String = {"inputtoPresentation", "bonusrates02", "svtable"}
    Private ReadOnly saved As New Dictionary(Of String, DataTable)
    Private ReadOnly savedCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly savedSCType As String = m.SCType
    Private ReadOnly savedTaxSlab = m.TaxSlabSaved
    Private ReadOnly savedMultiBit As String = m.MultiBit

    Public Sub New()
        For Each t As String In Tables
            saved(t) = Query("select * from " & t)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        With Perfect_Agent_Plus.My.MyProject.Forms
            .Mainpr = Nothing
            .GeneratePresentation = Nothing
            .MoneyBackWithPension820 = Nothing
        End With
        For Each t As String In Tables
            Restore(t, saved(t))
        Next
        m.SCType = savedSCType
        m.TaxSlabSaved = savedTaxSlab
        m.MultiBit = savedMultiBit
        Threading.Thread.CurrentThread.CurrentCulture = savedCulture
    End Sub

    ''' <summary>Chooses value in a drop-down list, as the user picks it.</summary>
    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal value As String)
        If Not combo.Items.Contains(value) Then combo.Items.Add(value)
        combo.SelectedItem = value
    End Sub

    ''' <summary>Mainpr (the default instance the modules use) filled for an endowment (plan 103) proposal.</summary>
    Private Shared Function Plan103Proposal(ByVal mode As String) As Mainpr
        Dim f As Mainpr = Perfect_Agent_Plus.My.MyProject.Forms.Mainpr
        m.SCType = "N"
        ' Opened as from the Discontinued Plans menu: its Load lays out the premium grid D1.
        f.Show()
        f.txtNameTitle1.Text = "Mr."
        f.txtLA.Text = "Ravi Kumar"
        f.txtPlanCode.Text = "103"
        Pick(f.ComboPolTerm, "20")
        Pick(f.ComboPPT, "20")
        Pick(f.ComboMode, mode)
        f.txtSA.Text = "100000"
        f.txtNBD.Text = "30"
        f.txtEntryAge.Text = "30"
        ' A date picker gives its text once it has its window, as on the open form.
        Dim docWindow As IntPtr = f.txtDOC.Handle
        f.txtDOC.Value = Today
        f.txtBonusRate.Text = "40"
        f.RadioPrm.Checked = False
        f.RadioMat.Checked = False
        f.RadioSA.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub Mainpr_Plan103_PremiumIsTabularRateLessModeLoadAndRebate()
        ' Tabular rate per 1000 SA, less 3 % for yearly mode (1.5 % for half-yearly, paid in halves) and the
        ' rebate of 1 per 1000 for SA 55000-100000.
        Dim rate As Double = TPrates.ah.TPratesNew("103", "20", "20", "30")
        Assert.True(rate > 0)
        Dim f As Mainpr = Plan103Proposal("Yearly")
        Invoke(f, "CalPremium")
        Assert.Equal(Math.Round((rate - rate * 3 / 100 - 1) * 100000 / 1000), Val(f.txtPrm.Text))

        Pick(f.ComboMode, "Half-Yearly")
        Invoke(f, "CalPremium")
        Assert.Equal(Math.Round((rate - rate * 1.5 / 100 - 1) * 100000 / 1000 / 2), Val(f.txtPrm.Text))
    End Sub

    <Fact>
    Public Sub ShowReport_Plan103_WritesThePresentationPdfWithTheCashFlow()
        Dim f As Mainpr = Plan103Proposal("Yearly")
        Execute("delete from InputToPresentation")
        ' Calculate, then what Show Report does first (SinglDelete empties the cash-flow tables, SaveCot
        ' saves the proposal row), then the cash flow and the PDF that the presentation form builds once
        ' its cover picture has loaded.
        Invoke(f, "CalPremium")
        Invoke(f, "SinglDelete")
        Invoke(f, "SaveCot")
        Dim csrno As Integer = CInt(Val(f.txtLA01CSRNO.Text))
        m.TaxSlabSaved = 30
        m.MultiBit = "N"
        Dim g As GeneratePresentation = Perfect_Agent_Plus.My.MyProject.Forms.GeneratePresentation
        g.PicCover.Image = New System.Drawing.Bitmap(735, 917)
        g.logos.Image = New System.Drawing.Bitmap(130, 75)
        Invoke(g, "GenCashFlow", "0", "0", csrno)
        Invoke(g, "SummariseCashFlowSheet")
        System.IO.Directory.CreateDirectory(System.IO.Path.Combine(Application.StartupPath, "ECircular"))
        Invoke(g, "showprentationInWeb", "103")

        Dim pdf As String = System.IO.Path.Combine(Application.StartupPath, "ECircular", "sglplans.pdf")
        Dim back As PdfDocument = PdfReader.Open(pdf, PdfDocumentOpenMode.Import)
        Assert.True(back.PageCount >= 2)

        ' The maturity row of the endowment: SA + 20 years' bonus at 40 per 1000 (+ FAB, none in an empty table).
        Dim summary As DataTable = Query("select xSBMatAmount, xAnnualisedPremium from cashflowsheetSUMMARY")
        Assert.Equal(21, summary.Rows.Count)
        Assert.Equal(100000 + 40 * 100000 * 20 / 1000, CDbl(summary.Rows(20)("xSBMatAmount")))
        Assert.Equal(Val(f.txtPrm.Text), CDbl(summary.Rows(0)("xAnnualisedPremium")))
    End Sub

    <Fact>
    Public Sub NewLSM_Plan14WithoutMaster_GivesLoanSurrenderAndMaturity()
        ' A 20-year endowment of 100000 started 10 years ago, paid yearly up to today; the rates the
        ' user fills: the vested bonus of its start year (400 per 1000) and the SV factor at 10 years.
        Dim doc As Date = Today.AddYears(-10)
        Execute("delete from bonusrates02 where Commyear=?", doc.Year)
        Execute("insert into bonusrates02 (BonusAmount, commmonth, Commyear, poltermfrom, poltermto, SAfrom, SAto) values (400, 'A', ?, 5, 50, 1000, 10000000)", doc.Year)
        Execute("insert into bonusrates02 (BonusAmount, commmonth, Commyear, poltermfrom, poltermto, SAfrom, SAto) values (400, 'J', ?, 5, 50, 1000, 10000000)", doc.Year)
        Execute("delete from svtable where term=20")
        Execute("insert into svtable (term, duration, svvalue) values (20, 10, 50)")

        Using f As New NewLSM()
            f.txtPolicyNumber.Text = "123456789"
            f.cmbPlanCode.Text = "14"
            f.cmbPolTerm.Text = "20"
            f.cmbPPT.Text = "20"
            f.txtSA.Text = "100000"
            f.ComboMode.Text = "Yearly"
            ' The form reads its date pickers as dd/MM/yyyy text (the short date the program sets at start).
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            For Each picker As DateTimePicker In {f.DOCdate, f.FUPdate, f.TodayDate}
                picker.Format = DateTimePickerFormat.Short
                Dim pickerWindow As IntPtr = picker.Handle
            Next
            f.DOCdate.Value = doc
            f.FUPdate.Value = Today
            f.TodayDate.Value = Today
            Invoke(f, "btnCal_Click", f, EventArgs.Empty)

            ' Vested bonus 400 per 1000; paid-up value = 10 of 20 years of SA plus the vested bonus.
            Assert.Equal(40000.0, Val(f.txtVB.Text))
            Assert.Equal(50000.0 + 40000.0, Val(f.txtPV.Text))
            ' Surrender value = paid-up value x SV factor 50 %; loan = 90 % of it, down to a multiple of 250.
            Assert.Equal(45000.0, Val(f.txtSV.Text))
            Assert.Equal(40500.0 - 40500.0 Mod 250, Val(f.txtLV.Text))
            ' Maturity: SA + FAB + vested bonus + bonus for the 10 years still to pay.
            Assert.True(Val(f.txtMatValue.Text) >= 100000.0 + 40000.0)
        End Using
    End Sub

End Class
