' Fills cells of D1 with premium figures for the basic row (row 0) and four rider rows (rows 1 to
' 4). Column 0 holds each row's tick flag, column 2 the cover, and columns 3 to 7 the premium per
' payment frequency (1, 2, 4 or 12 instalments); FILLGRID164 also writes column 8. FILLGRID164 and
' FillGrid167 read a rate per thousand from the TPrates table over OleDb into the shared TPrate
' field. FillGrid165 scales a monthly premium passed in by the caller, and prices riders from rate
' fields read after calling caltermriderRate, calcirRate and calPWBRate. Each routine calls
' dototals after writing cells.
Option Explicit On

Imports System.Data.OleDb
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prices the basic row from two TPrates lookups. The premterm = 100 rate gives the figures in
    ''' columns 3 and 4, and the premterm = 1 rate gives column 8. All four rider rows are left
    ''' unticked.
    ''' </summary>
    Private Sub FILLGRID164()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True

        D1.Item(2, 0).Value = txtSA.Text

        Dim pln As String
        Dim polterm As Integer
        Dim pptterm As Integer
        Dim PremFreq As String
        Dim sa As Double
        Dim age As Integer
        Dim qry As String
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim RPU As Double

        pln = txtPlanCode.Text
        polterm = Val(ComboPolTerm.Text)
        pptterm = Val(ComboPPT.Text)
        PremFreq = ComboMode.Text
        age = 0


        ' For plan "164" the sum assured is clamped to 500,000 to 2,400,000. For example, 300,000
        ' becomes 500,000 and 3,000,000 becomes 2,400,000.
        If pln = "164" Then
            If Val(txtSA.Text) < 500000 Then
                txtSA.Text = "500000"
            ElseIf Val(txtSA.Text) > 2400000 Then
                txtSA.Text = "2400000"
            End If
        End If


        ' Rounds the sum assured down to a whole 100,000 and writes it back to txtSA, so later
        ' readers of the box see the rounded value. For example, 1,234,567 becomes 1,200,000.
        txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 100000)
        sa = Val(txtSA.Text)

        RPU = 0
        ''basic premium
        age = Val(txtNBD.Text)

        qry = ""
        ' Val drops any non-numeric tail of the plan code. The age comes from txtNBD, and premterm
        ' is fixed at 100 for this lookup.
        qry = "select rate from TPrates where planno=" & CStr(Val(pln)) & "and term =" & CStr(polterm) & " and premterm = 100 and age=" & CStr(age)

        cn = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()


        cmd = New OleDbCommand(qry, cn)
        rdr = cmd.ExecuteReader()
        ' TPrate is reset to 0 before the optional read, so a missing rate row gives zero premiums
        ' rather than reusing the previous rate.
        rdr.Read()
        TPrate = 0
        If rdr.HasRows Then TPrate = rdr!rate

        cn.Close()
        cn.Dispose()
        cn = Nothing

        cmd.Dispose()
        cmd = Nothing

        Dim payfreq As Integer
        Dim Discount As Double
        Dim BrokerDisc As Double

        payfreq = 0
        Discount = 0
        BrokerDisc = 0


        payfreq = 1
        Discount = 1
        ' Yearly figure with a 1% discount. With TPrate 50 and sa 1,200,000 it is (50 - 0.5) *
        ' 1,200 = 59,400.
        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        ' Math.Round rounds halves to the even neighbour by default, so 2.5 becomes 2 and 3.5
        ' becomes 4.
        RPU = Math.Round(RPU / payfreq)
        D1.Item(3, 0).Value = RPU


        payfreq = 2
        Discount = 0


        ' Half-yearly figure with no discount. With the same inputs it is 50 * 1,200 / 2 = 30,000.
        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        RPU = Math.Round(RPU / payfreq)
        D1.Item(4, 0).Value = RPU


        D1.Item(5, 0).Value = "0"


        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

        dototals()
        ' Second lookup with premterm = 1 for the same plan, term and age; its rate feeds only
        ' column 8.
        qry = "select rate from TPrates where planno=" & CStr(Val(pln)) & "and term =" & CStr(polterm) & " and premterm = 1  And age = " & CStr(age)

        cn = New OleDbConnection(m.strConnXLDB)
        ' The Finally block closes and disposes the connection even when Open or ExecuteReader
        ' throws.
        Try
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()


            cmd = New OleDbCommand(qry, cn)
            rdr = cmd.ExecuteReader()
            rdr.Read()
            TPrate = 0
            If rdr.HasRows Then TPrate = rdr!RATE
        Finally
            cn.Close()
            cn.Dispose()
        End Try
        cn = Nothing

        cmd.Dispose()
        cmd = Nothing


        payfreq = 1
        Discount = 0
        BrokerDisc = 0

        ' With no discount or instalment split, column 8 is TPrate * sa / 1000. For example, a
        ' rate of 600 on 1,200,000 gives 720,000.
        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        RPU = Math.Round(RPU / payfreq)
        D1.Item(8, 0).Value = RPU




        dototals()

    End Sub

    ''' <summary>
    ''' Builds every frequency column of the basic row from mlyprm times 12. It then prices the
    ''' premium-benefit and term riders from the sum assured, and zeroes rows 3 and 4.
    ''' </summary>
    Private Sub FillGrid165(ByVal mlyprm As Object)

        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True

        D1.Item(2, 0).Value = txtSA.Text


        Dim RPU As Double
        ' With mlyprm 1,000 the annual base is 12,000. Column 3 gets 2% off (11,760), and column 4
        ' gets 1% off and halved (5,940).
        RPU = (mlyprm * 12)
        RPU = Math.Round(RPU - ((RPU * 2) / 100))
        D1.Item(3, 0).Value = RPU

        RPU = (mlyprm * 12)
        RPU = RPU - ((RPU * 1) / 100)
        RPU = Math.Round(RPU / 2)
        D1.Item(4, 0).Value = RPU

        RPU = (mlyprm * 12)
        RPU = Math.Round(RPU / 4)
        D1.Item(5, 0).Value = RPU

        ' Column 6 divides the already rounded quarterly figure in RPU by 3, not the annual figure
        ' by 12. With 3,000 that gives 1,000.
        RPU = Math.Round(RPU / 3)
        D1.Item(6, 0).Value = RPU

        RPU = (mlyprm * 12)
        RPU = RPU + ((RPU * 5) / 100)
        RPU = Math.Round(RPU / 12)


        Dim gPB, gTBCover, gPlusRiderr, gPremRateITRplus, mSAPR, prm, pbRate As Double


        ' Row 1 is unticked when either age box holds less than 18. It is never ticked here; the
        ' check below keeps it unless its flag is already False.
        If (Val(txtNBD.Text) < 18) Or (Val(txtLBD.Text) < 18) Then D1.Item(0, 1).Value = False


        ' Cover for row 1 is the sum assured capped at 5,000,000.
        gPB = Val(txtSA.Text)
        If gPB > 5000000 Then gPB = 5000000


        If Not D1.Item(0, 1).Value = False Then

            D1.Item(0, 1).Value = True
            D1.Item(2, 1).Value = gPB
            ' Row 1 costs 1 per thousand of cover a year. For 2,000,000 that is 2,000 yearly,
            ' 1,000 half-yearly, 500 quarterly and 167 monthly (166.67 rounded).
            D1.Item(3, 1).Value = gPB * 1 / 1000
            D1.Item(4, 1).Value = Math.Round(gPB * 1 / 2000)
            D1.Item(5, 1).Value = Math.Round(gPB * 1 / 4000)
            D1.Item(6, 1).Value = Math.Round(gPB * 1 / 12000)
            D1.Item(7, 1).Value = 0
            dototals()
        Else


            D1.Item(2, 1).Value = 0
            D1.Item(3, 1).Value = 0
            D1.Item(4, 1).Value = 0
            D1.Item(5, 1).Value = 0
            D1.Item(6, 1).Value = 0
            D1.Item(7, 1).Value = 0
            dototals()
        End If
        'Term Rider
        If (Val(ComboPolTerm.Text) < 10) Or (Val(ComboPolTerm.Text) > 35) Then D1.Item(0, 2).Value = False


        If (Val(txtNBD.Text) < 18) Or (Val(txtLBD.Text) < 18) Then D1.Item(0, 2).Value = False


        If (Val(txtEntryAge.Text) + Val(ComboPolTerm.Text)) > 60 Then D1.Item(0, 2).Value = False

        ' TRiderRate is read only after caltermriderRate has been called.
        caltermriderRate()
        ' Cover is the sum assured capped at 2,500,000; anything under 100,000 becomes 0. It is
        ' then rounded down to a multiple of 25,000, so 1,234,567 becomes 1,225,000.
        gTBCover = Val(txtSA.Text)
        If gTBCover > 2500000 Then gTBCover = 2500000
        If gTBCover < 100000 Then gTBCover = 0
        gTBCover = gTBCover - (gTBCover Mod 25000)


        If Not D1.Item(0, 2).Value = False Then

            D1.Item(0, 2).Value = True
            D1.Item(2, 2).Value = gTBCover
            D1.Item(3, 2).Value = Math.Round((gTBCover * TRiderRate) / 1000)
            D1.Item(4, 2).Value = Math.Round((gTBCover * TRiderRate) / 2000)
            D1.Item(5, 2).Value = Math.Round((gTBCover * TRiderRate) / 4000)
            D1.Item(6, 2).Value = Math.Round((gTBCover * TRiderRate) / 12000)
            D1.Item(7, 2).Value = 0
            dototals()
        Else

            D1.Item(2, 2).Value = 0
            D1.Item(3, 2).Value = 0
            D1.Item(4, 2).Value = 0
            D1.Item(5, 2).Value = 0
            D1.Item(6, 2).Value = 0
            D1.Item(7, 2).Value = 0
            dototals()
        End If


        ' Rows 3 and 4 are unticked here, so the flag checks below run their zeroing branches.
        D1.Item(0, 3).Value = False

        ' CIR Rider
        D1.Item(0, 4).Value = False

        calcirRate()

        Dim mjointrm, mlyjoiner As Double

        mjointrm = 0
        mlyjoiner = 0

        If D1.Item(0, 3).Value = False Then
            D1.Item(2, 3).Value = "0"
            D1.Item(3, 3).Value = "0"
            D1.Item(4, 3).Value = "0"
            D1.Item(5, 3).Value = "0"
            D1.Item(6, 3).Value = "0"
            D1.Item(7, 3).Value = 0
            D1.Item(8, 3).Value = "0"




        ElseIf D1.Item(0, 3).Value = True Then
            If IsDBNull(D1.Item(2, 3).Value) Then D1.Item(2, 3).Value = 0

            If Val(D1.Item(2, 3).Value) = 0 Then

                ' Joint cover is the sum assured capped at 500,000 and rounded down to 10,000. The
                ' rate reduction is 0.25 for 100,000 to 199,999 and 0.5 from 200,000 up.
                mjointrm = Val(txtSA.Text)
                If mjointrm > 500000 Then mjointrm = 500000
                mjointrm = mjointrm - (mjointrm Mod 10000)
                D1.Item(2, 3).Value = mjointrm

                If mjointrm > 99999 And mjointrm < 200000 Then
                    mlyjoiner = 0.25
                ElseIf mjointrm > 199999 Then
                    mlyjoiner = 0.5
                End If

                ' The reduction is subtracted from the cirRATE field itself, so the lowered value
                ' persists after this routine.
                cirRATE = cirRATE - mlyjoiner

                D1.Item(3, 3).Value = Math.Round((mjointrm * cirRATE) / 1000)
                D1.Item(4, 3).Value = Math.Round((mjointrm * cirRATE) / 2000)
                D1.Item(5, 3).Value = Math.Round((mjointrm * cirRATE) / 4000)
                D1.Item(6, 3).Value = Math.Round((mjointrm * cirRATE) / 12000)
                D1.Item(7, 3).Value = 0
                D1.Item(8, 3).Value = 0

            End If
        End If


        dototals()

        If Not D1.Item(0, 4).Value = False Then
            calPWBRate()


            ' Each frequency's rider premium is PWBRate percent of that column's total over rows 0
            ' to 2.
            gPlusRiderr = Val(D1.Item(3, 0).Value) + Val(D1.Item(3, 1).Value) + Val(D1.Item(3, 2).Value)
            D1.Item(3, 4).Value = Math.Round((gPlusRiderr * PWBRate) / 100)

            gPremRateITRplus = Val(D1.Item(4, 0).Value) + Val(D1.Item(4, 1).Value) + Val(D1.Item(4, 2).Value)
            D1.Item(4, 4).Value = Math.Round((gPremRateITRplus * PWBRate) / 100)

            mSAPR = Val(D1.Item(5, 0).Value) + Val(D1.Item(5, 1).Value) + Val(D1.Item(5, 2).Value)
            D1.Item(5, 4).Value = Math.Round((mSAPR * PWBRate) / 100)

            prm = Val(D1.Item(6, 0).Value) + Val(D1.Item(6, 1).Value) + Val(D1.Item(6, 2).Value)
            D1.Item(6, 4).Value = Math.Round((prm * PWBRate) / 100)

            pbRate = Val(D1.Item(7, 0).Value) + Val(D1.Item(7, 1).Value) + Val(D1.Item(7, 2).Value)
            D1.Item(7, 4).Value = 0

            dototals()
        Else
            D1.Item(2, 4).Value = "0"
            D1.Item(3, 4).Value = "0"
            D1.Item(4, 4).Value = "0"
            D1.Item(5, 4).Value = "0"
            D1.Item(6, 4).Value = "0"
            D1.Item(7, 4).Value = "0"
            D1.Item(8, 4).Value = "0"



        End If

    End Sub

    ''' <summary>
    ''' Prices only the basic row from a TPrates lookup on the chosen premium-paying term, then
    ''' unticks rows 1 to 4.
    ''' </summary>
    Private Sub FillGrid167()

        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True

        D1.Item(2, 0).Value = txtSA.Text

        Dim pln As String
        Dim polterm As Integer
        Dim pptterm As Integer
        Dim PremFreq As String
        Dim sa As Double
        Dim age As Integer
        Dim qry As String
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim rdr As OleDbDataReader
        Dim RPU As Double

        pln = txtPlanCode.Text
        polterm = Val(ComboPolTerm.Text)
        pptterm = Val(ComboPPT.Text)
        PremFreq = ComboMode.Text
        age = 0

        sa = Val(txtSA.Text)
        RPU = 0

        ' Only plan "167" passes the txtNBD age; any other code queries age 0.
        If pln = "167" Then age = Val(txtNBD.Text)

        qry = "select rate from TPrates where planno=" & CStr(Val(pln)) & "and term =" & CStr(polterm) & " and premterm =" & CStr(pptterm) & " and age=" & CStr(age)

        cn = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()


        cmd = New OleDbCommand(qry, cn)
        rdr = cmd.ExecuteReader()
        rdr.Read()
        TPrate = 0
        If rdr.HasRows Then TPrate = rdr!rate

        cn.Close()
        cn.Dispose()
        cn = Nothing

        cmd.Dispose()
        cmd = Nothing

        Dim payfreq As Integer
        Dim Discount As Double
        Dim BrokerDisc As Double

        payfreq = 0
        Discount = 0
        BrokerDisc = 0

        If pln = "167" Then
            If Mid(ComboMode.Text, 1, 1) = "Y" Then
                Discount = 2
            ElseIf Mid(ComboMode.Text, 1, 1) <> "H" Then
                Discount = If(Mid(ComboMode.Text, 1, 3) = "Mon", -5, 0)
            Else
                Discount = 1
            End If
        End If


        ' Above 5,000,000 of cover, 0.5 is taken off the rate per thousand before scaling. With
        ' TPrate 40 and sa 6,000,000, the yearly figure is (40 - 0.8 - 0.5) * 6,000 = 232,200.
        BrokerDisc = If(sa > 5000000, 0.5, 0)

        payfreq = 1
        ' Each column sets its own Discount just before use: 2% yearly, 1% half-yearly, none
        ' quarterly, and -5 on the monthly figure.
        Discount = 2
        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        RPU = Math.Round(RPU / payfreq)
        D1.Item(3, 0).Value = RPU


        payfreq = 2
        Discount = 1

        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        RPU = Math.Round(RPU / payfreq)
        D1.Item(4, 0).Value = RPU


        payfreq = 4
        Discount = 0
        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        RPU = Math.Round(RPU / payfreq)
        D1.Item(5, 0).Value = RPU

        payfreq = 12
        Discount = 0
        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        RPU = Math.Round(RPU / payfreq)
        ' Column 6 is written as 0; the monthly premium goes to column 7 instead.
        D1.Item(6, 0).Value = 0

        payfreq = 12
        Discount = -5
        ' A Discount of -5 adds 5%. With TPrate 40 and sa 6,000,000 the monthly figure is (42 -
        ' 0.5) * 6,000 / 12 = 20,750.
        RPU = (TPrate - ((TPrate * Discount) / 100) - BrokerDisc) * sa / 1000
        RPU = Math.Round(RPU / payfreq)
        D1.Item(7, 0).Value = RPU


        dototals()

        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

    End Sub

End Class
