' Sets up the calculator form and works out stored values for one policy. On load the form writes
' today's date into txttoday as DD/MM/YYYY, fills the selection combos and sizes the shared
' arrays, then copies PPT into Term for two plan codes in NewPolicyMaster. LoadFamilyCombo fills
' ComboFamily from FamilyMaster. docalculations05 reads txttoday, so the load handler must run
' first; it turns the dates into month counts, leaves its results in shared fields such as
' VestedBonus, SV and LV, and writes them through DoUpdatePolmasWithvalues before ShowData redraws
' the policy.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf


Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    Private Sub calBLS01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Day and month are kept as strings so they can be zero-padded; e.g. 5 March gives
        ' 05/03/YYYY, the layout docalculations05 slices with Mid.
        DD = Today.Date.Day.ToString
        MM = Today.Date.Month.ToString
        YYYY = Today.Date.Year
        If Len(DD) < 2 Then DD = "0" + DD
        If Len(MM) < 2 Then MM = "0" + MM

        txttoday.Text = DD & "/" & MM & "/" & YYYY
        ComboPolMasterPresent.Items.Clear()
        ComboPolMasterPresent.Text = ""
        ComboPolMasterPresent.Items.Add("Family/Customer .")
        ComboPolMasterPresent.Items.Add("Show All Policies.")
        ComboFamily.Visible = True
        ComboCustomer.Visible = True
        txtFamilyCode.Visible = True
        txtCustomerCode.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        ReDim policynumbers(10001)
        ReDim SelectedCustomerCodes(1001)

        ' The first item is empty so the mode can be left blank; docalculations05 gives a month
        ' interval only to Y, H, Q and M.
        ComboMode.Items.Add("")
        ComboMode.Items.Add("Y")
        ComboMode.Items.Add("H")
        ComboMode.Items.Add("Q")
        ComboMode.Items.Add("M")
        ComboMode.Items.Add("S")
        count = 0
        D1.RowCount = 1

        ' This runs on every load: for plan codes 149 and 815 the stored Term is overwritten with
        ' the PPT value.
        Dim strSQLToExecute As String = "update NewPolicyMaster set Term = PPT " _
                    & "where PlanCode='149' or PlanCode='815'"
        Dim connOleDbConnectionToUse As New OleDbConnection(u.strConnAgent)
        Dim cmdOleDbCommand As OleDbCommand

        If connOleDbConnectionToUse.State = ConnectionState.Closed Then
            connOleDbConnectionToUse.Open()
        End If

        cmdOleDbCommand = New OleDbCommand(strSQLToExecute, connOleDbConnectionToUse)

        cmdOleDbCommand.ExecuteNonQuery()

        cmdOleDbCommand.Dispose()
        cmdOleDbCommand = Nothing

        connOleDbConnectionToUse.Close()
        connOleDbConnectionToUse.Dispose()
        connOleDbConnectionToUse = Nothing

    End Sub

    Private Sub LoadFamilyCombo()
        Dim cnn1 As New OleDbConnection(u.strConnAgent)
        Dim cmd1 As OleDbCommand = Nothing
        Dim dataread1 As OleDbDataReader = Nothing
        Try
            If cnn1.State = ConnectionState.Closed Then
                cnn1.Open()
            End If

            cmd1 = New OleDbCommand("select * from FamilyMaster order by FamilyName", cnn1)
            dataread1 = cmd1.ExecuteReader
            Dim line1 As String
            While dataread1.Read
                ' The code is padded with spaces to ten columns so the names line up in the list;
                ' the Space count assumes codes of at most ten characters.
                line1 = dataread1.Item("FamilyCode").ToString + Space(10 - Len(dataread1.Item("FamilyCode").ToString)) + dataread1.Item("FamilyName") + Space(3) + dataread1.Item("FamilyStreetCol") & Space(3) & dataread1.Item("FamilyCity")
                ComboFamily.Items.Add(line1)
            End While
        Finally
            ' The Finally block releases the reader, command and connection even when the query or
            ' a read fails; with no Catch, the error still reaches the caller.
            If dataread1 IsNot Nothing Then dataread1.Close()
            If cmd1 IsNot Nothing Then cmd1.Dispose()
            cmd1 = Nothing

            cnn1.Close()
            cnn1.Dispose()
            cnn1 = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' The parameters are untyped and the dates are read by position, xDOC as DD/MM/YYYY and xFUP
    ''' as MM/YYYY; results go to shared fields, not a return value.
    ''' </summary>
    Private Sub docalculations05(ByVal xPol,
                        ByVal xPlanCode,
                        ByVal xPolTerm,
                        ByVal xPPT,
                        ByVal xSA,
                        ByVal xMode,
                        ByVal xDOC,
                        ByVal xFUP,
                        ByVal agetoday)

        Dim isFullyPaidup, iSVbeingCalculated, iSvaluesOK As Boolean
        Dim AmtNotDueToarrears As Double
        Dim SABonusProvision As Double = 0
        isFullyPaidup = False
        iSVbeingCalculated = False
        iSvaluesOK = False
        AmtNotDueToarrears = 0
        ' A commencement month of April or later picks A and January to March picks J; the letter
        ' is passed to the bonus table lookup.
        If Val(Mid(xDOC, 4, 2)) >= 4 Then
            AorJ = "A"
        Else
            AorJ = "J"
        End If
        ' Only statuses 21, 31, 32, 33, 41 and 42 get values; any other status reaches the write
        ' below with every value zeroed.
        If (StatusCode <> "21") And (StatusCode <> "31") And (StatusCode <> "41") And (StatusCode <> "42") And (StatusCode <> "32") And (StatusCode <> "33") Then
            VestedBonus = 0
            AmtNotDueToarrears = 0
            SV = 0
            LV = 0
            MV = 0
        Else
            ' A leading zero is stripped, e.g. 014 becomes 14.
            If Mid(xPlanCode, 1, 1) = "0" Then xPlanCode = Mid(xPlanCode, 2, 2)
            CalBonusFromTable01(xSA, xPolTerm, xDOC, xFUP, AorJ, xPPT)
            ' The bonus is copied now because later branches may zero VestedBonus while the
            ' maturity provision still needs it.
            VBsavedForMaturity = VestedBonus
            Dim ModeFactor As Integer = 0
            ' Each date becomes a month count, month plus year times twelve; e.g. FUP 03/2024
            ' gives 24291 and DOC 15/06/2019 gives 24234, a 57-month gap.
            FUPmm = Val(Mid(xFUP, 1, 2)) + (Val(Mid(xFUP, 4, 4)) * 12)
            DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
            If xMode = "Y" Then
                ModeFactor = 12
            Else
                If xMode = "H" Then
                    ModeFactor = 6
                Else
                    If xMode = "Q" Then
                        ModeFactor = 3
                    Else
                        If xMode = "M" Then ModeFactor = 1
                    End If
                End If
            End If

            ' The flag is True when the gap is not a whole number of premium intervals; a 57-month
            ' gap divides by 3, so quarterly values are computed, but not by 6, so half-yearly
            ' values are not written.
            iSvaluesOK = Not (((FUPmm - DOCmm) Mod ModeFactor) = 0)
            If iSvaluesOK = False Then
                If (FUPmm - DOCmm) >= 36 Then
                    ' Instalments paid over instalments payable, times SA, reduces to gap × SA /
                    ' (PPT × 12); e.g. 60 months, SA 100000 and PPT 20 give 25000, and the vested
                    ' bonus is then added.
                    AmtNotDueToarrears = CInt((((FUPmm - DOCmm) / ModeFactor) * xSA) / (xPPT * 12 / ModeFactor))
                    AmtNotDueToarrears = AmtNotDueToarrears + VestedBonus
                    Dim TodayMM As Integer = 0
                    TodayMM = Val(Mid(txttoday.Text, 4, 2)) + Val(Mid(txttoday.Text, 7, 4)) * 12
                    DOCmm = Val(Mid(xDOC, 4, 2)) + (Val(Mid(xDOC, 7, 4)) * 12)
                    DURATIONmm = TodayMM - DOCmm
                    ' A month is dropped when today's day is earlier than the commencement day, so
                    ' only completed months count.
                    If Val(Mid(txttoday.Text, 1, 2)) < Val(Mid(xDOC, 1, 2)) Then
                        DURATIONmm = DURATIONmm - 1
                    End If
                    DurationInMonths = DURATIONmm Mod 12
                    DurationInYrs = (DURATIONmm - (DURATIONmm Mod 12)) / 12
                    ' Leftover months round the years: 4 to 8 add a half and 9 or more add one;
                    ' e.g. 65 months gives 5.5 and 69 gives 6.
                    If (DurationInMonths > 3) And (DurationInMonths < 9) Then
                        DurationInYrs = DurationInYrs + 0.5
                    Else
                        If DurationInMonths > 8 Then DurationInYrs = DurationInYrs + 1
                    End If
                    ' Once the elapsed years reach the term, no values are set here and the loop
                    ' below writes zeros.
                    isFullyPaidup = (DurationInYrs >= xPolTerm)
                    If isFullyPaidup = False Then
                        If DurationInYrs >= 3 Then

                            Call FindSVrateWL(agetoday, DurationInYrs)
                            ' SV is a percentage of the paid-up amount, and LV is 90% of SV
                            ' rounded down to a multiple of 250; e.g. SV 10100 gives 9090, then
                            ' 9000.
                            SV = ((AmtNotDueToarrears * SVfactorWL) / 100)
                            LV = (SV * 0.9)
                            LV = LV - (LV Mod 250)
                        Else
                            AmtNotDueToarrears = 0
                            VestedBonus = 0
                            SV = 0
                            LV = 0
                        End If
                    End If
                Else
                    AmtNotDueToarrears = 0
                    VestedBonus = 0
                    SV = 0
                    LV = 0
                End If

                If isFullyPaidup = False Then
                    Dim RemainingPPT As Integer
                    Dim xYrs As Integer
                    Dim FAB As Double

                    ' xYrs is whole years paid, e.g. 57 months gives 4, and RemainingPPT is the
                    ' policy term less those years.
                    xYrs = FUPmm - DOCmm
                    xYrs = xYrs - (xYrs Mod 12)
                    xYrs = xYrs / 12
                    RemainingPPT = xPolTerm - xYrs

                    SABonusProvision = 0
                    If xYrs >= 3 Then
                        Call FindCurrentBonusRate(5, xPolTerm, xPPT)
                        ' This is the future bonus per thousand SA over the remaining years; e.g.
                        ' SA 100000 at rate 48 for 15 years gives 72000, and SA, FAB and the saved
                        ' vested bonus are then added.
                        SABonusProvision = ((((xSA * BonuscurrentRate) * RemainingPPT) / 1000))
                        Call FindFAB(xSA, xPolTerm)
                        FAB = (((xSA * FABrate) / 1000))
                        SABonusProvision = xSA + FAB + VBsavedForMaturity + SABonusProvision
                    Else
                        SABonusProvision = 0
                    End If
                End If
            End If
        End If

        ' The loop runs at most twice. A policy past its term resets every value, moves focus to
        ' txtPolTerm and sets iSVbeingCalculated, so the second pass writes the zeros. Otherwise
        ' the first pass writes and shows the values, or skips the write and moves focus to txtDOC
        ' when the gap is not a whole number of intervals.
        Do
            If isFullyPaidup = False Then
                If (iSVbeingCalculated = False) AndAlso (iSvaluesOK = True) Then
                Else
                    iSVbeingCalculated = False
                    Call DoUpdatePolmasWithvalues(xPol, _
                                                  VestedBonus, _
                                                  AmtNotDueToarrears, _
                                                  SV, _
                                                  LV, _
                                                  SABonusProvision)
                    Call ShowData(xPol)

                End If
                Do
                    If iSvaluesOK = False Then
                        Exit Sub
                    End If
                    ' Clearing the flag makes the next pass of this inner loop exit the method.
                    iSvaluesOK = False
                    txtDOC.Focus()
                Loop While True

            End If
            isFullyPaidup = False
            txtPolTerm.Focus()
            AmtNotDueToarrears = 0
            VestedBonus = 0
            SV = 0
            LV = 0
            MV = 0
            iSVbeingCalculated = True
        Loop While iSVbeingCalculated

    End Sub

End Class
