' Projects a pension from a monthly premium: the yearly premium is compounded at the accumulated
' interest rate over the deferment period to build a corpus, and the return rate on that corpus
' gives yearly and monthly pension. The recalculate button checks all four inputs and fills every
' output, while the TextChanged handlers each redo only their own step. Results are passed between
' steps by reading them back from the output text boxes. KeyPress handlers limit what each input
' box accepts.
Imports System.Math

Public Class frmFinPlanSheet3

    Private Sub frmFinPlanSheet3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me
            ' Setting these defaults fires the txtAIR and txtROC TextChanged handlers; while the
            ' period box is blank, Val gives 0, so corpus and pensions start at 0.
            txtAIR.Text = "9"
            txtROC.Text = "7.5"

            txtMlyPremium.Focus()

        End With

    End Sub

    Private Sub cmdReCal_Click(sender As Object, e As EventArgs) Handles cmdReCal.Click

        ' The first blank box, checked as premium, period, interest, return, gets a message and
        ' focus; the calculation runs in the branch where the return box is filled.
        If txtMlyPremium.Text = "" Then
            MsgBox("Monthly Premium cannot be blank")
            txtMlyPremium.Focus()
        ElseIf txtDefPeriod.Text = "" Then
            MsgBox("Deferment Period cannot be blank")
            txtDefPeriod.Focus()
        ElseIf txtAIR.Text = "" Then
            MsgBox("Accumulated Interest Rate cannot be blank")
            txtAIR.Focus()
        ElseIf txtROC.Text <> "" Then

            Dim monthsTOGo As Short
            Dim rate As Double
            Dim total As Double = 0

            txtYlyPremium.Text = Val(txtMlyPremium.Text) * 12
            ' Round returns a Double that is converted to Short, so the period must fit Short's
            ' range; ties round to even, so 2.5 becomes 2.
            monthsTOGo = Round(Val(txtDefPeriod.Text))
            rate = Val(txtAIR.Text)

            ' Example: premium 1000 gives 12000 yearly; period 2 at 9 gives 12000*1.09^2 +
            ' 12000*1.09 = 27337.2, shown as 27337. A period of 0 skips the loop and gives 0.
            Do While monthsTOGo > 0
                total = total + Val(txtYlyPremium.Text) * (1 + (rate / 100)) ^ monthsTOGo
                monthsTOGo = monthsTOGo - 1
            Loop

            txtCorpusBuilt.Text = Round(total, 0)
            ' Continuing: 7.5% of 27337 is 2050.275, giving 2050 a year and 2050/12 = 170.83, or
            ' 171 a month; each step reads the previous box's rounded text.
            txtYlyPension.Text = Round(Val(txtROC.Text) * 0.01 * Val(txtCorpusBuilt.Text), 0)
            txtMlyPension.Text = Round(Val(txtYlyPension.Text) / 12, 0)
        Else
            MsgBox("Rate of Return on Corpus cannot be blank")
            txtROC.Focus()
        End If

    End Sub
    Private Sub txtAIR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAIR.KeyPress
        Dim kys As Boolean
        Dim hasNum As Boolean = False
        Dim hasPeriod As Boolean = False
        Select Case Asc(e.KeyChar)
            Case Keys.Back, Keys.Delete
            Case Else
                If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                    hasNum = False
                    hasPeriod = True
                Else
                    hasNum = True
                End If
        End Select

        If Not (Not hasNum And hasPeriod = True) Then
            hasNum = False
            kys = True
        End If

        hasPeriod = False
        If Not kys Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' Handled ends as the value ModuleEP2.z.NumbersOnly returns, since this assignment comes
        ' last.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtAIR)
    End Sub

    ''' <summary>
    ''' Only the corpus is redone; the pension boxes keep old values until txtROC changes or the
    ''' button is pressed.
    ''' </summary>
    Private Sub txtAIR_TextChanged(sender As Object, e As EventArgs) Handles txtAIR.TextChanged

        Dim monthsTOGo As Short
        Dim rate As Double
        Dim total As Double = 0

        monthsTOGo = Round(Val(txtDefPeriod.Text))
        rate = Val(txtAIR.Text)

        Do While monthsTOGo > 0
            total = total + Val(txtYlyPremium.Text) * (1 + (rate / 100)) ^ monthsTOGo
            monthsTOGo = monthsTOGo - 1
        Loop
        txtCorpusBuilt.Text = Round(total, 0)
    End Sub

    Private Sub txtDefPeriod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDefPeriod.KeyPress
        Dim kys As Boolean
        ' Only backspace (8) and digits pass, so the period is a whole number; Enter is suppressed
        ' too.
        Select Case Asc(e.KeyChar)
            Case 8, 48 To 57
                kys = True
            Case Else

        End Select

        If Not kys Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtMlyPremium_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMlyPremium.KeyPress
        Dim kys As Boolean
        Select Case Asc(e.KeyChar)
            Case 8, 48 To 57
                kys = True
            Case Else

        End Select

        If Not kys Then
            e.Handled = True
        Else
            e.Handled = False
        End If


        ' Enter was already suppressed above; under the Handles clause shown, sender is
        ' txtMlyPremium, so focus moves to the period box.
        If (e.KeyChar = Chr(13)) Then
            If sender.name = "txtMlyPremium" Then
                txtDefPeriod.Focus()
                e.Handled = True
            ElseIf sender.name = "txtDefPeriod" Then
                cmdReCal.Focus()
                e.Handled = True
            End If
        End If
    End Sub


    Private Sub txtMlyPremium_TextChanged(sender As Object, e As EventArgs) Handles txtMlyPremium.TextChanged
        txtYlyPremium.Text = Val(txtMlyPremium.Text) * 12
    End Sub

    Private Sub txtROC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtROC.KeyPress
        Dim kys As Boolean
        Dim hasNum As Boolean = False
        Dim hasPeriod As Boolean = False
        Select Case Asc(e.KeyChar)
            Case Keys.Back, Keys.Delete
            Case Else
                If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                    hasNum = False
                    hasPeriod = True
                Else
                    hasNum = True
                End If
        End Select

        If Not (Not hasNum And hasPeriod = True) Then
            hasNum = False
            kys = True
        End If

        hasPeriod = False
        If Not kys Then
            e.Handled = True
        Else
            e.Handled = False
        End If
        ' As in txtAIR_KeyPress, the returned value replaces the Handled set above.
        e.Handled = ModuleEP2.z.NumbersOnly(e.KeyChar, txtROC)
    End Sub

    Private Sub txtROC_TextChanged(sender As Object, e As EventArgs) Handles txtROC.TextChanged
        ' Uses the corpus box as it stands, which matches the current inputs only after a
        ' recalculation.
        txtYlyPension.Text = Round(Val(txtROC.Text) * 0.01 * Val(txtCorpusBuilt.Text), 0)
        txtMlyPension.Text = Round(Val(txtYlyPension.Text) / 12, 0)

    End Sub

    Private Sub txtYlyPremium_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYlyPremium.KeyPress
        Dim kys As Boolean
        Dim hasNum As Boolean = False
        Dim hasPeriod As Boolean = False
        ' Keys.Delete is 46, the code of '.', so a period passes with backspace and digits; any
        ' other key leaves kys False and is suppressed.
        Select Case Asc(e.KeyChar)
            Case Keys.Back, Keys.Delete
            Case Else
                If Not (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
                    hasNum = False
                    hasPeriod = True
                Else
                    hasNum = True
                End If
        End Select

        If Not (Not hasNum And hasPeriod = True) Then
            hasNum = False
            kys = True
        End If

        hasPeriod = False
        If Not kys Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
