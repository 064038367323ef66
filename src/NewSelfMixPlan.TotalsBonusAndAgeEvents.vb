' Recalculates the plan form's premium and benefit fields from its input boxes. duTotal fills
' every blank premium box with "0" and writes a sum for each payment-mode row. BonusRate sets the
' bonus, loyalty and CbSetOp state from the plan number and term. FAB fills txtFAB whenever txtSA
' changes, and ticking CheckADSA runs AD_DABamount, ServiceTax and then duTotal, so the totals
' include the new AD figures. The KeyDown flags decide whether a date edit recalculates age or an
' age edit rebuilds DOB.
Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works through five rows (Yly, Hly, Qly, Ecs, Sgl) in the same way: it reads eight component
    ''' boxes, writes "0" into any blank one, and puts the row's sum into its Total box. Each value
    ''' goes through Val and then an Integer, so Val("12.6") becomes 13 and Val("abc") becomes 0.
    ''' The Sa boxes are only zero-filled here and are not summed.
    ''' </summary>
    Private Sub duTotal()
        ' The first letters of a local name give its column (BSA, ASA, TR, CIR, PWB, AE, ST, AD).
        ' The ending gives its row: LY for Yly, HLY for Hly, QLY for Qly, EcsLY for Ecs and SLY
        ' for Sgl.
        Dim bLY As Integer
        Dim aLY As Integer
        Dim tRLY As Integer
        Dim cIRLY As Integer
        Dim pWBLY As Integer
        Dim AELY As Integer
        Dim sTLY As Integer
        Dim aDLY As Integer
        Dim bHLY As Integer
        Dim aHLY As Integer
        Dim tRHLY As Integer
        Dim cIRHLY As Integer
        Dim pWBHLY As Integer
        Dim AEHLY As Integer
        Dim sTHLY As Integer
        Dim aDHLY As Integer
        Dim bQLY As Integer
        Dim aQLY As Integer
        Dim tRQLY As Integer
        Dim cIRQLY As Integer
        Dim pWBQLY As Integer
        Dim AEQLY As Integer
        Dim sTQLY As Integer
        Dim aDQLY As Integer
        Dim bEcsLY As Integer
        Dim aEcsLY As Integer
        Dim tREcsLY As Integer
        Dim cIREcsLY As Integer
        Dim pWBEcsLY As Integer
        Dim AEEcsLY As Integer
        Dim sTEcsLY As Integer
        Dim aDEcsLY As Integer
        Dim bSLY As Integer
        Dim aSLY As Integer
        Dim tRSLY As Integer
        Dim cIRSLY As Integer
        Dim pWBSLY As Integer
        Dim AESLY As Integer
        Dim sTSLY As Integer
        Dim aDSLY As Integer
        'Getting '0' in blank textboxes for saving
        If txtSaBSA.Text = "" Then
            txtSaBSA.Text = "0"
        End If
        If txtSaASA.Text = "" Then
            txtSaASA.Text = "0"
        End If
        If txtSaTR.Text = "" Then
            txtSaTR.Text = "0"
        End If
        If txtSaCIR.Text = "" Then
            txtSaCIR.Text = "0"
        End If
        If txtSaAD.Text = "" Then
            txtSaAD.Text = "0"
        End If
        ' Both branches read the box after a blank one has been set to "0", so a blank counts as 0
        ' either way. Every component of every row follows this same pattern.
        If txtYlyBSA.Text = "" Then
            txtYlyBSA.Text = "0"
            bLY = Val(txtYlyBSA.Text)
        Else
            bLY = Val(txtYlyBSA.Text)
        End If
        If txtYlyASA.Text = "" Then
            txtYlyASA.Text = "0"
            aLY = Val(txtYlyASA.Text)
        Else
            aLY = Val(txtYlyASA.Text)
        End If
        If txtYlyTR.Text = "" Then
            txtYlyTR.Text = "0"
            tRLY = Val(txtYlyTR.Text)
        Else
            tRLY = Val(txtYlyTR.Text)
        End If
        If txtYlyCIR.Text = "" Then
            txtYlyCIR.Text = "0"
            cIRLY = Val(txtYlyCIR.Text)
        Else
            cIRLY = Val(txtYlyCIR.Text)
        End If
        If txtYlyPWB.Text = "" Then
            txtYlyPWB.Text = "0"
            pWBLY = Val(txtYlyPWB.Text)
        Else
            pWBLY = Val(txtYlyPWB.Text)
        End If
        If txtYlyAE.Text = "" Then
            txtYlyAE.Text = "0"
            AELY = Val(txtYlyAE.Text)
        Else
            AELY = Val(txtYlyAE.Text)
        End If
        If txtYlyST.Text = "" Then
            txtYlyST.Text = "0"
            sTLY = Val(txtYlyST.Text)
        Else
            sTLY = Val(txtYlyST.Text)
        End If
        If txtYlyAD.Text = "" Then
            txtYlyAD.Text = "0"
            aDLY = Val(txtYlyAD.Text)
        Else
            aDLY = Val(txtYlyAD.Text)
        End If
        ' Str puts a leading space before a non-negative number. For example, BSA "1200" and AD
        ' "36" with all other Yly boxes blank gives " 1236".
        txtYlyTotal.Text = Str(bLY + aLY + tRLY + cIRLY + pWBLY + AELY + sTLY + aDLY)

        If txtHlyBSA.Text = "" Then
            txtHlyBSA.Text = "0"
            bHLY = Val(txtHlyBSA.Text)
        Else
            bHLY = Val(txtHlyBSA.Text)
        End If
        If txtHlyASA.Text = "" Then
            txtHlyASA.Text = "0"
            aHLY = Val(txtHlyASA.Text)
        Else
            aHLY = Val(txtHlyASA.Text)
        End If
        If txtHlyTR.Text = "" Then
            txtHlyTR.Text = "0"
            tRHLY = Val(txtHlyTR.Text)
        Else
            tRHLY = Val(txtHlyTR.Text)
        End If
        If txtHlyCIR.Text = "" Then
            txtHlyCIR.Text = "0"
            cIRHLY = Val(txtHlyCIR.Text)
        Else
            cIRHLY = Val(txtHlyCIR.Text)
        End If
        If txtHlyPWB.Text = "" Then
            txtHlyPWB.Text = "0"
            pWBHLY = Val(txtHlyPWB.Text)
        Else
            pWBHLY = Val(txtHlyPWB.Text)
        End If
        If txtHlyAE.Text = "" Then
            txtHlyAE.Text = "0"
            AEHLY = Val(txtHlyAE.Text)
        Else
            AEHLY = Val(txtHlyAE.Text)
        End If
        If txtHlyST.Text = "" Then
            txtHlyST.Text = "0"
            sTHLY = Val(txtHlyST.Text)
        Else
            sTHLY = Val(txtHlyST.Text)
        End If
        If txtHlyAD.Text = "" Then
            txtHlyAD.Text = "0"
            aDHLY = Val(txtHlyAD.Text)
        Else
            aDHLY = Val(txtHlyAD.Text)
        End If
        ' Same eight-column sum for the Hly row.
        txtHlyTotal.Text = Str(bHLY + aHLY + tRHLY + cIRHLY + pWBHLY + AEHLY + sTHLY + aDHLY)

        If txtQlyBSA.Text = "" Then
            txtQlyBSA.Text = "0"
            bQLY = Val(txtQlyBSA.Text)
        Else
            bQLY = Val(txtQlyBSA.Text)
        End If
        If txtQlyASA.Text = "" Then
            txtQlyASA.Text = "0"
            aQLY = Val(txtQlyASA.Text)
        Else
            aQLY = Val(txtQlyASA.Text)
        End If
        If txtQlyTR.Text = "" Then
            txtQlyTR.Text = "0"
            tRQLY = Val(txtQlyTR.Text)
        Else
            tRQLY = Val(txtQlyTR.Text)
        End If
        If txtQlyCIR.Text = "" Then
            txtQlyCIR.Text = "0"
            cIRQLY = Val(txtQlyCIR.Text)
        Else
            cIRQLY = Val(txtQlyCIR.Text)
        End If
        If txtQlyPWB.Text = "" Then
            txtQlyPWB.Text = "0"
            pWBQLY = Val(txtQlyPWB.Text)
        Else
            pWBQLY = Val(txtQlyPWB.Text)
        End If
        If txtQlyAE.Text = "" Then
            txtQlyAE.Text = "0"
            AEQLY = Val(txtQlyAE.Text)
        Else
            AEQLY = Val(txtQlyAE.Text)
        End If
        If txtQlyST.Text = "" Then
            txtQlyST.Text = "0"
            sTQLY = Val(txtQlyST.Text)
        Else
            sTQLY = Val(txtQlyST.Text)
        End If
        If txtQlyAD.Text = "" Then
            txtQlyAD.Text = "0"
            aDQLY = Val(txtQlyAD.Text)
        Else
            aDQLY = Val(txtQlyAD.Text)
        End If
        ' Same eight-column sum for the Qly row.
        txtQlyTotal.Text = Str(bQLY + aQLY + tRQLY + cIRQLY + pWBQLY + AEQLY + sTQLY + aDQLY)

        If txtEcsBSA.Text = "" Then
            txtEcsBSA.Text = "0"
            bEcsLY = Val(txtEcsBSA.Text)
        Else
            bEcsLY = Val(txtEcsBSA.Text)
        End If
        If txtEcsASA.Text = "" Then
            txtEcsASA.Text = "0"
            aEcsLY = Val(txtEcsASA.Text)
        Else
            aEcsLY = Val(txtEcsASA.Text)
        End If
        If txtEcsTR.Text = "" Then
            txtEcsTR.Text = "0"
            tREcsLY = Val(txtEcsTR.Text)
        Else
            tREcsLY = Val(txtEcsTR.Text)
        End If
        If txtEcsCIR.Text = "" Then
            txtEcsCIR.Text = "0"
            cIREcsLY = Val(txtEcsCIR.Text)
        Else
            cIREcsLY = Val(txtEcsCIR.Text)
        End If
        If txtEcsPWB.Text = "" Then
            txtEcsPWB.Text = "0"
            pWBEcsLY = Val(txtEcsPWB.Text)
        Else
            pWBEcsLY = Val(txtEcsPWB.Text)
        End If
        If txtEcsAE.Text = "" Then
            txtEcsAE.Text = "0"
            AEEcsLY = Val(txtEcsAE.Text)
        Else
            AEEcsLY = Val(txtEcsAE.Text)
        End If
        If txtEcsST.Text = "" Then
            txtEcsST.Text = "0"
            sTEcsLY = Val(txtEcsST.Text)
        Else
            sTEcsLY = Val(txtEcsST.Text)
        End If
        If txtEcsAD.Text = "" Then
            txtEcsAD.Text = "0"
            aDEcsLY = Val(txtEcsAD.Text)
        Else
            aDEcsLY = Val(txtEcsAD.Text)
        End If
        ' Same eight-column sum for the Ecs row.
        txtEcsTotal.Text = Str(bEcsLY + aEcsLY + tREcsLY + cIREcsLY + pWBEcsLY + AEEcsLY + sTEcsLY + aDEcsLY)

        If txtSglBSA.Text = "" Then
            txtSglBSA.Text = "0"
            bSLY = Val(txtSglBSA.Text)
        Else
            bSLY = Val(txtSglBSA.Text)
        End If
        If txtSglASA.Text = "" Then
            txtSglASA.Text = "0"
            aSLY = Val(txtSglASA.Text)
        Else
            aSLY = Val(txtSglASA.Text)
        End If
        If txtSglTR.Text = "" Then
            txtSglTR.Text = "0"
            tRSLY = Val(txtSglTR.Text)
        Else
            tRSLY = Val(txtSglTR.Text)
        End If
        If txtSglCIR.Text = "" Then
            txtSglCIR.Text = "0"
            cIRSLY = Val(txtSglCIR.Text)
        Else
            cIRSLY = Val(txtSglCIR.Text)
        End If
        If txtSglPWB.Text = "" Then
            txtSglPWB.Text = "0"
            pWBSLY = Val(txtSglPWB.Text)
        Else
            pWBSLY = Val(txtSglPWB.Text)
        End If
        If txtSglAE.Text = "" Then
            txtSglAE.Text = "0"
            AESLY = Val(txtSglAE.Text)
        Else
            AESLY = Val(txtSglAE.Text)
        End If
        If txtSglST.Text = "" Then
            txtSglST.Text = "0"
            sTSLY = Val(txtSglST.Text)
        Else
            sTSLY = Val(txtSglST.Text)
        End If
        If txtSglAD.Text = "" Then
            txtSglAD.Text = "0"
            aDSLY = Val(txtSglAD.Text)
        Else
            aDSLY = Val(txtSglAD.Text)
        End If
        ' Same eight-column sum for the Sgl row, which is the last of the five.
        txtSglTotal.Text = Str(bSLY + aSLY + tRSLY + cIRSLY + pWBSLY + AESLY + sTSLY + aDSLY)
    End Sub

    ''' <summary>
    ''' Plan number, term and PPT are read through Val, so an empty or non-numeric box gives 0, and
    ''' plan 0 falls into every default branch. The bonus comes from m.Bonus2013 only for the plans
    ''' listed below and is "0" for all others. Loyalty comes from the fixed tables that follow.
    ''' </summary>
    Private Sub BonusRate()
        Dim TCPN As Integer
        Dim AGE As Integer
        Dim BT As Integer
        Dim PPT As Integer
        TCPN = Val(txtPlan.Text)
        AGE = Val(txtAge.Text)
        BT = Val(CbTerm.Text)
        PPT = Val(CbPPT.Text)
        If TCPN = 914 Or TCPN = 915 Or TCPN = 917 Or TCPN = 920 Or TCPN = 921 Or TCPN = 818 Or
            TCPN = 930 Or TCPN = 932 Or TCPN = 933 Or TCPN = 934 Or TCPN = 936 Or TCPN = 938 Or TCPN = 945 Then
            ' The term passed to Bonus2013 is BT, except for plan 945, which passes PPT instead.
            ' For example, plan 945 with term 20 and PPT 10 calls Bonus2013(10, 945).
            Dim tpptbt As Integer = BT
            If TCPN = 945 Then
                tpptbt = PPT
            End If
            txtBonus.Text = m.Bonus2013(tpptbt, TCPN)
        Else
            txtBonus.Text = "0"
        End If

        If TCPN = 916 Then
            txtLoyal.Text = "130"
        ElseIf TCPN = 927 Or TCPN = 943 Or TCPN = 944 Or TCPN = 953 Then

            ' For this group the loyalty figure is 25 × BT for terms 10 to 20, so term 14 gives
            ' 350. A term outside 10–20 matches no If, and txtLoyal keeps whatever value it had
            ' before.
            If BT = 10 Then
                txtLoyal.Text = "250"
            End If
            If BT = 11 Then
                txtLoyal.Text = "275"
            End If
            If BT = 12 Then
                txtLoyal.Text = "300"
            End If
            If BT = 13 Then
                txtLoyal.Text = "325"
            End If
            If BT = 14 Then
                txtLoyal.Text = "350"
            End If
            If BT = 15 Then
                txtLoyal.Text = "375"
            End If
            If BT = 16 Then
                txtLoyal.Text = "400"
            End If
            If BT = 17 Then
                txtLoyal.Text = "425"
            End If
            If BT = 18 Then
                txtLoyal.Text = "450"
            End If
            If BT = 19 Then
                txtLoyal.Text = "475"
            End If
            If BT = 20 Then
                txtLoyal.Text = "500"
            End If
        ElseIf TCPN = 861 Then

            ' For plan 861 the step grows with the term: it rises by 20 up to 200 at term 14, then
            ' by 25 up to 300 at term 18, by 30 up to 390 at term 21, by 40 up to 510 at term 24,
            ' and by 50 to 560 at term 25. A term outside 10–25 leaves txtLoyal unchanged.
            If BT = 10 Then
                txtLoyal.Text = "120"
            End If
            If BT = 11 Then
                txtLoyal.Text = "140"
            End If
            If BT = 12 Then
                txtLoyal.Text = "160"
            End If
            If BT = 13 Then
                txtLoyal.Text = "180"
            End If
            If BT = 14 Then
                txtLoyal.Text = "200"
            End If
            If BT = 15 Then
                txtLoyal.Text = "225"
            End If
            If BT = 16 Then
                txtLoyal.Text = "250"
            End If
            If BT = 17 Then
                txtLoyal.Text = "275"
            End If
            If BT = 18 Then
                txtLoyal.Text = "300"
            End If
            If BT = 19 Then
                txtLoyal.Text = "330"
            End If
            If BT = 20 Then
                txtLoyal.Text = "360"
            End If
            If BT = 21 Then
                txtLoyal.Text = "390"
            End If
            If BT = 22 Then
                txtLoyal.Text = "430"
            End If
            If BT = 23 Then
                txtLoyal.Text = "470"
            End If
            If BT = 24 Then
                txtLoyal.Text = "510"
            End If
            If BT = 25 Then
                txtLoyal.Text = "560"
            End If
        ElseIf TCPN = 926 Then
            txtLoyal.Text = "70"
        ElseIf TCPN = 931 Then
            txtLoyal.Text = "150"
        ElseIf TCPN = 937 Then
            txtLoyal.Text = "150"
        ElseIf TCPN = 941 Then

            ' Only terms 16, 20 and 24 set a value for plan 941. Any other term leaves the
            ' previous loyalty text in place.
            If BT = 16 Then
                txtLoyal.Text = "150"
            End If
            If BT = 20 Then
                txtLoyal.Text = "200"
            End If
            If BT = 24 Then
                txtLoyal.Text = "230"
            End If
        ElseIf TCPN = 946 Then
            txtLoyal.Text = "150"
        ElseIf TCPN = 947 Then
            txtLoyal.Text = "200"
        ElseIf TCPN = 948 Then
            txtLoyal.Text = "200"
        Else
            txtLoyal.Text = "0"
        End If
        ' The selection is reset to index 0 in both branches, so every BonusRate call discards the
        ' user's CbSetOp choice. Setting SelectedIndex to 0 needs CbSetOp to hold at least one
        ' item; otherwise it throws ArgumentOutOfRangeException.
        If TCPN = 914 Or TCPN = 915 Or TCPN = 917 Or TCPN = 818 Or TCPN = 930 Or TCPN = 936 Or TCPN = 938 Or TCPN = 943 Or TCPN = 944 Then
            CbSetOp.Enabled = True
            CbSetOp.SelectedIndex = 0
        Else
            CbSetOp.Enabled = False
            CbSetOp.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' X.AD_DB_845 and X.AD_DB_SA_845 are cleared on every toggle, in both directions.
    ''' </summary>
    Private Sub CheckADSA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckADSA.CheckedChanged
        X.AD_DB_845 = 0
        X.AD_DB_SA_845 = 0

        ' Ticking CheckADSA clears CheckAccSA, so the two boxes are not both ticked after this
        ' handler. duTotal runs last so that it adds up the AD premiums that AD_DABamount has just
        ' written.
        If CheckADSA.Checked = True Then
            CheckAccSA.Checked = False
            AD_DABamount()
            ServiceTax()
            duTotal()
        Else
            ' Unticking writes "0" into all six AD boxes before ServiceTax and duTotal run, so
            ' both of those see no AD amount.
            txtSaAD.Text = "0"
            txtYlyAD.Text = "0"
            txtHlyAD.Text = "0"
            txtQlyAD.Text = "0"
            txtEcsAD.Text = "0"
            txtSglAD.Text = "0"
            ServiceTax()
            duTotal()
        End If

    End Sub

    Private Sub txtSA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSA.TextChanged
        ' Runs on every change of txtSA, including each keystroke. FAB itself exits at once when
        ' the box is empty.
        FAB()
    End Sub

    Private Sub AD_DABamount()
        Dim TCPN As Integer
        Dim AGE As Integer
        Dim BT As Integer
        Dim PPT As Integer
        Dim aDBWP() As Double
        Dim Mode As String
        ' Cleared first, so a failing calADDB call leaves PremiumFigures.AD_SA at 0 rather than at a stale
        ' amount.
        PremiumFigures.AD_SA = 0
        ' The same Val rules as BonusRate apply here, so an empty plan, age, term or PPT box
        ' reaches calADDB as 0.
        TCPN = Val(txtPlan.Text)
        AGE = Val(txtAge.Text)
        BT = Val(CbTerm.Text)
        PPT = Val(CbPPT.Text)

        Mode = Mid(CbMode.Text, 1, 1)

        ' The sum assured is rounded through CInt(Val(...)), so "250000.6" is passed as 250001. A
        ' value beyond the Integer range throws OverflowException in CInt.
        aDBWP = AllCal.calADDB(TCPN, AGE, BT, PPT, CInt(Val(txtSA.Text)))

        ' The result array is read at fixed positions: 0 is the Yly premium, 1 is Hly, 2 is Qly, 4
        ' is Ecs and 6 is Sgl. Each Double is turned into text when it is assigned.
        txtYlyAD.Text = aDBWP(0)
        txtHlyAD.Text = aDBWP(1)
        txtQlyAD.Text = aDBWP(2)
        txtEcsAD.Text = aDBWP(4)
        txtSglAD.Text = aDBWP(6)

        ' Element 5 is the rider sum assured, not a premium, and it is also copied to PremiumFigures.AD_SA.
        txtSaAD.Text = aDBWP(5)


        ' The value is read back from the box, so AD_SA holds the same figure the form displays.
        PremiumFigures.AD_SA = txtSaAD.Text

    End Sub

    Private Sub FAB()

        Dim tcpn As Integer
        Dim age As Integer
        Dim BT As Integer
        Dim PPT As Integer
        Dim tPPTBT As Integer

        ' A blank txtSA exits before txtFAB is reset, so the previous FAB figure stays on screen.
        If txtSA.Text = "" Then Exit Sub

        tcpn = Val(txtPlan.Text)
        age = Val(txtAge.Text)
        BT = Val(CbTerm.Text)
        PPT = Val(CbPPT.Text)

        ' The reset to "0" comes first, so a plan that matches neither list below ends with "0".
        txtFAB.Text = "0"

        ' This list is the bonus list from BonusRate without 920 and 921, which are handled by
        ' FabMoneyBack below. Unlike BonusRate, plan 945 here passes BT and not PPT.
        If tcpn = 914 Or tcpn = 915 Or tcpn = 917 Or tcpn = 818 Or tcpn = 930 Or tcpn = 932 Or
            tcpn = 933 Or tcpn = 934 Or tcpn = 936 Or tcpn = 938 _
            Or tcpn = 945 Then
            tPPTBT = BT
            txtFAB.Text = m.Fab2007(txtSA.Text, tPPTBT)
        End If

        ' The two plan lists share no numbers, so at most one of these assignments runs on each
        ' call.
        If tcpn = 920 Or tcpn = 921 Then
            txtFAB.Text = m.FabMoneyBack(txtSA.Text, BT)
        End If


    End Sub

    ''' <summary>
    ''' The three KeyDown handlers record whether DOB, DOC or age was typed last, so only that field's
    ''' TextChanged recalculates. When calculateageTwo sets DOB.Text from the age, DOB's flag is
    ''' already False, so calculateage does not run in turn.
    ''' </summary>
    Private Sub DOB_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DOB.KeyDown
        DOBEnteredBit = True
        DOCEnteredBit = False
        AGEEnteredBit = False
    End Sub

    Private Sub DOC_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DOC.KeyDown
        DOBEnteredBit = False
        DOCEnteredBit = True
        AGEEnteredBit = False
    End Sub

    Private Sub txtAge_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAge.KeyDown
        DOBEnteredBit = False
        DOCEnteredBit = False
        AGEEnteredBit = True
    End Sub

    Private Sub DOC_TextChanged(sender As System.Object, e As System.EventArgs) Handles DOC.TextChanged
        ' A DOC change made in code, or one made while another field holds the flag, does not
        ' recalculate anything.
        If DOCEnteredBit = True Then
            calculateage()
        End If
    End Sub

    Private Sub DOB_TextChanged(sender As System.Object, e As System.EventArgs) Handles DOB.TextChanged
        If DOBEnteredBit = True Then
            calculateage()
        End If
    End Sub


    Private Sub txtAge_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAge.TextChanged
        ' Age drives DOB only when txtAge was the field last typed into. Otherwise a change to
        ' txtAge does nothing here.
        If AGEEnteredBit = True Then
            calculateageTwo()
        End If
    End Sub

    ''' <summary>
    ''' Builds DOB by keeping DOC's first six characters and replacing the year with DOC's year
    ''' minus the age. This expects day, month and year at positions 1–2, 4–5 and 7–10. For example,
    ''' DOC "15/06/2024" with age 30 gives CLYY 1994 and DOB "15/06/1994".
    ''' </summary>
    Private Sub calculateageTwo()
        Dim VDATE As Integer
        Dim VMONTH As Integer
        Dim VYEARF As Integer
        Dim CLYY As Integer
        If txtAge.Text = "" Then Exit Sub
        ' A DOC that is too short, or has non-digits in these positions, makes these Integer
        ' conversions throw InvalidCastException; that is caught and DOB is left as it is.
        Try
            VDATE = Mid(DOC.Text, 1, 2)
            VMONTH = Mid(DOC.Text, 4, 2)
            VYEARF = Mid(DOC.Text, 7, 4)
            ' A non-numeric age throws here too; a blank age has already exited above.
            CLYY = VYEARF - CType(txtAge.Text, Integer)
            ' Setting DOB.Text raises DOB_TextChanged. That handler recalculates only if
            ' DOBEnteredBit is set, and it is not set here.
            DOB.Text = Mid(DOC.Text, 1, 6) & CLYY
        Catch ex As InvalidCastException
        End Try
    End Sub

End Class
