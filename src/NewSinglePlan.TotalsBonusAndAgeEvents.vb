' Part of the plan entry form: it blanks the plan's input boxes, adds the premiums of eight
' benefit rows into one total per payment mode, and fills the bonus, loyalty and FAB boxes from
' the plan number and the term picked in CbTerm. Loyalty values are fixed tables inside BonusRate,
' while bonus and FAB text comes from calls on m. FAB runs on every edit of txtSA. Three flags set
' by key presses link the date-of-birth, date-of-commencement and age boxes, so only the box the
' user is typing in triggers a recalculation.
Imports System.Management
Imports System.Data.SQLite
Imports Perfect_Agent_Plus.Other_Functions
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing

Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets the form for a new plan. Totals and rate boxes are left as empty strings rather than
    ''' "0"; duTotal later turns any empty box into "0" before it adds them up. Setting txtSA to ""
    ''' raises txtSA_TextChanged, and FAB then returns without changing txtFAB because the sum
    ''' assured is empty.
    ''' </summary>
    Private Sub doCrear()


        'Clear FOR All CheckBoxes - - - - - - - - - - - - - - - - -
        CheckPWB.Checked = False


        'Reading When No Other Plan Is Read - Clear And Set Values Blank - - - -

        'Clean ComboBoxes
        CbTerm.Items.Clear()
        ' The three combo lists are emptied here, so term, premium-paying term and mode choices
        ' must be loaded again before BonusRate or FAB can read a term or PPT.
        CbPPT.Items.Clear()
        CbMode.Items.Clear()

        'Bonus Amount & Rates - - - - - - - - - - - - - - - - -

        'Bonus
        txtBonus.Text = ""
        'FAB
        txtFAB.Text = ""
        'Loyal
        txtLoyal.Text = ""
        'Sum Assured & Premium

        'Sum Assured
        txtSA.Text = ""
        'Premium
        txtPrm.Text = ""
        'Maturity Value/Begun Annual Income
        txtMat.Text = ""


        'Sum Assured BSA
        txtSaBSA.Text = ""
        'Yearly Rates BSA
        txtYlyBSA.Text = ""
        'Halfly Rates BSA
        txtHlyBSA.Text = ""
        'Quaterly Rates BSA
        txtQlyBSA.Text = ""
        'Ecs Rates BSA
        txtEcsBSA.Text = ""
        'Single Rates BSA
        txtSglBSA.Text = ""

        'Sum Assured ASA
        txtSaASA.Text = ""
        'Yearly Rates ASA
        txtYlyASA.Text = ""
        'Halfly Rates ASA
        txtHlyASA.Text = ""
        'Quaterly Rates ASA
        txtQlyASA.Text = ""
        'Ecs Rates ASA
        txtEcsASA.Text = ""
        'Single Rates ASA
        txtSglASA.Text = ""

        'Sum Assured TR
        txtSaTR.Text = ""
        'Yearly Rates TR
        txtYlyTR.Text = ""
        'Halfly Rates TR
        txtHlyTR.Text = ""
        'Quaterly Rates TR
        txtQlyTR.Text = ""
        'Ecs Rates TR
        txtEcsTR.Text = ""
        'Single Rates TR
        txtSglTR.Text = ""

        'Sum Assured CIR
        txtSaCIR.Text = ""
        'Yearly Rates CIR
        txtYlyCIR.Text = ""
        'Halfly Rates CIR
        txtHlyCIR.Text = ""
        'Quaterly Rates CIR
        txtQlyCIR.Text = ""
        'Ecs Rates CIR
        txtEcsCIR.Text = ""
        'Single Rates CIR
        txtSglCIR.Text = ""

        'Sum Assured AD
        txtSaAD.Text = ""
        'Yearly Rates AD
        txtYlyAD.Text = ""
        'Halfly Rates AD
        txtHlyAD.Text = ""
        'Quaterly Rates AD
        txtQlyAD.Text = ""
        'Ecs Rates AD
        txtEcsAD.Text = ""
        'Single Rates AD
        txtSglAD.Text = ""

        'Yearly Rates AE
        txtYlyAE.Text = ""
        'Halfly Rates AE
        txtHlyAE.Text = ""
        'Quaterly Rates AE
        txtQlyAE.Text = ""
        'Ecs Rates AE
        txtEcsAE.Text = ""
        'Single Rates AE
        txtSglAE.Text = ""


        'Yearly Rates ST
        txtYlyST.Text = ""
        'Halfly Rates ST
        txtHlyST.Text = ""
        'Quaterly Rates ST
        txtQlyST.Text = ""
        'Ecs Rates ST
        txtEcsST.Text = ""
        'Single Rates ST
        txtSglST.Text = ""

        'Yearly Rates PWB
        txtYlyPWB.Text = ""
        'Halfly Rates PWB
        txtHlyPWB.Text = ""
        'Quaterly Rates PWB
        txtQlyPWB.Text = ""
        'Ecs Rates PWB
        txtEcsPWB.Text = ""
        'Single Rates PWB
        txtSglPWB.Text = ""

        'Total
        txtYlyTotal.Text = ""
        ' The total boxes are cleared like the rate boxes, so a stale total never stays beside
        ' fresh rates; they are filled again only when duTotal runs.
        txtHlyTotal.Text = ""
        txtQlyTotal.Text = ""
        txtEcsTotal.Text = ""
        txtSglTotal.Text = ""

    End Sub

    ''' <summary>
    ''' Builds five totals, one for each payment mode (yearly, half-yearly, quarterly, ECS, single),
    ''' by adding the same eight rows: BSA, ASA, TR, CIR, PWB, AE, ST and AD. Every empty rate box
    ''' is written back as "0", so after this call no rate box on the form is blank. For example,
    ''' yearly BSA "1000", TR "250" and the other six blank gives txtYlyTotal " 1250", with the six
    ''' blanks now showing "0".
    ''' </summary>
    Private Sub duTotal()
        ' The values are Integer, so each Double from Val is rounded on assignment: "1250.6"
        ' becomes 1251, and an exact half such as "12.5" rounds to the even 12. The five modes
        ' reuse the same eight variables, and each block assigns all eight before its sum, so no
        ' value carries over from the mode before.
        Dim CnstBSA, CnstTR, CnstCIR, CnstAD, CnstASA, CnstPWB, CnstAE, CnstST As Integer




        ' The sum-assured boxes only get their blanks replaced with "0"; they are not part of any
        ' total below.
        If txtSaBSA.Text = "" Then txtSaBSA.Text = "0"
        If txtSaASA.Text = "" Then txtSaASA.Text = "0"
        If txtSaTR.Text = "" Then txtSaTR.Text = "0"
        If txtSaCIR.Text = "" Then txtSaCIR.Text = "0"
        If txtSaAD.Text = "" Then txtSaAD.Text = "0"


        'Total For Yearly Premiums
        If txtYlyBSA.Text = "" Then
            txtYlyBSA.Text = "0"
            ' Val reads only the leading numeric part of the text, so "1,200" gives 1 and "abc"
            ' gives 0. The premiums must hold plain digits to add up correctly.
            CnstBSA = Val(txtYlyBSA.Text)
        Else
            CnstBSA = Val(txtYlyBSA.Text)
        End If
        If txtYlyASA.Text = "" Then
            txtYlyASA.Text = "0"
            CnstASA = Val(txtYlyASA.Text)
        Else
            CnstASA = Val(txtYlyASA.Text)
        End If
        If txtYlyTR.Text = "" Then
            txtYlyTR.Text = "0"
            CnstTR = Val(txtYlyTR.Text)
        Else
            CnstTR = Val(txtYlyTR.Text)
        End If
        If txtYlyCIR.Text = "" Then
            txtYlyCIR.Text = "0"
            CnstCIR = Val(txtYlyCIR.Text)

        Else
            CnstCIR = Val(txtYlyCIR.Text)
        End If
        If txtYlyPWB.Text = "" Then
            txtYlyPWB.Text = "0"
            CnstPWB = Val(txtYlyPWB.Text)
        Else
            CnstPWB = Val(txtYlyPWB.Text)
        End If
        If txtYlyAE.Text = "" Then
            txtYlyAE.Text = "0"
            CnstAE = Val(txtYlyAE.Text)
        Else
            CnstAE = Val(txtYlyAE.Text)
        End If
        If txtYlyST.Text = "" Then
            txtYlyST.Text = "0"
            CnstST = Val(txtYlyST.Text)
        Else
            CnstST = Val(txtYlyST.Text)
        End If
        If txtYlyAD.Text = "" Then
            txtYlyAD.Text = "0"
            CnstAD = Val(txtYlyAD.Text)
        Else
            CnstAD = Val(txtYlyAD.Text)
        End If

        ' Str puts a leading space before a non-negative number, so a sum of 1250 is shown as "
        ' 1250". Code that reads a total back must allow for that space; Val already skips it.
        txtYlyTotal.Text = Str(CnstBSA + CnstASA + CnstTR + CnstCIR + CnstPWB + CnstAE + CnstST + CnstAD)
        'Total For Half Yearly Premiums
        If txtHlyBSA.Text = "" Then
            txtHlyBSA.Text = "0"
            CnstBSA = Val(txtHlyBSA.Text)
        Else
            CnstBSA = Val(txtHlyBSA.Text)
        End If
        If txtHlyASA.Text = "" Then
            txtHlyASA.Text = "0"
            CnstASA = Val(txtHlyASA.Text)
        Else
            CnstASA = Val(txtHlyASA.Text)
        End If
        If txtHlyTR.Text = "" Then
            txtHlyTR.Text = "0"
            CnstTR = Val(txtHlyTR.Text)
        Else
            CnstTR = Val(txtHlyTR.Text)
        End If
        If txtHlyCIR.Text = "" Then
            txtHlyCIR.Text = "0"
            CnstCIR = Val(txtHlyCIR.Text)

        Else
            CnstCIR = Val(txtHlyCIR.Text)
        End If
        If txtHlyPWB.Text = "" Then
            txtHlyPWB.Text = "0"
            CnstPWB = Val(txtHlyPWB.Text)
        Else
            CnstPWB = Val(txtHlyPWB.Text)
        End If
        If txtHlyAE.Text = "" Then
            txtHlyAE.Text = "0"
            CnstAE = Val(txtHlyAE.Text)
        Else
            CnstAE = Val(txtHlyAE.Text)
        End If
        If txtHlyST.Text = "" Then
            txtHlyST.Text = "0"
            CnstST = Val(txtHlyST.Text)
        Else
            CnstST = Val(txtHlyST.Text)
        End If
        If txtHlyAD.Text = "" Then
            txtHlyAD.Text = "0"
            CnstAD = Val(txtHlyAD.Text)
        Else
            CnstAD = Val(txtHlyAD.Text)
        End If

        ' Half-yearly total, built the same way from the Hly boxes.
        txtHlyTotal.Text = Str(CnstBSA + CnstASA + CnstTR + CnstCIR + CnstPWB + CnstAE + CnstST + CnstAD)

        'Total For Quaterly Premiums
        If txtQlyBSA.Text = "" Then
            txtQlyBSA.Text = "0"
            CnstBSA = Val(txtQlyBSA.Text)
        Else
            CnstBSA = Val(txtQlyBSA.Text)
        End If
        If txtQlyASA.Text = "" Then
            txtQlyASA.Text = "0"
            CnstASA = Val(txtQlyASA.Text)
        Else
            CnstASA = Val(txtQlyASA.Text)
        End If
        If txtQlyTR.Text = "" Then
            txtQlyTR.Text = "0"
            CnstTR = Val(txtQlyTR.Text)
        Else
            CnstTR = Val(txtQlyTR.Text)
        End If
        If txtQlyCIR.Text = "" Then
            txtQlyCIR.Text = "0"
            CnstCIR = Val(txtQlyCIR.Text)

        Else
            CnstCIR = Val(txtQlyCIR.Text)
        End If
        If txtQlyPWB.Text = "" Then
            txtQlyPWB.Text = "0"
            CnstPWB = Val(txtQlyPWB.Text)
        Else
            CnstPWB = Val(txtQlyPWB.Text)
        End If
        If txtQlyAE.Text = "" Then
            txtQlyAE.Text = "0"
            CnstAE = Val(txtQlyAE.Text)
        Else
            CnstAE = Val(txtQlyAE.Text)
        End If
        If txtQlyST.Text = "" Then
            txtQlyST.Text = "0"
            CnstST = Val(txtQlyST.Text)
        Else
            CnstST = Val(txtQlyST.Text)
        End If
        If txtQlyAD.Text = "" Then
            txtQlyAD.Text = "0"
            CnstAD = Val(txtQlyAD.Text)
        Else
            CnstAD = Val(txtQlyAD.Text)
        End If

        ' Quarterly total, built from the Qly boxes.
        txtQlyTotal.Text = Str(CnstBSA + CnstASA + CnstTR + CnstCIR + CnstPWB + CnstAE + CnstST + CnstAD)

        'Total For Ecs Premiums
        If txtEcsBSA.Text = "" Then
            txtEcsBSA.Text = "0"
            CnstBSA = Val(txtEcsBSA.Text)
        Else
            CnstBSA = Val(txtEcsBSA.Text)
        End If
        If txtEcsASA.Text = "" Then
            txtEcsASA.Text = "0"
            CnstASA = Val(txtEcsASA.Text)
        Else
            CnstASA = Val(txtEcsASA.Text)
        End If
        If txtEcsTR.Text = "" Then
            txtEcsTR.Text = "0"
            CnstTR = Val(txtEcsTR.Text)
        Else
            CnstTR = Val(txtEcsTR.Text)
        End If
        If txtEcsCIR.Text = "" Then
            txtEcsCIR.Text = "0"
            CnstCIR = Val(txtEcsCIR.Text)

        Else
            CnstCIR = Val(txtEcsCIR.Text)
        End If
        If txtEcsPWB.Text = "" Then
            txtEcsPWB.Text = "0"
            CnstPWB = Val(txtEcsPWB.Text)

        Else
            CnstPWB = Val(txtEcsPWB.Text)
        End If
        If txtEcsAE.Text = "" Then
            txtEcsAE.Text = "0"
            CnstAE = Val(txtEcsAE.Text)
        Else
            CnstAE = Val(txtEcsAE.Text)
        End If
        If txtEcsST.Text = "" Then
            txtEcsST.Text = "0"
            CnstST = Val(txtEcsST.Text)
        Else
            CnstST = Val(txtEcsST.Text)
        End If
        If txtEcsAD.Text = "" Then
            txtEcsAD.Text = "0"
            CnstAD = Val(txtEcsAD.Text)
        Else
            CnstAD = Val(txtEcsAD.Text)
        End If

        ' ECS total, built from the Ecs boxes.
        txtEcsTotal.Text = Str(CnstBSA + CnstASA + CnstTR + CnstCIR + CnstPWB + CnstAE + CnstST + CnstAD)


        'Total For Single Premiums
        If txtSglBSA.Text = "" Then
            txtSglBSA.Text = "0"
            CnstBSA = Val(txtSglBSA.Text)
        Else
            CnstBSA = Val(txtSglBSA.Text)
        End If
        If txtSglASA.Text = "" Then
            txtSglASA.Text = "0"
            CnstASA = Val(txtSglASA.Text)
        Else
            CnstASA = Val(txtSglASA.Text)
        End If
        If txtSglTR.Text = "" Then
            txtSglTR.Text = "0"
            CnstTR = Val(txtSglTR.Text)
        Else
            CnstTR = Val(txtSglTR.Text)
        End If
        If txtSglCIR.Text = "" Then
            txtSglCIR.Text = "0"
            CnstCIR = Val(txtSglCIR.Text)

        Else
            CnstCIR = Val(txtSglCIR.Text)
        End If
        If txtSglPWB.Text = "" Then
            txtSglPWB.Text = "0"
            CnstPWB = Val(txtSglPWB.Text)
        Else
            CnstPWB = Val(txtSglPWB.Text)
        End If
        If txtSglAE.Text = "" Then
            txtSglAE.Text = "0"
            CnstAE = Val(txtSglAE.Text)
        Else
            CnstAE = Val(txtSglAE.Text)
        End If
        If txtSglST.Text = "" Then
            txtSglST.Text = "0"
            CnstST = Val(txtSglST.Text)
        Else
            CnstST = Val(txtSglST.Text)
        End If
        If txtSglAD.Text = "" Then
            txtSglAD.Text = "0"
            CnstAD = Val(txtSglAD.Text)
        Else
            CnstAD = Val(txtSglAD.Text)
        End If

        ' Single-premium total, built from the Sgl boxes. Like the other four it is recomputed in
        ' full on each call.
        txtSglTotal.Text = Str(CnstBSA + CnstASA + CnstTR + CnstCIR + CnstPWB + CnstAE + CnstST + CnstAD)
    End Sub

    ''' <summary>
    ''' Fills txtBonus and txtLoyal, then sets the state of CbSetOp, all from the plan number in
    ''' txtPlan and the term and PPT combos. It needs those combos to already hold a selection, or
    ''' Val turns their text into 0.
    ''' </summary>
    Private Sub BonusRate()
        Dim hty, i, ppt, ag As Integer

        ' Val of an empty or non-numeric plan box is 0, and 0 matches none of the plan numbers
        ' below. The bonus then becomes "0", the loyalty becomes "0", and CbSetOp is disabled.
        i = Val(txtPlan.Text)
        ag = Val(txtAge.Text)
        hty = Val(CbTerm.Text)
        ppt = Val(CbPPT.Text)


        'Reading Bonus From Module1

        If i = 914 Or i = 915 Or i = 917 Or i = 920 Or i = 921 Or i = 818 Or i = 930 Or i = 932 Or i = 933 Or i = 934 Or i = 936 Or _
    i = 938 Or i = 945 Then
            ' For the listed plans the bonus is taken from m.Bonus2013, called with a lookup value
            ' and the plan number. Every other plan gets "0".
            Dim look As Integer

            ' The lookup value is the policy term, except for plan 945, which is looked up by its
            ' premium-paying term. For example, plan 945 with term 21 and PPT 15 passes 15.
            look = hty
            If i = 945 Then
                look = ppt
            End If


            txtBonus.Text = m.Bonus2013(look, i)
        Else
            txtBonus.Text = "0"
        End If


        'Reading Loyal Bonus

        If i = 916 Then

            ' Plan 916 gets a fixed loyalty of 130 whatever its term.
            txtLoyal.Text = "130"

        Else

            ' For these four plans the loyalty grows by 25 for each year of term, from 250 at term
            ' 10 to 500 at term 20. For example, term 14 gives 350. A term outside 10 to 20
            ' matches no branch, so txtLoyal keeps whatever text it held before.
            If i = 927 Or i = 943 Or i = 944 Or i = 953 Then

                If hty = 10 Then

                    txtLoyal.Text = "250"

                End If

                If hty = 11 Then

                    txtLoyal.Text = "275"

                End If

                If hty = 12 Then

                    txtLoyal.Text = "300"

                End If

                If hty = 13 Then

                    txtLoyal.Text = "325"

                End If

                If hty = 14 Then

                    txtLoyal.Text = "350"

                End If


                If hty = 15 Then


                    txtLoyal.Text = "375"

                End If

                If hty = 16 Then

                    txtLoyal.Text = "400"

                End If

                If hty = 17 Then

                    txtLoyal.Text = "425"


                End If


                If hty = 18 Then

                    txtLoyal.Text = "450"

                End If


                If hty = 19 Then

                    txtLoyal.Text = "475"

                End If

                If hty = 20 Then

                    txtLoyal.Text = "500"

                End If


            Else

                ' Plan 861 covers terms 10 to 25, and the step is not even. It is 20 per year up
                ' to term 14 (200), then 25 up to 18 (300), 30 up to 21 (390), 40 up to 24 (510),
                ' and 50 at term 25 (560). Terms outside that range also leave txtLoyal unchanged.
                If i = 861 Then

                    If hty = 10 Then

                        txtLoyal.Text = "120"

                    End If

                    If hty = 11 Then

                        txtLoyal.Text = "140"

                    End If

                    If hty = 12 Then

                        txtLoyal.Text = "160"

                    End If

                    If hty = 13 Then

                        txtLoyal.Text = "180"

                    End If

                    If hty = 14 Then

                        txtLoyal.Text = "200"

                    End If


                    If hty = 15 Then


                        txtLoyal.Text = "225"

                    End If

                    If hty = 16 Then

                        txtLoyal.Text = "250"

                    End If

                    If hty = 17 Then

                        txtLoyal.Text = "275"


                    End If


                    If hty = 18 Then

                        txtLoyal.Text = "300"

                    End If


                    If hty = 19 Then

                        txtLoyal.Text = "330"

                    End If

                    If hty = 20 Then

                        txtLoyal.Text = "360"


                    End If

                    If hty = 21 Then

                        txtLoyal.Text = "390"


                    End If

                    If hty = 22 Then

                        txtLoyal.Text = "430"


                    End If


                    If hty = 23 Then

                        txtLoyal.Text = "470"


                    End If

                    If hty = 24 Then

                        txtLoyal.Text = "510"


                    End If

                    If hty = 25 Then

                        txtLoyal.Text = "560"

                    End If
                Else
                    ' Plans 926, 931, 937, 946, 947 and 948 get one fixed loyalty value each, with
                    ' no dependence on the term.
                    If i = 926 Then

                        txtLoyal.Text = "70"

                    Else
                        If i = 931 Then

                            txtLoyal.Text = "150"

                        Else

                            If i = 937 Then

                                txtLoyal.Text = "150"

                            Else

                                If i = 941 Then

                                    ' Plan 941 has values only for terms 16, 20 and 24. Any other
                                    ' term leaves txtLoyal as it was.
                                    If hty = 16 Then

                                        txtLoyal.Text = "150"

                                    End If


                                    If hty = 20 Then

                                        txtLoyal.Text = "200"

                                    End If

                                    If hty = 24 Then

                                        txtLoyal.Text = "230"
                                    End If

                                Else
                                    If i = 946 Then

                                        txtLoyal.Text = "150"

                                    Else

                                        If i = 947 Then

                                            txtLoyal.Text = "200"

                                        Else

                                            If i = 948 Then

                                                txtLoyal.Text = "200"

                                            Else

                                                ' Only a plan that matches none of the branches
                                                ' above is set to "0" explicitly.
                                                txtLoyal.Text = "0"

                                            End If

                                        End If

                                    End If


                                End If

                            End If

                        End If
                    End If
                End If
            End If

        End If

        'Enabling Option Set For Bonus 2013

        If i = 914 Or i = 915 Or i = 917 Or i = 818 Or i = 930 Or i = 936 Or i = 938 Or i = 943 Or i = 944 Then

            ' This set of plans is not the same as the bonus set above. It adds 943 and 944 and
            ' leaves out 920, 921, 932, 933, 934 and 945.
            CbSetOp.Enabled = True
            ' Both branches select index 0, so CbSetOp must hold at least one item before
            ' BonusRate runs. Otherwise setting SelectedIndex throws.
            CbSetOp.SelectedIndex = 0

        Else

            ' Disabled plans still reset to the first option, so a choice made for an earlier plan
            ' never carries over.
            CbSetOp.Enabled = False
            CbSetOp.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Runs on every change to the sum assured, including each keystroke and the clearing done by
    ''' doCrear, so txtFAB always follows txtSA.
    ''' </summary>
    Private Sub txtSA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSA.TextChanged
        FAB()

    End Sub

    ''' <summary>
    ''' Sets txtFAB from the sum assured, the plan and the term.
    ''' </summary>
    Private Sub FAB()
        Dim i, hty, age, ppt, x As Integer

        ' An empty sum assured exits without touching txtFAB, so a value from an earlier plan
        ' stays until a sum assured is typed.
        If txtSA.Text = "" Then

        Else
            ' The plan and term are read fresh on every call. A change to the plan or term alone
            ' does not reach this method; only the next edit of txtSA recomputes FAB.
            i = Val(txtPlan.Text)
            age = Val(txtAge.Text)
            hty = Val(CbTerm.Text)
            ppt = Val(CbPPT.Text)

            ' The box starts at "0", so any plan outside the two lists below shows a FAB of zero.
            txtFAB.Text = "0"

            ' For these plans FAB comes from m.Fab2007, called with the raw text of txtSA and the
            ' policy term.
            If i = 914 Or i = 915 Or i = 917 Or i = 818 Or i = 930 Or i = 932 Or i = 933 Or i = 934 Or i = 936 Or i = 938 Or i = 945 Then

                x = hty

                txtFAB.Text = m.Fab2007(txtSA.Text, x)

            End If

            ' Plans 920 and 921 use m.FabMoneyBack instead. They are not in the list above, so the
            ' two calls never both run.
            If i = 920 Or i = 921 Then

                txtFAB.Text = m.FabMoneyBack(txtSA.Text, hty)

            End If

        End If

    End Sub

    ' To understand relation amidst Txt_Boxes Age, DOB And DOC
    Private Sub DOB_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DOB.KeyDown
        ' The KeyDown handlers record which of the three linked boxes the user last typed in. The
        ' TextChanged handlers below act only for that box.
        DOBEnteredBit = True
        DOCEnteredBit = False
        AGEEnteredBit = False
    End Sub
    Private Sub DOC_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DOC.KeyDown
        DOBEnteredBit = False
        DOCEnteredBit = True
        AGEEnteredBit = False
    End Sub
    ''' <summary>
    ''' While the age box is active, the DOB text written by calculateageTwo raises DOB_TextChanged.
    ''' DOBEnteredBit is False then, so that change does not set off a second calculation.
    ''' </summary>
    Private Sub txtAge_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAge.KeyDown
        DOBEnteredBit = False
        DOCEnteredBit = False
        AGEEnteredBit = True
    End Sub
    ''' <summary>
    ''' A date of commencement typed by the user recalculates through calculateage. When the date is
    ''' set from code, a recalculation runs only if DOC was the box last typed in.
    ''' </summary>
    Private Sub DOC_TextChanged(sender As Object, e As System.EventArgs) Handles DOC.TextChanged
        If DOCEnteredBit = True Then
            calculateage()
        End If
    End Sub
    Private Sub DOB_TextChanged(sender As Object, e As System.EventArgs) Handles DOB.TextChanged
        If DOBEnteredBit = True Then
            calculateage()
        End If
    End Sub
    ''' <summary>
    ''' Only a typed age runs the reverse calculation that derives DOB from DOC.
    ''' </summary>
    Private Sub txtAge_TextChanged(sender As Object, e As System.EventArgs) Handles txtAge.TextChanged
        If AGEEnteredBit = True Then
            Call calculateageTwo()
        End If
    End Sub

    'Reverse procedure for date of birth calculation if age is entered first and DOC is provided
    Private Sub calculateageTwo()
        Dim YrChk As Integer
        Dim cug As Integer
        Dim thyn As Integer

        ' An empty age box leaves DOB as it is.
        If txtAge.Text = "" Then

        Else
            ' CInt throws here when DOC does not start with two digits; that is caught and DOB is
            ' left as it is, so the age box reacts only once DOC holds a full date in this layout.
            Try
                ' Positions 1-2, 4-5 and 7-10 expect DOC in a two-digit-day, two-digit-month,
                ' four-digit-year layout with one separator after day and after month. Reading day
                ' and month makes a non-numeric month throw here too, before DOB is changed.
                cug = CInt(Mid(DOC.Text, 1, 2))
                thyn = CInt(Mid(DOC.Text, 4, 2))
                ' A DOC shorter than ten characters gives Mid a short or empty year, so CInt
                ' throws and DOB keeps its old value.
                YrChk = CInt(Mid(DOC.Text, 7, 4))

                ' DOB keeps the day, month and separators of DOC and takes away the age from the
                ' year. For example, DOC "15/06/2024" with age 30 gives DOB "15/06/1994". A
                ' non-numeric age also makes CInt throw an InvalidCastException, which is caught
                ' the same way.
                DOB.Text = Mid(DOC.Text, 1, 6) & CStr(YrChk - CInt(txtAge.Text))
            Catch ex As InvalidCastException
            End Try


        End If

    End Sub
End Class
