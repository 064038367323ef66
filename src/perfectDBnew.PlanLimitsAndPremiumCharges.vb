Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.SQLite
Partial Module perfectDBnew
    Partial Friend NotInheritable Class PlanDB



        '=========================================================================================================================================
        '=============================To load the insurance plan names according to the age of the proposer.========================================
        '=========================================================================================================================================
        Public Shared Sub comboBoxPlansInforceNew112(ByRef comboName As ComboBox, age As Integer, sex As String)     'Declaration: Sub comboBoxPlansInforceNew112(ByRef comboName As ComboBox, ByVal age As Integer) (perfectDBnettt)
            'Description:  In UI form Perfect agent plus, when open the form,this sub will be executed to bring the available insurance plans in combo box.....
            'Input parameters:  comboName>>combo box which we want to bring the insurance plan names
            '                   age>> the age of the HLI insured for check the inforce policy of given age

            comboName.Items.Clear()                                     'Clearing the combo box item
            ' Plans are added in groups by the letter in column 2, in the order C, E, M, W, T, S,
            ' V, and in PlanDetails order within a group. A plan is listed only if column 14 is
            ' "1" and age lies between columns 8 and 9, with both ends included.
            Dim checking As Integer = 0                                 'assigning "0" for checking varible

            ' PlanDetails must be loaded before this runs, because the loops read it without
            ' checking for Nothing.
            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the Cancer plans
                ' VB's And evaluates every operand, so every row needs at least 15 columns,
                ' including rows of other categories. Columns 8 and 9 are converted to numbers for
                ' the comparison with age, and text there that is not a number throws.
                If PlanDetails(i)(2) = "C" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

            If checking = 0 Then
            Else

                For i = 0 To PlanDetails.Length - 1                                 'we brings the inforce plans to combo box according to the age limitation
                    If PlanDetails(i)(2) = "C" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                        ' Only the name from column 1 goes into the list, so callers must map the
                        ' selected name back to a row.
                        comboName.Items.Add(PlanDetails(i)(1))                                                  'bringing the details to combo box
                    End If
                Next
            End If

            checking = 0                             'Assign "0" for checking variable

            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the Endowment plans
                If PlanDetails(i)(2) = "E" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

            If checking = 0 Then
            Else
                For i = 0 To PlanDetails.Length - 1                                 'we brings the inforce plans to combo box according to the age limitation
                    If PlanDetails(i)(2) = "E" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                        comboName.Items.Add(PlanDetails(i)(1))
                    End If
                Next
            End If

            checking = 0                             'Assign "0" for checking variable

            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the Medical plans
                If PlanDetails(i)(2) = "M" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

            If checking = 0 Then
            Else
                For i = 0 To PlanDetails.Length - 1                                 'we brings the inforce plans to combo box according to the age limitation
                    If PlanDetails(i)(2) = "M" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                        ' Plan "192" is listed only when sex equals "F". The other plans in this
                        ' group do not look at sex.
                        If PlanDetails(i)(0) = "192" Then                   'if Personal Secure Plan was added, then we check the sex of the proposer
                            If (sex = "F") Then                             'If sex is FEMALE then plan will be added, else not added to combo box
                                comboName.Items.Add(PlanDetails(i)(1))      'bringing the details to combo box
                            End If
                        Else                                                'bringing the details to combo box
                            comboName.Items.Add(PlanDetails(i)(1))          'bringing the details to combo box
                        End If
                    End If
                Next
            End If

            checking = 0                             'Assign "0" for checking variable

            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the Whole life plans
                If PlanDetails(i)(2) = "W" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

            If checking = 0 Then
            Else

                For i = 0 To PlanDetails.Length - 1                                 'we brings the inforce plans to combo box according to the age limitation
                    If PlanDetails(i)(2) = "W" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                        comboName.Items.Add(PlanDetails(i)(1))                                                  'bringing the details to combo box
                    End If
                Next
            End If

            checking = 0                             'Assign "0" for checking variable

            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the Term plans
                If PlanDetails(i)(2) = "T" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

            If checking = 0 Then
            Else

                For i = 0 To PlanDetails.Length - 1                                 'we brings the inforce plans to combo box according to the age limitation
                    If PlanDetails(i)(2) = "T" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                        comboName.Items.Add(PlanDetails(i)(1))                                                  'bringing the details to combo box
                    End If
                Next
            End If

            checking = 0                             'Assign "0" for checking variable

            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the Savings plans
                If PlanDetails(i)(2) = "S" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

            If checking = 0 Then
            Else
                For i = 0 To PlanDetails.Length - 1                                 'we brings the inforce plans to combo box according to the age limitation
                    If PlanDetails(i)(2) = "S" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                        comboName.Items.Add(PlanDetails(i)(1))                                                  'bringing the details to combo box
                    End If
                Next
            End If

            checking = 0                             'Assign "0" for checking variable

            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the "V" plans
                If PlanDetails(i)(2) = "V" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

            If checking = 0 Then
            Else
                For i = 0 To PlanDetails.Length - 1                                 'we brings the inforce plans to combo box according to the age limitation
                    If PlanDetails(i)(2) = "V" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                        comboName.Items.Add(PlanDetails(i)(1))                                                  'bringing the details to combo box
                    End If
                Next
            End If

            For i = 0 To PlanDetails.Length - 1                                 'in here we check the age limitation and on risk policy status for the "P" plans
                If PlanDetails(i)(2) = "P" And PlanDetails(i)(14) = "1" And PlanDetails(i)(8) <= age And PlanDetails(i)(9) >= age Then      'for checking the age limitation
                    'if condition is true, variable checking will increase 1 numerical value
                    checking = checking + 1
                End If
            Next

        End Sub

        ''' <summary>
        ''' The first row whose column 0 equals the plan number wins. An unknown plan gives 0, and
        ''' so does an empty or non-numeric cell, since Val reads only a leading number, so a caller
        ''' cannot tell these cases apart. Val's Double becomes an Integer with halves rounded to
        ''' even, and a value above Integer.MaxValue overflows. The lookups below follow the same
        ''' rules.
        ''' </summary>
        Public Shared Function MinimumTerm(ByVal PlanNos As String) As Integer             'Declaration: Function MinimumTerm(ByVal PlanNo As String) As Integer (perfectDBnew)
            'description: return the minimum policy term of the given plan number
            'input parameter: PlanNo >> mandetory Variable
            Dim checking As Integer = 0

            For i = 0 To PlanDetails.Length - 1
                If (PlanDetails(i)(0) = PlanNos) Then
                    Return Val(PlanDetails(i)(5))
                End If
            Next
            Return checking
        End Function

        Public Shared Function MaximumTerm(ByVal PlanNos As String) As Integer             'Declaration: Function MaximumTerm(ByVal PlanNo As String) As Integer (perfectDBnew)
            'description: return the maximum policy term of the given plan number
            'input parameter: PlanNo >> mandetory Variable
            Dim checking As Integer = 0

            ' This reads column 6 and follows the lookup rules of MinimumTerm.
            For i = 0 To PlanDetails.Length - 1
                If (PlanDetails(i)(0) = PlanNos) Then
                    Return Val(PlanDetails(i)(6))
                End If
            Next
            Return checking
        End Function

        Public Shared Function PremiumAge(ByVal PlanNos As String) As Integer             'Declaration: Function PremiumAge(ByVal PlanNo As String) As Integer (perfectDBnew)
            'description: return the premium age of the given plan according to the PO's age
            'input parameter: PlanNo >> mandetory Variable
            Dim checking As Integer = 0

            For i = 0 To PlanDetails.Length - 1
                If (PlanDetails(i)(0) = PlanNos) Then
                    Return Val(PlanDetails(i)(10))
                End If
            Next
            Return checking
        End Function

        Public Shared Function inmultiple(ByVal PlanNos As String) As Integer             'Declaration: Function inmultiple(ByVal PlanNos As String) As Integer (perfectDBnew)
            'description: return the multiple value of given plan
            'input parameter: PlanNos >> mandetory Variable
            Dim checking As Integer = 0

            For i = 0 To PlanDetails.Length - 1
                If (PlanDetails(i)(0) = PlanNos) Then
                    Return Val(PlanDetails(i)(13))
                End If
            Next
            Return checking
        End Function

        Public Shared Function MinimumTSa(ByVal PlanNos As String) As Integer             'Declaration: Function MinimumTSa(ByVal PlanNos As String) As Integer (perfectDBnew)
            'description: return the minimum TSA value of the given plan.
            '               according to the plan which is selected, it will return the minimum TSA as coverage amount or monthly installment
            '                           or  monthly income
            'input parameter: PlanNo >> mandetory Variable
            Dim checking As Integer = 0

            ' This reads column 3. A return of 0 also stands for an unknown plan.
            For i = 0 To PlanDetails.Length - 1
                If (PlanDetails(i)(0) = PlanNos) Then
                    Return Val(PlanDetails(i)(3))
                End If
            Next
            Return checking
        End Function

        Public Shared Function MaximumSa(ByVal PlanNos As String) As Integer             'Declaration: Function MaximumSa(ByVal PlanNos As String) As Integer  (perfectDB)
            'description: return the Maximum Coverega Ammount (SA) of the given plan.
            '               according to the plan which is selected, it will return the minimum coverage amount as coverage amount or monthly installment
            '                           or  monthly income
            'input parameter: PlanNo >> mandetory Variable
            Dim checking As Integer = 0

            For i = 0 To PlanDetails.Length - 1
                If (PlanDetails(i)(0) = PlanNos) Then
                    Return Val(PlanDetails(i)(4))
                End If
            Next
            Return checking
        End Function

        '===============================================================================================================================================================================================
        '========================================CAlCULATE THE PREMIUM CHARGES, NAMELY COVERSTION FEE==================================================================================================
        '==================================according to the given parameter Plan no,age,policy term, payemnt term and sum assured=======================================================================

        Public Shared Function calDAB(ByVal PN As Integer, ByVal A As Integer, ByVal P As Integer, ByVal S As Integer) As Double()    'Declaration: Function calDAB(ByVal PN As Integer, ByVal A As Integer, ByVal P As Integer, ByVal S As Integer) As Double() (perfectDBnewttttt)
            'calculate Premimum charges, namely Conversion fee
            '     PN: Plan No
            '     A: Age
            '     P: Payement Term
            '     S: Sum Assured

            Dim DAB As Double = 0.0, DAB1 As Double = 0.0, DAB2 As Double = 0.0, DAB3 As Double = 0.0, DAB4 As Double = 0.0, DAB5 As Double = 0.0, SumAssured As Double = 0.0

            ' All five charges and the returned sum assured are 0 for ages 17 and under, for plans
            ' 816, 817, 822 and 823, and for plan 818 when P is 1.
            If (A <= 17) Or (PN = 816) Or (PN = 817) Or (PN = 822) Or (PN = 823) Or ((PN = 818) And (P = 1)) Then                      'assign 0 for condition
                DAB = 0.0                               'no premium is charged for DAB if the age is less than 18 or 816(500£/2000£), 817 (Business ADB), 822 (2£/10000£-ADB, 823(5£/25000£-ADB),818(single pay the DAB is not charged)
                DAB1 = 0.0
                DAB2 = 0.0
                DAB3 = 0.0
                DAB4 = 0.0
                SumAssured = 0.0

            Else
                ' The charge is worked out on at most 10000000, and the capped value is returned
                ' at index 5. A plan that is neither exempt above nor listed below gets 0 charges
                ' but still returns its sum assured.
                If (S >= 10000000) Then                 'there is a limitation of 1 cr. forDAB
                    SumAssured = 10000000
                Else
                    SumAssured = S
                End If

                'inserting the conversion fee for different ADB plans
                If (PN = 814) Or (PN = 815) Or (PN = 818) Then      'basic ADB plans, ADB rider of the plan 814 and 815
                    ' Example with S 1250000: yearly 1250, half yearly 625, quarterly 312.5
                    ' rounding to 312 (Math.Round takes halves to the even number), and monthly
                    ' 104.17 rounding to 104.
                    DAB = System.Math.Round(SumAssured * 0.001)                               'least yearly
                    DAB1 = System.Math.Round(SumAssured * 0.001 / 2)                            'least half yearly
                    DAB2 = System.Math.Round(SumAssured * 0.001 / 4)                            'least quarter yearly
                    DAB3 = System.Math.Round(SumAssured * 0.001 / 12)                           'least Monthly
                    DAB4 = System.Math.Round(SumAssured * 0.001 / 12)                           'Single  Monthly
                ElseIf (PN = 820) Then              'ADB  1.2per mille',
                    ' Example: S 500000 gives 600 yearly, 300 half yearly, 150 quarterly and 50
                    ' monthly.
                    DAB = System.Math.Round(SumAssured * 0.0012)                               'least yearly
                    DAB1 = System.Math.Round(SumAssured * 0.0012 / 2)                            'least half yearly
                    DAB2 = System.Math.Round(SumAssured * 0.0012 / 4)                            'least quarter yearly
                    DAB3 = System.Math.Round(SumAssured * 0.0012 / 12)                           'least Monthly
                    DAB4 = System.Math.Round(SumAssured * 0.0012 / 12)                           'Single  Monthly
                ElseIf (PN = 821) Then              'ADB  1.5per mille',
                    DAB = System.Math.Round(SumAssured * 0.0015)                               'least yearly
                    DAB1 = System.Math.Round(SumAssured * 0.0015 / 2)                            'least half yearly
                    DAB2 = System.Math.Round(SumAssured * 0.0015 / 4)                            'least quarter yearly
                    DAB3 = System.Math.Round(SumAssured * 0.0015 / 12)                           'least Monthly
                    DAB4 = System.Math.Round(SumAssured * 0.0015 / 12)                           'Single  Monthly
                End If

                '-----end--------------inserting the conversion fee for different plans---------------------------------------------------------------------
            End If

            ' Callers read by position: 0 yearly, 1 half yearly, 2 quarterly, 3 and 4 monthly, and
            ' 5 the sum assured used.
            Dim tClass(5) As Double     'create a tulip class ( I don't know the right name)
            tClass(0) = DAB
            tClass(1) = DAB1
            tClass(2) = DAB2
            tClass(3) = DAB3
            tClass(4) = DAB4
            tClass(5) = SumAssured

            Return tClass               'return the tulip class

        End Function

        ''' <summary>
        ''' Totals the charges for the given sum assured S and returns PC's seven values with the
        ''' rounded total at index 7. PR is read for every plan but is used only by plan 816.
        ''' </summary>
        Public Shared Function calMt(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal S As Integer, ByVal BRate As Integer, ByVal Btype As String) As Double()    'Declaration: Function calMt(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal S As Integer) As Double() (perfectDBnewtttt)
            'calculate the minimum premium amount that will be charged
            '     PN: Plan No
            '     A: Age
            '     T: Term
            '     P: Payement Term
            '     S: Sum Assured

            Dim SumAssured As Double = 0.0, mt As Double = 0.0, bonus As Double = 0.0, DAB As Double = 0.0, temp As Double = 0.0
            Dim disc As Double = 0.0, bns As Double = 0.0, PR As Double = 0.0, Basic As Double = 0.0, Others As Double = 0.0, ADB As Double = 0.0, DD As Double = 0.0, DABAmount As Double = 0.0
            Dim BonusRate As Double = 0.0
            Dim PCharges() As Double

            'To get the C/F amount use FAB for the Accirdent plan, added following 2 line 
            PR = TPrates.TPRateTables.TPratesNew(CStr(PN), CStr(T), CStr(P), CStr(A))
            If PN = 814 Or PN = 815 Or PN = 817 Or PN = 818 Then            ''to Calculate FAB amount, '813'-Perfect Term existing ' '814'-Perfect 10 Basic-For Existing, '815'-Perfect 15  'Plan 817: Business Cover 
                bonus = m.Fab2007(S, T)                                     'managing folder \DLL\AgentLibrary.vb
                DAB = CInt(bonus) * S / 1000
                Basic = S
            End If

            If PN = 820 Or PN = 821 Then            'to calculate the C.Fee FAB amount, Money Back Perfect Series
                bonus = m.FabMoneyBack(S, T)                                'managing folder \DLL\AgentLibrary.vb
                DAB = CInt(bonus) * S / 1000
                Basic = (S - (0.6 * S))
            End If

            'in here we caculate the conversion fee and Basic amount for Budget Term, Kotipathala, Business Kotipathala, Poorna Sampatha, Basic term with bonus.
            If PN = 814 Or PN = 815 Or PN = 817 Or PN = 818 Or PN = 820 Or PN = 821 Then
                BonusRate = m.Bonus2013(T, PN)                   'BonusRate from function Bonus2013(ByVal Term As Integer, ByVal PlanNo As Integer) from perfectDBnettttttttt
                ' Only the exact text "Yes" switches to BRate. BRate is an Integer, so a rate
                ' passed this way has no fractional part.
                If Btype = "Yes" Then
                    BonusRate = BRate
                End If

                ' Example: BonusRate 40, S 500000 and T 10 give 40 * 500000 * 10 / 1000 = 200000.
                disc = BonusRate * S * T / 1000
                If PN <> 820 And PN <> 821 Then Basic = S
            End If
            'end----in here we caculate the conversion fee and Basic amount for Perfect Term, Budget Term, Kotipathala with bonus.

            If PN = 816 Then                                    '500£/2000£
                Dim percent As Double

                ' The cut depends on both term and sum assured. For a 9-year term there is no cut
                ' below 75000, 6 percent from 75000 to 149999, and 8 percent at 150000 and above.
                ' For a term other than 9, 12 or 15, percent stays 0.
                If T = 9 Then
                    If S < 75000 Then
                        percent = 0.0
                    ElseIf S >= 75000 And S < 150000 Then
                        percent = 6.0
                    ElseIf S >= 150000 Then
                        percent = 8.0
                    End If

                ElseIf T = 12 Then
                    If S < 75000 Then
                        percent = 0.0
                    ElseIf S >= 75000 And S < 150000 Then
                        percent = 4.0
                    ElseIf S >= 150000 Then
                        percent = 6.0
                    End If
                ElseIf T = 15 Then
                    If S < 150000 Then
                        percent = 0.0
                    ElseIf S >= 150000 And S < 300000 Then
                        percent = 3.0
                    ElseIf S >= 300000 Then
                        percent = 5.0
                    End If
                End If

                ' Example: PR 50, S 100000 and T 9 give a 6 percent cut, which leaves 47 per
                ' thousand, so 4700. ADB on the next line is 130 per thousand, which is 13000 for
                ' the same S.
                DABAmount = System.Math.Round(((PR - ((PR * percent) / 100)) * S) / 1000)         'to get the integer value with ROund function, nearest integer
                ADB = (S / 1000) * 130
                Basic = DABAmount
            End If
            'end----Basic Suraksha 500£/2000£

            If PN = 818 Then                        'Poorna Sampatha, making no Bonus value at policy end
                ' disc is cleared because DD is counted instead for plan 818.
                disc = 0.0
                ' This is five years at 50 per thousand plus the remaining T - 5 years at
                ' BonusRate per thousand. Example: S 100000, BonusRate 40 and T 10 give 25000 +
                ' 20000 = 45000. A term under 5 makes the second part negative.
                DD = System.Math.Round(((50 * Val(S) / 1000) * 5) + ((Val(BonusRate) * Val(S) / 1000) * (Val(T) - 5)))          'DD ==maturity amount excluding basic
            End If

            temp = System.Math.Round(disc + DAB + ADB + Basic + DD)                         'summing of eachand every amount added

            ' For 822 and 823 the total is 0, and PC is asked for charges at a sum assured of 0.
            If (PN = 822) Or (PN = 823) Then                'to make the basic SA= 0.00 when Arogya-Existing A can Arogya-Existing A.D.B Plan is selected
                S = 0
                temp = 0.0
            End If

            ' PC must return at least seven values, or the copy below throws.
            PCharges = PC(PN, A, T, P, S)                     'get the existing premium charges for the given Sa, and put into array

            Dim tClass(7) As Double                    'create a new tulip class

            tClass(0) = PCharges(0)
            tClass(1) = PCharges(1)
            tClass(2) = PCharges(2)
            tClass(3) = PCharges(3)
            tClass(4) = PCharges(4)
            tClass(5) = PCharges(5)
            tClass(6) = PCharges(6)
            tClass(7) = temp        'put the mintSa value inti array

            Return tClass           'resunt the tulip class

        End Function

        ''' <summary>
        ''' Returns the charges from PC for the sum assured found (indexes 0 to 6), the rounded
        ''' total at 7, the last FAB value at 8 and the bonus rate at 9.
        ''' </summary>
        Public Shared Function PCfromMT(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal PMT As Integer, ByVal BRate As Integer, ByVal Btype As String) As Double()    'Declaration: Function PCfromMT(ByVal PN As Integer, ByVal A As Integer, ByVal T As Integer, ByVal P As Integer, ByVal PMT As Integer) As Double() (perfectDAB)
            'calculate the premium charge for given minimum premium amount
            'for some valued the minimum coverage is a JUMP value, so this function get the minimum premium charge as well as the minimum coverage

            '     PN: Plan No
            '     A: Age
            '     T: Term
            '     P: Payement Term
            '     PMT: Premium amount

            Dim SumAssured As Double = 0.0, mt As Double = 0.0, bonus As Double = 0.0, DAB As Double = 0.0, temp As Double = 0.0
            Dim disc As Double = 0.0, bns As Double = 0.0, PR As Double = 0.0, Basic As Double = 0.0, Others As Double = 0.0, ADB As Double = 0.0, DD As Double = 0.0, DABAmount As Double = 0.0

            Dim BonusRate As Double = 0.0, DSA As Double = 0.0, BSum As Double = 0.0
            Dim PCharges() As Double

            'In here we set the initial sum assured for each and every plan and the increamenter amount is 5000
            If PN = 814 Or PN = 815 Or PN = 820 Or PN = 821 Then       'basic Suraksha Plan, 1000£--1999£  
                SumAssured = 95000           'initial sum assured or premium charge is 95000 LKR with the increamenter 5000
            End If
            If PN = 817 Then
                SumAssured = 45000          'to Business Suraksha Plan, Existing. DAB(S/<5lacs), ADB(130£ per 1000) And CF(1.2/1000), min SA=5lacs, 45000/1000*1.2 (in thousands), min SA=5lack
            End If
            'for plan No 817 the PR/1000*SA in the initial increament and the factor is 459.40

            If PN = 822 Then                '2£/_id_2000£-ADB
                SumAssured = 500000
            End If
            If PN = 823 Then                '5£/_id_5000£-ADB
                SumAssured = 2400000
            End If

            If PN = 818 Then                                    'Poorna Sampatha, Existing
                If T = 1 Then
                    SumAssured = 145000                         '2000£/100000£
                Else
                    SumAssured = 95000                         '2000£/100000£
                End If               'minimum premium payment for Poorna Sampatha-EXISTING
            End If
            If PN = 816 Then                                    '500£/2000£
                If T = 9 Then                                   'minimum premium payment for Basic Suraksha 500£/2000£
                    SumAssured = 30000
                ElseIf T = 12 Then
                    SumAssured = 45000
                ElseIf T = 15 Then
                    SumAssured = 65000
                End If
            End If

            ' PR depends only on plan, term, payment term and age, so it is read once before the
            ' loop.
            PR = TPrates.TPRateTables.TPratesNew(CStr(PN), CStr(T), CStr(P), CStr(A))             ' to pick the PReminum Rate for given plan data

            ' Finds the smallest sum assured, on 5000 steps above the start value, whose rounded
            ' total reaches PMT. temp starts at 0, so when PMT is zero or negative the loop body
            ' never runs and the start value is used unchanged. When PMT is positive, PN must be
            ' one of the plans handled inside the loop; for any other plan temp stays 0 and the
            ' loop does not end.
            Do While temp < PMT                        'runt the loop until the integer value of the premium amount => given parameter Premium value
                ' This exit runs on the first pass, so the start values set above for 822 and 823
                ' never reach PC. The value set here is then replaced by 0 after the loop.
                If PN = 822 Or PN = 823 Then                'to skip steping 5000 for 2£/_id_2000£-ADB and 5£/_id_5000£-ADB,
                    SumAssured = 100000
                    Exit Do
                End If

                ' The step comes before the totals are worked out, so the first value tried is the
                ' start value plus 5000. For example, 95000 gives 100000 for plan 814, and 30000
                ' gives 35000 for plan 816 on a 9-year term.
                SumAssured = SumAssured + 5000              'increasing the sum assured  by 5000 LKR for calculation
                If PN = 814 Or PN = 815 Or PN = 817 Or PN = 818 Then ''to Calculate FAB amount, '813'- Existing Perfect Term'814'-Existing 10 Basic Perfect,'815'-Existing 15 Basic Perfect 'Plan 817: Business Cover 
                    bonus = m.Fab2007(SumAssured, T)                '"1000*10"fab 7% is taken in existing plan 10 years' 
                    ' CInt rounds the FAB value before it is used, with halves going to the even
                    ' one: 6.5 becomes 6 and 7.5 becomes 8. With 8 and a sum assured of 100000,
                    ' DAB is 8 * 100000 / 1000 = 800.
                    DAB = CInt(bonus) * SumAssured / 1000        'in here the bons variable is a premium charge that need to be paid,
                    Basic = SumAssured
                End If

                If PN = 820 Or PN = 821 Then                       ' To calculate the C.Fee FAB amount, Money Back Perfect Series' Money Back Perfect- 10 Basic  add F.A.B. %
                    bonus = m.FabMoneyBack(SumAssured, T)    '"1000*4.25"fab 7% i Money BAck perfoet Plans, not in DLL
                    DAB = CInt(bonus) * SumAssured / 1000      'in here the bons variable is a premium charge that need to be paid,
                    Basic = (SumAssured - (0.6 * SumAssured)) 'in here the Basic value is a premium charge that need to be paid,
                End If

                If PN = 814 Or PN = 815 Or PN = 817 Or PN = 818 Or PN = 820 Or PN = 821 Then    'in here we caculate the C.Fee, DAB and Basic amount for Budget Term, Kotipathala, Business Kotipathala, Poorna Sampatha, Basic term with bonus.
                    BonusRate = m.Bonus2013(T, PN)    'BonusRate from function Bonus2013(ByVal Term As Integer, ByVal PlanNo As Integer) from perfectDBnettttttttt
                    If Btype = "Yes" Then
                        BonusRate = BRate
                    End If

                    disc = BonusRate * SumAssured * T / 1000
                    If PN <> 820 And PN <> 821 Then Basic = SumAssured
                End If
                'end----in here we caculate the conversion fee and Basic amount for Perfect Term, Budget Term, Kotipathala, Business Kotipathala, Poorna Sampatha, Basic term with bonus.

                If PN = 816 Then                                    '500£/2000£
                    Dim percent As Double

                    If T = 9 Then
                        If SumAssured < 75000 Then
                            percent = 0.0
                        ElseIf SumAssured >= 75000 And SumAssured < 150000 Then
                            percent = 6.0
                        ElseIf SumAssured >= 150000 Then
                            percent = 8.0
                        End If

                    ElseIf T = 12 Then
                        If SumAssured < 75000 Then
                            percent = 0.0
                        ElseIf SumAssured >= 75000 And SumAssured < 150000 Then
                            percent = 4.0
                        ElseIf SumAssured >= 150000 Then
                            percent = 6.0
                        End If
                    ElseIf T = 15 Then
                        If SumAssured < 150000 Then
                            percent = 0.0
                        ElseIf SumAssured >= 150000 And SumAssured < 300000 Then
                            percent = 3.0
                        ElseIf SumAssured >= 300000 Then
                            percent = 5.0
                        End If
                    End If

                    DABAmount = System.Math.Round(((PR - ((PR * percent) / 100)) * SumAssured) / 1000)         'to get the integer value with ROund function, nearest integer
                    ADB = (SumAssured / 1000) * 130
                    Basic = DABAmount
                End If 'end----Basic3 Suraksha 500£/2000£

                If PN = 818 Then                        'Poorna Sampatha, making no Bonus value at policy end
                    disc = 0.0
                    DD = System.Math.Round(((50 * Val(SumAssured) / 1000) * 5) + ((Val(BonusRate) * Val(SumAssured) / 1000) * (Val(T) - 5)))          'DD ==maturity amount excluding basic
                End If

                temp = System.Math.Round(disc + DAB + ADB + Basic + DD)

            Loop

            ' This runs whether or not the loop ran, so 822 and 823 always get charges for a sum
            ' assured of 0 and a total of 0.
            If (PN = 822) Or (PN = 823) Then            'to eliminate the increament to the first value and make con for 2£/_id_2000£-ADB and 5£/_id_5000£-ADB, 
                SumAssured = 0                          'to make the basic SA= 0.00 when Arogya-Existing A can Arogya-Existing A.D.B Plan is selected
                temp = 0.0
            End If

            PCharges = PC(PN, A, T, P, SumAssured)            ' to pick the Premium charges for the new sum assured and put tem into an array

            ' PC may return a sum assured in PCharges(6) that differs from the one found by the
            ' loop, so DAB and Basic are worked out again from that value. disc, ADB and DD are
            ' not recomputed and keep their values from the last loop pass, which also feed the
            ' total below.
            If PN = 814 Or PN = 815 Or PN = 817 Or PN = 818 Then       ' to Calculate FAB amount, '813'- Existing Perfect Term'814'-Existing 10 Basic Perfect,'815'-Existing 15 Basic Perfect 'Plan 817: Business Cover 
                ' CInt rounds to the nearest whole number, with halves going to the even one, so
                ' 100250.5 is passed as 100250.
                bonus = m.Fab2007(CInt(PCharges(6)), T)           '"1000*10"fab 7% is taken in existing plan 10 years' 
                DAB = CInt(bonus) * PCharges(6) / 1000    'in here the bons variable is a premium charge that need to be paid,
                Basic = PCharges(6)
            End If

            ' For these plans Basic is 0.4 of PCharges(6), and nothing after this changes it.
            If PN = 820 Or PN = 821 Then                      ' To calculate the C.Fee FAB amount, Money Back Perfect Series' Money Back Perfect- 10 Basic  add F.A.B. %
                bonus = m.FabMoneyBack(CInt(PCharges(6)), T)    '"1000*4.25"fab 7% i Money BAck perfoet Plans, not in DLL
                DAB = CInt(bonus) * PCharges(6) / 1000    'in here the bons variable is a premium charge that need to be paid,
                Basic = (PCharges(6) - (0.6 * PCharges(6))) 'in here the Basic value is a premium charge that need to be paid,
            End If

            temp = System.Math.Round(disc + DAB + ADB + Basic + DD)                         'summing of eachand every amount added

            Dim tClass(9) As Double                                         'create a new array of maxmum length 10
            tClass(0) = PCharges(0)
            tClass(1) = PCharges(1)
            tClass(2) = PCharges(2)
            tClass(3) = PCharges(3)
            tClass(4) = PCharges(4)
            tClass(5) = PCharges(5)
            tClass(6) = PCharges(6)
            tClass(7) = temp        'put the MT value into the array
            ' bonus is set only by the FAB blocks, so it stays 0 for plans 816, 822 and 823.
            tClass(8) = bonus       'put the called bonus value into the array (this "bonus" represent the convertion fee)
            ' BonusRate stays 0 for plans outside the six bonus plans.
            tClass(9) = BonusRate   'to add the bonus rate to array(it is mentioned as DAB rate in the system)
            Return tClass

        End Function


    End Class
End Module
