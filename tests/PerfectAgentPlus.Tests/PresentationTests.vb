Imports System.Reflection
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Perfect_Agent_Plus

''' <summary>
''' The discontinued-plan calculator (Mainpr), the presentation engine it feeds (GeneratePresentation,
''' Pdfpages.SingleFile) and the loan / surrender / maturity calculator (NewLSM), each driven through
''' the forms' own routines on the PerfectNDB.mdb laid beside the program.
''' </summary>
<Collection("Forms")>
Public Class PresentationTests

    Public Sub New()
        ' The fonts for the PDF, as the program sets them at start.
        PdfFontResolver.Register()
    End Sub

    Private Shared ReadOnly Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>Runs a private routine of a form, as its button would.</summary>
    Private Shared Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Runs a test body on its own STA thread, as the forms' own code runs; a message box left open
    ''' (the forms report bad input with MsgBox) fails the test instead of hanging the run.
    ''' </summary>
    Private Shared Sub OnFormThread(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              body()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(TimeSpan.FromSeconds(60)) Then
            Throw New TimeoutException("The form did not finish (a message box waits for an answer).")
        End If
        If failure IsNot Nothing Then
            If TypeOf failure Is TargetInvocationException AndAlso failure.InnerException IsNot Nothing Then failure = failure.InnerException
            Throw New Exception(failure.Message, failure)
        End If
    End Sub

    ''' <summary>Chooses value in a drop-down list, as the user picks it.</summary>
    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal value As String)
        If Not combo.Items.Contains(value) Then combo.Items.Add(value)
        combo.SelectedItem = value
    End Sub

    Private Shared Sub Run(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cn As Object = Activator.CreateInstance(GetType(Common).Assembly.GetType("System.Data.OleDb.OleDbConnection"), m.strConnXLDB)
        cn.Open()
        Try
            Dim cmd As Object = Activator.CreateInstance(GetType(Common).Assembly.GetType("System.Data.OleDb.OleDbCommand"), sql, cn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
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
    Public Sub Mainpr_Plan103Yearly_PremiumIsTabularRateLessLoadAndRebate()
        OnFormThread(Sub()
            Dim f As Mainpr = Plan103Proposal("Yearly")
            Invoke(f, "CalPremium")
            ' Tabular rate per 1000 SA, less 3 % for yearly mode and the rebate of 1 per 1000 for SA 55000-100000.
            Dim rate As Double = TPrates.ah.TPratesNew("103", "20", "20", "30")
            Assert.True(rate > 0)
            Assert.Equal(Math.Round((rate - rate * 3 / 100 - 1) * 100000 / 1000), Val(f.txtPrm.Text))
                     End Sub)
    End Sub

    <Fact>
    Public Sub Mainpr_Plan103HalfYearly_PremiumIsHalfOfTheRateLess1Point5Percent()
        OnFormThread(Sub()
            Dim f As Mainpr = Plan103Proposal("Half-Yearly")
            Invoke(f, "CalPremium")
            Dim rate As Double = TPrates.ah.TPratesNew("103", "20", "20", "30")
            Assert.Equal(Math.Round((rate - rate * 1.5 / 100 - 1) * 100000 / 1000 / 2), Val(f.txtPrm.Text))
                     End Sub)
    End Sub

    <Fact>
    Public Sub ShowReport_Plan103_WritesThePresentationPdfWithTheCashFlow()
        OnFormThread(Sub()
            Dim f As Mainpr = Plan103Proposal("Yearly")
            Run("delete from InputToPresentation")
            ' Calculate, then the proposal row Show Report saves (SaveCot), then the cash flow and the PDF
            ' that the presentation form builds once its cover picture has loaded.
            Invoke(f, "CalPremium")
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
            Assert.True(System.IO.File.Exists(pdf))
            Dim back As PdfDocument = PdfReader.Open(pdf, PdfDocumentOpenMode.Import)
            Assert.True(back.PageCount >= 2)

            ' The maturity row of the endowment: SA + 20 years' bonus at 40 per 1000 (+ FAB, none in an empty table).
            Dim summary As New DataTable
            Dim da As Object = Activator.CreateInstance(GetType(Common).Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"),
                                                        "select xSBMatAmount, xAnnualisedPremium from cashflowsheetSUMMARY", m.strConnXLDB)
            da.Fill(summary)
            Assert.Equal(21, summary.Rows.Count)
            Assert.Equal(100000 + 40 * 100000 * 20 / 1000, CDbl(summary.Rows(20)("xSBMatAmount")))
            Assert.Equal(Val(f.txtPrm.Text), CDbl(summary.Rows(0)("xAnnualisedPremium")))
                     End Sub)
    End Sub

    <Fact>
    Public Sub NewLSM_Plan14WithoutMaster_GivesLoanSurrenderAndMaturity()
        OnFormThread(Sub()
            ' A 20-year endowment of 100000 started 10 years ago, paid yearly up to today; the rates the
            ' user fills: the vested bonus of its start year (400 per 1000) and the SV factor at 10 years.
            Dim doc As Date = Today.AddYears(-10)
            Run("delete from bonusrates02 where Commyear=?", doc.Year)
            Run("insert into bonusrates02 (BonusAmount, commmonth, Commyear, poltermfrom, poltermto, SAfrom, SAto) values (400, 'A', ?, 5, 50, 1000, 10000000)", doc.Year)
            Run("insert into bonusrates02 (BonusAmount, commmonth, Commyear, poltermfrom, poltermto, SAfrom, SAto) values (400, 'J', ?, 5, 50, 1000, 10000000)", doc.Year)
            Run("delete from svtable where term=20")
            Run("insert into svtable (term, duration, svvalue) values (20, 10, 50)")

            Dim f As New NewLSM()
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
                     End Sub)
    End Sub

End Class
