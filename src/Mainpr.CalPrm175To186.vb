' Premium calculators on the main form for several plan codes. Each routine reads the plan code,
' terms, payment mode, sum assured and an age from the form's controls. It then gets a tabular
' rate, reduces it by modal loading and sum-assured rebates, divides by the number of instalments
' a year, and writes the rounded premium to txtPrm. Most routines get the rate through
' FindTP_rate, which stores it in the shared TPrate field. That call must therefore come before
' TPrate is read. Calprm186 instead reads first-year and subsequent-year rates from the database
' and also fills txtSubsPrm, and CalPrm179 and Calprm186 go on to call maturity-amount routines.
Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    Private Sub CALPRM175()
        ' A blank policy term stops the calculation and returns focus to the combo, while a blank
        ' premium term or txtLArate is defaulted and the calculation carries on.
        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text = "" Then
                MsgBox("Premium Term Blank", MsgBoxStyle.Information, m.strCompany)
                ComboPPT.Text = "01"
            End If
            If txtLArate.Text = "" Then
                txtLArate.Text = "0"
            End If

            Dim PolTerm, PPT As Integer
            Dim PAy, PlanNo As String
            Dim Sa, prm As Double
            Dim Age As Integer

            PlanNo = txtPlanCode.Text
            ' The combo text is converted implicitly to Integer, so text that is not numeric
            ' raises a conversion error here.
            PolTerm = ComboPolTerm.Text
            PPT = ComboPPT.Text
            PAy = ComboMode.Text

            Age = 0
            Sa = Val(txtSA.Text)

            ' A txtNBD value of 19 or more becomes the age, and otherwise the age comes from
            ' txtLBD.
            If Val(txtNBD.Text) >= 19 Then
                Age = Val(txtNBD.Text)
            Else
                Age = Val(txtLBD.Text)
            End If
            ' The premium-term argument is fixed at 1 whatever ComboPPT holds, and the result
            ' arrives in TPrate.
            FindTP_rate(PlanNo, PolTerm, 1, Age)

            ' PAy is overwritten with "Single", so the mode combo has no effect and the rebate
            ' test below always runs.
            PAy = "Single"
            Dim RbAdd As Double = 0
            If PAy = "Single" Then
                ' The rebate is a percentage of the rate: no rebate below 50000, 5 up to 99999, 7
                ' up to 199999 and 8 from 200000.
                If Sa >= 50000 And Sa < 100000 Then
                    RbAdd = 5
                ElseIf Sa >= 100000 And Sa < 200000 Then
                    RbAdd = 7
                ElseIf Sa >= 200000 Then
                    RbAdd = 8
                End If
            End If
            ' Example: with TPrate 60 and Sa 150000, RbAdd is 7, giving (60 - 4.2) * 150000 / 1000
            ' = 8370.
            prm = ((TPrate - (TPrate * RbAdd) / 100) * Sa) / 1000
            ' Math.Round rounds halves to the even neighbour by default.
            txtPrm.Text = Math.Round(prm)

        Else
            MsgBox("Policy Term Blank", MsgBoxStyle.Information, m.strCompany)
            ComboPolTerm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as CALPRM175, except the percentage rebate tiers depend on the policy term. Only
    ''' terms 9, 12 and 15 earn any rebate.
    ''' </summary>
    Private Sub CALPRM816()
        If ComboPolTerm.Text <> "" Then
            If ComboPPT.Text = "" Then
                MsgBox("Premium Term Blank", MsgBoxStyle.Information, m.strCompany)
                ComboPPT.Text = "01"
            End If
            If txtLArate.Text = "" Then
                txtLArate.Text = "0"
            End If

            Dim PolTerm, PPT As Integer
            Dim PAy, PlanNo As String
            Dim Sa, prm As Double
            Dim Age As Integer

            PlanNo = txtPlanCode.Text
            PolTerm = ComboPolTerm.Text
            PPT = ComboPPT.Text
            PAy = ComboMode.Text

            Age = 0
            Sa = Val(txtSA.Text)

            If Val(txtNBD.Text) >= 19 Then
                Age = Val(txtNBD.Text)
            Else
                Age = Val(txtLBD.Text)
            End If
            FindTP_rate(PlanNo, PolTerm, 1, Age)

            PAy = "Single"
            Dim RbAdd As Double = 0
            If PAy = "Single" Then
                If PolTerm = 9 Then
                    If Sa < 75000 Then
                        RbAdd = 0
                    ElseIf Sa >= 75000 And Sa < 150000 Then
                        RbAdd = 6
                    ElseIf Sa >= 150000 Then
                        RbAdd = 8
                    End If
                End If
                ' Example: with term 12, Sa 150000 and TPrate 80, RbAdd is 4, giving (80 - 3.2) *
                ' 150 = 11520.
                If PolTerm = 12 Then
                    If Sa < 100000 Then
                        RbAdd = 0
                    ElseIf Sa >= 100000 And Sa < 200000 Then
                        RbAdd = 4
                    ElseIf Sa >= 200000 Then
                        RbAdd = 6
                    End If
                End If
                If PolTerm = 15 Then
                    If Sa < 150000 Then
                        RbAdd = 0
                    ElseIf Sa >= 150000 And Sa < 300000 Then
                        RbAdd = 3
                    ElseIf Sa >= 300000 Then
                        RbAdd = 5
                    End If
                End If
            End If
            prm = ((TPrate - (TPrate * RbAdd) / 100) * Sa) / 1000
            txtPrm.Text = Math.Round(prm)

        Else
            MsgBox("Policy Term Blank", MsgBoxStyle.Information, m.strCompany)
            ComboPolTerm.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Integer arguments are implicitly converted to these String parameters. The looked-up rate is
    ''' written to the shared TPrate field instead of being returned.
    ''' </summary>
    Private Sub FindTP_rate(ByVal PlanCode As String, ByVal Terms As String, ByVal PPTs As String, ByVal Ages As String)
        TPrate = TPrates.TPRateTables.TPratesNew(PlanCode, Terms, PPTs, Ages)
    End Sub
    ''' <summary>
    ''' For plan 178, a sum assured below 100000 is raised to 100000 in the textbox itself before
    ''' use. For any other plan code the age stays 0.
    ''' </summary>
    Private Sub CalPrm178()
        Dim PlanNo As String = txtPlanCode.Text
        Dim PolTerm As Integer = ComboPolTerm.Text
        Dim PPT As Integer = ComboPPT.Text
        Dim PAy As String = ComboMode.Text
        Dim Age As Integer = 0

        If PlanNo = "178" Then
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"
        End If
        Dim Sa As Double = Val(txtSA.Text)
        Dim prm As Double = 0
        If PlanNo = "178" Then Age = Val(txtNBD.Text)

        FindTP_rate(PlanNo, PolTerm, PPT, Age)

        Dim PAy1 As Integer = 0
        ' PAy1 is the number of instalments a year, chosen by the first letter of the mode. Y and
        ' S give 1, H gives 2, Q gives 4 and M gives 12.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            PAy1 = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            PAy1 = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            PAy1 = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            PAy1 = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            PAy1 = 12
        End If

        Dim LoadRate As Double 'Modal Premium Loading
        LoadRate = 0

        ' LoadRate is a percentage taken off the rate: Y 2, H 1, and mode text beginning "Mon" -5,
        ' which raises the rate by 5 percent. Other modes get 0.
        If PlanNo = "178" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                LoadRate = 2
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    LoadRate = -5
                Else
                    LoadRate = 0
                End If
            Else
                LoadRate = 1
            End If
        End If

        Dim RbAdd As Double = 0

        ' These rebates are subtracted per thousand from the rate, not as a percentage. Single
        ' mode gets the larger tiers.
        If Mid(ComboMode.Text, 1, 1) = "S" Then
            If Sa < 200000 Then
                RbAdd = 0
            ElseIf Sa >= 200000 And Sa < 500000 Then
                RbAdd = 7.5
            ElseIf Sa >= 500000 Then
                RbAdd = 12.5
            End If
        Else
            If Sa < 200000 Then
                RbAdd = 0
            ElseIf Sa >= 200000 And Sa < 500000 Then
                RbAdd = 1.25
            ElseIf Sa >= 500000 Then
                RbAdd = 2.25
            End If
        End If

        ' Example: TPrate 50, Sa 300000, monthly mode: (50 + 2.5 - 1.25) * 300 = 15375, and 15375
        ' / 12 = 1281.25, which rounds to 1281.
        prm = ((TPrate - (TPrate * LoadRate) / 100 - RbAdd) * Sa) / 1000
        prm = Math.Round(prm / PAy1)
        txtPrm.Text = prm
    End Sub

    ''' <summary>
    ''' Same modal flow as CalPrm178, but the minimum sum assured is 50000 and the rebate does not
    ''' depend on mode. Afterwards it runs Calmaturityamount179 and shows the subsequent-premium
    ''' label with a benefits caption.
    ''' </summary>
    Private Sub CalPrm179()
        Dim PlanNo As String = txtPlanCode.Text
        Dim PolTerm As Integer = ComboPolTerm.Text
        Dim PPT As Integer = ComboPPT.Text
        Dim PAy As String = ComboMode.Text
        Dim Age As Integer = 0

        If PlanNo = "179" Then
            If Val(txtSA.Text) < 50000 Then txtSA.Text = "50000"
        End If
        Dim Sa As Double = Val(txtSA.Text)
        Dim prm As Double = 0
        If PlanNo = "179" Then Age = Val(txtNBD.Text)
        FindTP_rate(PlanNo, PolTerm, PPT, Age)

        Dim PAy1 As Integer = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            PAy1 = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            PAy1 = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            PAy1 = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            PAy1 = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            PAy1 = 12
        End If

        Dim LoadRate As Double 'Modal Premium Loading
        LoadRate = 0

        If PlanNo = "179" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                LoadRate = 2
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                If Mid(ComboMode.Text, 1, 3) = "Mon" Then
                    LoadRate = -5
                Else
                    LoadRate = 0
                End If
            Else
                LoadRate = 1
            End If
        End If

        Dim RbAdd As Double = 0
        ' Rebate per thousand: 0 below 100000, 5 from 100000 to 199999, and 7.5 from 200000.
        If Sa >= 100000 Then
            If Sa >= 100000 And Sa < 200000 Then
                RbAdd = 5
            Else
                RbAdd = 7.5
            End If
        Else
            RbAdd = 0
        End If

        prm = ((TPrate - (TPrate * LoadRate) / 100 - RbAdd) * Sa) / 1000
        prm = Math.Round(prm / PAy1)
        txtPrm.Text = prm
        ' Runs only after txtPrm holds the new premium.
        Calmaturityamount179()
        LblSubsPrm.Visible = True
        txtSubsPrm.Visible = True
        LblSubsPrm.ForeColor = Color.White
        LblSubsPrm.Text = "+ Survival Benefits"
    End Sub

    ''' <summary>
    ''' Normalises the sum assured in the textbox before pricing: rounds it down to a multiple of
    ''' 5000, raises it to at least 100000 for plans 184 and 185, and caps it at 10000000. The age
    ''' comes from txtLBD.
    ''' </summary>
    Private Sub Calprm184185()
        Dim PlanNo As String = txtPlanCode.Text
        Dim PolTerm As Integer = ComboPolTerm.Text
        Dim PPT As Integer = ComboPPT.Text
        Dim PAy As String = ComboMode.Text
        Dim Age As Integer = 0

        ' Example: 123456 Mod 5000 is 3456, so the textbox becomes 120000.
        If Val(txtSA.Text) Mod 5000 > 0 Then
            txtSA.Text = Val(txtSA.Text) - Val(txtSA.Text) Mod 5000
        End If

        If PlanNo = "184" Or PlanNo = "185" Then
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"
        End If
        Dim MaxSAllowedAmt As Double = 10000000
        If Val(txtSA.Text) > MaxSAllowedAmt Then txtSA.Text = MaxSAllowedAmt
        Dim Sa As Double = Val(txtSA.Text)
        Dim prm As Double = 0
        If PlanNo = "184" Or PlanNo = "185" Then Age = Val(txtLBD.Text)

        Dim cmd As String = ""


        ' PAy1 first carries the premium term into the rate lookup and is reused later as the
        ' instalment count.
        Dim PAy1 As Integer = Val(ComboPPT.Text)

        ' Both branches pass the entered premium term. A plan code other than 184 or 185 makes no
        ' lookup, so TPrate keeps whatever value it last held.
        If PlanNo = "184" Then
            If PPT <> 6 Then
                FindTP_rate(PlanNo, PolTerm, PAy1, Age)
            Else
                FindTP_rate(PlanNo, PolTerm, 6, Age)
            End If

        ElseIf PlanNo = "185" Then
            If PPT <> 6 Then
                FindTP_rate(PlanNo, PolTerm, PAy1, Age)
            Else
                FindTP_rate(PlanNo, PolTerm, 6, Age)
            End If
        End If

        PAy1 = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            PAy1 = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            PAy1 = 2
        ElseIf Mid(ComboMode.Text, 1, 1) = "Q" Then
            PAy1 = 4
        ElseIf Mid(ComboMode.Text, 1, 1) = "M" Then
            PAy1 = 12
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            PAy1 = 1
        End If

        Dim LoadRate As Double 'Modal Premium Loading
        LoadRate = 0

        ' Unlike plans 178 and 179, there is no negative loading for monthly mode here: only Y (2)
        ' and H (1) reduce the rate.
        If PlanNo = "184" Or PlanNo = "185" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                LoadRate = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                LoadRate = 1
            Else
                LoadRate = 0
            End If
        End If

        Dim RbAdd As Double = 0


        ' The outer test is strict, so exactly 300000 earns no rebate. Above that, the rebate is
        ' 1.5 per thousand below 500000 and 2 from 500000.
        If Sa > 300000 Then
            If Sa >= 300000 And Sa < 500000 Then
                RbAdd = 1.5
            Else
                RbAdd = 2
            End If
        Else
            RbAdd = 0
        End If

        ' Example: TPrate 40, Sa 500000, yearly mode: (40 - 0.8 - 2) * 500 = 18600.
        prm = ((TPrate - (TPrate * LoadRate) / 100 - RbAdd) * Sa) / 1000
        prm = Math.Round(prm / PAy1)
        txtPrm.Text = prm
        ' Hides the subsequent-premium controls that CalPrm179 makes visible.
        LblSubsPrm.Visible = False
        txtSubsPrm.Visible = False
    End Sub

    ''' <summary>
    ''' Reads first-year and subsequent-year rates for plan 186 straight from the TPrates186 table.
    ''' It prices each rate into its own premium and then calls CalMaturityAmount186. The minimum
    ''' sum assured is 100000, and the age comes from txtNBD.
    ''' </summary>
    Private Sub Calprm186()
        Dim PlanNo As String = txtPlanCode.Text
        Dim PolTerm As Integer = ComboPolTerm.Text
        Dim PPT As Integer = ComboPPT.Text
        Dim PAy As String = ComboMode.Text
        Dim Age As Integer = 0

        If PlanNo = "186" Then
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"
        End If
        Dim Sa As Double = Val(txtSA.Text)
        Dim prm As Double = 0
        If PlanNo = "186" Then Age = Val(txtNBD.Text)

        Dim cmd As String = "select FirstYear, Subseyear from TPrates186 where planno=? and term =? and premterm =? and age=?"
        Dim cn As OleDbConnection = New OleDbConnection(m.strConnXLDB)


        If cn.State = ConnectionState.Open Then cn.Close()

        cn.Open()
        Dim cm As OleDbCommand = New OleDbCommand(cmd, cn)
        ' OleDb binds the ? placeholders by position, so these parameters must be added in the
        ' same order as the query. The names are not used for binding.
        cm.Parameters.AddWithValue("@planno", Val(PlanNo))
        cm.Parameters.AddWithValue("@term", PolTerm)
        cm.Parameters.AddWithValue("@premterm", PPT)
        cm.Parameters.AddWithValue("@age", Age)
        Dim dr As OleDbDataReader = cm.ExecuteReader
        ' The return value of Read is not checked; the HasRows test below decides whether the
        ' fields are used.
        dr.Read()

        FYprm186 = 0
        SYprm186 = 0
        TPrate186F = 0
        TPrate186S = 0
        ' With no matching row, TPrate186F and TPrate186S stay at 0 rather than keeping values
        ' from an earlier call on this form.
        If dr.HasRows = True Then
            TPrate186F = dr("FirstYear")
            TPrate186S = dr("subseyear")
        End If
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cm.Dispose()
        cm = Nothing

        ' Only modes starting with Y, S or H set an instalment divisor here.
        Dim Pay1 As Integer = 0
        If Mid(ComboMode.Text, 1, 1) = "Y" Then
            Pay1 = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "S" Then
            Pay1 = 1
        ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
            Pay1 = 2
        End If

        Dim LoadRate As Double
        LoadRate = 0
        Dim LoadRate1 As Double = 0
        Dim MemRBAddn As Double = 0

        ' A yearly mode takes 2 percent off both rates, and every other mode takes nothing off.
        If PlanNo = "186" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                LoadRate = 2
            ElseIf Mid(ComboMode.Text, 1, 1) = "H" Then
                LoadRate = 0
            End If
        End If

        ' LoadRate1 is subtracted per thousand from the first-year rate and MemRBAddn from the
        ' subsequent-year rate. Both are tiered by sum assured and premium term, and terms other
        ' than 3, 4 or 5 leave both at 0.
        If PPT = 3 Then
            If Val(txtSA.Text) < 200000 Then
                LoadRate1 = 0
                MemRBAddn = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                LoadRate1 = 7.5
                MemRBAddn = 3.75
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                LoadRate1 = 10
                MemRBAddn = 5
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                LoadRate1 = 12.5
                MemRBAddn = 6.25
            ElseIf Val(txtSA.Text) >= 1000000 Then
                LoadRate1 = 15
                MemRBAddn = 7.5
            End If
        ElseIf PPT <> 4 Then
            ' This branch is reached for any term other than 3 and 4, but only term 5 sets values.
            If PPT = 5 Then
                If Val(txtSA.Text) < 200000 Then
                    LoadRate1 = 0
                    MemRBAddn = 0
                ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                    LoadRate1 = 7.5
                    MemRBAddn = 1.8
                ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                    LoadRate1 = 10
                    MemRBAddn = 2.5
                ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                    LoadRate1 = 12.5
                    MemRBAddn = 3.1
                ElseIf Val(txtSA.Text) >= 1000000 Then
                    LoadRate1 = 15
                    MemRBAddn = 3.75
                End If
            End If
        Else
            ' This Else branch handles premium term 4.
            If Val(txtSA.Text) < 200000 Then
                LoadRate1 = 0
                MemRBAddn = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                LoadRate1 = 7.5
                MemRBAddn = 2.5
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                LoadRate1 = 10
                MemRBAddn = 3.3
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                LoadRate1 = 12.5
                MemRBAddn = 4.15
            ElseIf Val(txtSA.Text) >= 1000000 Then
                LoadRate1 = 15
                MemRBAddn = 5
            End If
        End If

        ' Example: TPrate186F 100, yearly mode, Sa 300000, term 3: (100 - 2 - 10) * 300 = 26400 in
        ' txtPrm.
        prm = (((TPrate186F - (TPrate186F * LoadRate) / 100 - LoadRate1) * Val(txtSA.Text)) / 1000)
        prm = Math.Round(prm / Pay1)
        txtPrm.Text = prm
        ' With TPrate186S 90 in the same case: (90 - 1.8 - 5) * 300 = 24960 in txtSubsPrm.
        prm = (((TPrate186S - (TPrate186S * LoadRate) / 100 - MemRBAddn) * Val(txtSA.Text)) / 1000)
        prm = Math.Round(prm / Pay1)
        txtSubsPrm.Text = prm
        CalMaturityAmount186()
    End Sub

End Class
