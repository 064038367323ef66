' Computes premium figures for plan codes 186 and 190 and writes them into cells of D1, then calls
' dototals. FillGrid186 looks up first-year and subsequent-year rates per 1000 of sum assured by
' plan, term, premium term and age. It takes off a mode rebate and a sum-assured rebate, fills
' columns 3 to 6, and passes the premiums to CalIRR_186. FILLGRID190 truncates the sum assured to
' a multiple of 100000, puts regular premiums in columns 3 and 4 and a single premium in column 8.
' Each lookup zeroes its class-level rate field (TPrate186F, TPrate186S or TPrate) before reading,
' so a rate row that is not found yields premiums of 0.
Option Strict Off
Option Explicit On
Imports Perfect_Agent_Plus.Module1
Imports System.Data.SQLite
Imports System.Data
Imports System.Data.OleDb
Imports System.Net.Mail
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the premium row for plan code 186. Age comes from txtNBD only when the code is 186, so
    ''' any other code queries age 0. TERM and PPT take the combo text by implicit conversion under
    ''' Option Strict Off, so non-numeric text there raises an error instead of becoming 0.
    ''' </summary>
    Private Sub FillGrid186()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        ' This holds the text as typed; the first pricing step overwrites it with the sum assured
        ' after the 100000 minimum is applied.
        D1.Item(2, 0).Value = txtSA.Text
        Dim PLANNO As String
        Dim SAMT, sa As Double
        Dim TERM As Integer
        Dim PPT As Integer
        Dim MODE As String
        Dim AGE As Integer
        Dim I As Integer
        Dim PREVAGE As Integer
        Dim PREVSA As Integer
        Dim remainder As Integer
        Dim PREVMODE As String
        Dim PREVTERM As Integer
        Dim PREVPREMTERM As Integer
        Dim FYPrem As Double
        Dim SYPrem As Double
        Dim TEMPprm1 As Double
        Dim TEMPprm2 As Double
        Dim mbonus As Double
        Dim zab As Double
        Dim ftemp1 As Integer
        Dim ftemp2 As Integer
        Dim FYPREM1, FYPREM3 As Double
        Dim fym As Double
        Dim syb As Double
        Dim fyb As Double
        Dim sysurb As Double
        Dim SYBONUS As Double
        Dim fysurb As Double
        Dim FYBONUS As Double
        Dim cmnupfrnt As Double
        Dim cmnnxt As Double
        Dim mincharge As Double
        Dim charges As Double
        Dim lccharges As Double
        Dim tcharges As Double
        Dim COMMONCHARGES As Double
        Dim totatam As Double
        Dim ctotamt As Double
        Dim F As Integer
        Dim PCODE, RIDER As String
        Dim SQL As String
        Dim rst As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        PCODE = txtPlanCode.Text
        TERM = ComboPolTerm.Text
        PPT = ComboPPT.Text
        MODE = ComboMode.Text
        AGE = 0
        If PCODE = "186" Then
            If Val(txtSA.Text) < 100000 Then txtSA.Text = "100000"
        End If
        sa = Val(txtSA.Text)
        SAMT = 0
        If PCODE = "186" Then AGE = Val(txtNBD.Text)
        ' Only the first matching row is read; if none match, both rates stay 0 and every premium
        ' below comes out 0.
        SQL = "select FirstYear, Subseyear from TPrates186 where planno=" & Val(PCODE) & "and term =" & TERM & " and premterm =" & PPT & " and age=" & AGE


        cn = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New OleDbCommand(SQL, cn)
        rst = cmd.ExecuteReader
        rst.Read()

        ' Zeroing before the read keeps rates from an earlier call from surviving a lookup that
        ' finds no row.
        FYprm186 = 0
        SYprm186 = 0
        TPrate186F = 0
        TPrate186S = 0
        If rst.HasRows Then
            TPrate186F = rst("FirstYear")
            TPrate186S = rst("subseyear")
        End If
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cmd.Dispose()
        cmd = Nothing

        F = 0
        ' F splits the annual premium into instalments: 1 for a mode starting with Y or S, 2 for
        ' one starting with H.
        If Mid(ComboMode.Text, 1, 1) = "Y" Then F = 1 Else If Mid(ComboMode.Text, 1, 1) = "S" Then F = 1 Else If Mid(ComboMode.Text, 1, 1) = "H" Then F = 2

        mbonus = 0
        If PCODE = "186" Then
            ' mbonus is a percentage taken off the rate: 2 for yearly mode, otherwise 0, so a rate
            ' of 300 becomes 294 before the sum-assured rebate.
            If Mid(ComboMode.Text, 1, 1) = "Y" Then mbonus = 2 Else If Mid(ComboMode.Text, 1, 1) = "H" Then mbonus = 0
        End If

        fym = 0.0
        syb = 0
        fyb = 0
        sysurb = 0
        SYBONUS = 0
        fysurb = 0
        FYBONUS = 0
        ' fysurb (first year) and SYBONUS (later years) are rebates per 1000 of sum assured,
        ' chosen by premium term and by sum-assured bands at 200000, 300000, 500000 and 1000000,
        ' each lower bound inclusive. Below 200000, or for a premium term other than 3, 4 or 5,
        ' both stay 0. Example: PPT 4 with 400000 gives 10 and 3.3.
        If PPT = 3 Then
            If Val(txtSA.Text) < 200000 Then
                fysurb = 0
                SYBONUS = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                fysurb = 7.5
                SYBONUS = 3.75
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                fysurb = 10
                SYBONUS = 5
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                fysurb = 12.5
                SYBONUS = 6.25
            ElseIf Val(txtSA.Text) >= 1000000 Then
                fysurb = 15
                SYBONUS = 7.5
            End If
        ElseIf PPT = 4 Then
            If Val(txtSA.Text) < 200000 Then
                fysurb = 0
                SYBONUS = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                fysurb = 7.5
                SYBONUS = 2.5
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                fysurb = 10
                SYBONUS = 3.3
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                fysurb = 12.5
                SYBONUS = 4.15
            ElseIf Val(txtSA.Text) >= 1000000 Then
                fysurb = 15
                SYBONUS = 5
            End If
        ElseIf PPT = 5 Then
            If Val(txtSA.Text) < 200000 Then
                fysurb = 0
                SYBONUS = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                fysurb = 7.5
                SYBONUS = 1.8
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                fysurb = 10
                SYBONUS = 2.5
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                fysurb = 12.5
                SYBONUS = 3.1
            ElseIf Val(txtSA.Text) >= 1000000 Then
                fysurb = 15
                SYBONUS = 3.75
            End If
        End If

        ' Uses the sum assured after the minimum was enforced, replacing the raw text stored at
        ' the start.
        D1.Item(2, 0).Value = Val(txtSA.Text)
        ' The headers are fixed text, while columns 3 and 4 are priced with the divisor and rebate
        ' of whichever mode is selected.
        D1.Columns(3).HeaderText = "Yly Prm 1st Year"
        D1.Columns(4).HeaderText = "Yly Prm Subs. Years"
        D1.Columns(5).HeaderText = "Hly Prm 1st Year"
        D1.Columns(6).HeaderText = "Hly Prm Subs. Years"

        ' Premium = (rate − rate × mbonus / 100 − rebate) × sum assured / 1000, then divided by F
        ' and rounded. Worked: rate 300, yearly mode, PPT 3, sum assured 300000 gives (300 − 6 −
        ' 10) × 300 = 85200. Math.Round rounds an exact .5 to the even neighbour.
        SAMT = (TPrate186F - ((TPrate186F * mbonus) / 100) - fysurb) * Val(txtSA.Text) / 1000
        SAMT = System.Math.Round(SAMT / F)
        D1.Item(3, 0).Value = SAMT
        ' Same formula with the subsequent-year rate and SYBONUS; with rate 280 and the inputs
        ' above, (280 − 5.6 − 5) × 300 = 80820.
        SAMT = (TPrate186S - ((TPrate186S * mbonus) / 100) - SYBONUS) * Val(txtSA.Text) / 1000
        SAMT = System.Math.Round(SAMT / F)
        D1.Item(4, 0).Value = SAMT
        ' Columns 5 and 6 use the half-yearly rules: F is 2 and mbonus is 0. The rebates are
        ' derived again by the same rules from the same inputs.
        F = 2

        mbonus = 0
        If PCODE = "186" Then
            mbonus = 0
        End If

        fym = 0.0
        syb = 0
        fyb = 0
        sysurb = 0
        SYBONUS = 0
        fysurb = 0
        FYBONUS = 0
        If PPT = 3 Then
            If Val(txtSA.Text) < 200000 Then
                fysurb = 0
                SYBONUS = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                fysurb = 7.5
                SYBONUS = 3.75
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                fysurb = 10
                SYBONUS = 5
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                fysurb = 12.5
                SYBONUS = 6.25
            ElseIf Val(txtSA.Text) >= 1000000 Then
                fysurb = 15
                SYBONUS = 7.5
            End If
        ElseIf PPT = 4 Then
            If Val(txtSA.Text) < 200000 Then
                fysurb = 0
                SYBONUS = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                fysurb = 7.5
                SYBONUS = 2.5
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                fysurb = 10
                SYBONUS = 3.3
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                fysurb = 12.5
                SYBONUS = 4.15
            ElseIf Val(txtSA.Text) >= 1000000 Then
                fysurb = 15
                SYBONUS = 5
            End If
        ElseIf PPT = 5 Then
            If Val(txtSA.Text) < 200000 Then
                fysurb = 0
                SYBONUS = 0
            ElseIf Val(txtSA.Text) >= 200000 And Val(txtSA.Text) < 300000 Then
                fysurb = 7.5
                SYBONUS = 1.8
            ElseIf Val(txtSA.Text) >= 300000 And Val(txtSA.Text) < 500000 Then
                fysurb = 10
                SYBONUS = 2.5
            ElseIf Val(txtSA.Text) >= 500000 And Val(txtSA.Text) < 1000000 Then
                fysurb = 12.5
                SYBONUS = 3.1
            ElseIf Val(txtSA.Text) >= 1000000 Then
                fysurb = 15
                SYBONUS = 3.75
            End If
        End If

        D1.Item(2, 0).Value = Val(txtSA.Text)
        ' With the rates above and no mode rebate, the half-yearly figures are (300 − 10) × 300 /
        ' 2 = 43500 and (280 − 5) × 300 / 2 = 41250.
        SAMT = (TPrate186F - ((TPrate186F * mbonus) / 100) - fysurb) * Val(txtSA.Text) / 1000
        SAMT = System.Math.Round(SAMT / F)
        D1.Item(5, 0).Value = SAMT
        SAMT = (TPrate186S - ((TPrate186S * mbonus) / 100) - SYBONUS) * Val(txtSA.Text) / 1000
        SAMT = System.Math.Round(SAMT / F)
        D1.Item(6, 0).Value = SAMT
        ' Only the flag in cell (0,0), set True at the start, stays set; cells (0,1) to (0,4) are
        ' cleared.
        D1.Item(0, 1).Value = False
        D1.Item(0, 2).Value = False
        D1.Item(0, 3).Value = False
        D1.Item(0, 4).Value = False

        PREVTERM = Val(ComboPolTerm.Text)
        PREVPREMTERM = Val(ComboPPT.Text)

        ' These values are read back from cells (3,0) and (4,0), so CalIRR_186 gets the premiums
        ' of the selected mode, not the half-yearly ones; Val turns an empty txtMatAmt into 0.
        fyprem = Val(D1.Item(3, 0).Value)
        SYPrem = Val(D1.Item(4, 0).Value)

        TEMPprm1 = Val(txtMatAmt.Text)


        CalIRR_186(PREVTERM, FYPrem, SYPrem, TEMPprm1, PREVPREMTERM)

      
        dototals()
    End Sub

    ''' <summary>
    ''' Fills the premium row for plan code 190 from TPrates. Unlike FillGrid186, term and premium
    ''' term go through Val, so non-numeric combo text becomes 0 instead of raising an error, and
    ''' the age always comes from txtNBD.
    ''' </summary>
    Private Sub FILLGRID190()
        D1.Item(2, 1).Value = 0
        D1.Item(0, 0).Value = True
        D1.Item(2, 0).Value = txtSA.Text
        Dim PLANNO As String
        Dim SAMT As Double
        Dim TERM As Integer
        Dim PPT As Integer
        Dim sa As Double
        Dim MODE As String
        Dim AGE As Integer
        Dim I As Integer
        Dim PREVAGE As Integer
        Dim PREVSA As Integer
        Dim remainder As Integer
        Dim PREVMODE As String
        Dim PREVTERM As Integer
        Dim PREVPREMTERM As Integer
        Dim FYPrem As Double
        Dim SYPrem As Double
        Dim TEMPprm1 As Double
        Dim TEMPprm2 As Double
        Dim mbonus As Double
        Dim zab As Double
        Dim ftemp1 As Integer
        Dim ftemp2 As Integer
        Dim FYPREM1, FYPREM3 As Double
        Dim fym As Double
        Dim syb As Double
        Dim fyb As Double
        Dim sysurb As Double
        Dim SYBONUS As Double
        Dim fysurb As Double
        Dim FYBONUS As Double
        Dim cmnupfrnt As Double
        Dim cmnnxt As Double
        Dim mincharge As Double
        Dim charges As Double
        Dim lccharges As Double
        Dim tcharges As Double
        Dim COMMONCHARGES As Double
        Dim totatam As Double
        Dim ctotamt As Double
        Dim F As Integer
        Dim PCODE, RIDER As String
        Dim SQL As String
        Dim rst As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection
        Dim rst1 As OleDbDataReader
        Dim cmd1 As OleDbCommand
        Dim cn1 As OleDbConnection
        PCODE = txtPlanCode.Text
        TERM = Val(ComboPolTerm.Text)
        PPT = Val(ComboPPT.Text)
        MODE = ComboMode.Text
        AGE = 0
        If PCODE = "190" Then
            If Val(txtSA.Text) < 2500000 Then txtSA.Text = "2500000"
        End If
        ' Truncates to a multiple of 100000 and writes the result back to txtSA, for example
        ' 2575000 − 75000 = 2500000. Running after the 2500000 minimum, it leaves that minimum
        ' intact.
        txtSA.Text = Val(txtSA.Text) - (Val(txtSA.Text) Mod 100000)
        sa = Val(txtSA.Text)
        SAMT = 0
        AGE = Val(txtNBD.Text)
        rider = ""
        ' The regular-premium rate is taken from the row whose premterm equals the policy term.
        SQL = "select rate from TPrates where planno=" & Val(PCODE) & "and term =" & TERM & " and premterm = " & TERM & " and age=" & AGE
        cn = New OleDbConnection(m.strConnXLDB)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New OleDbCommand(SQL, cn)
        rst = cmd.ExecuteReader
        rst.Read()
        ' Zeroed first so that a lookup finding no row prices both regular columns at 0.
        TPrate = 0
        If rst.HasRows Then
            TPrate = rst("rate")
        End If
        cn.Close()
        cn.Dispose()
        cn = Nothing
        cmd.Dispose()
        cmd = Nothing

        F = 0
        mbonus = 0
        SYBONUS = 0

        ' Column 3 uses the plain rate with no divisor: rate 50 at sum assured 2500000 gives 50 ×
        ' 2500 = 125000.
        F = 1
        mbonus = 0
        SAMT = (TPrate - ((TPrate * mbonus) / 100) - SYBONUS) * sa / 1000
        SAMT = System.Math.Round(SAMT / F)
        D1.Item(3, 0).Value = SAMT
        ' A negative mbonus adds 2% to the rate before halving: (50 + 1) × 2500 / 2 = 63750 in
        ' column 4.
        F = 2
        mbonus = -2
        SAMT = (TPrate - ((TPrate * mbonus) / 100) - SYBONUS) * sa / 1000
        SAMT = System.Math.Round(SAMT / F)
        D1.Item(4, 0).Value = SAMT

        ' Column 5 is set to "0" and totals are refreshed before the single-premium lookup
        ' replaces TPrate.
        D1.Item(5, 0).Value = "0"
        dototals()

        '--------------------SINGLE PREM-------------------
        SQL = "select rate from TPrates where planno=" & Val(PCODE) & "and term =" & TERM & " and premterm = " & 1 & "  And age = " & AGE
        cn1 = New OleDbConnection(m.strConnXLDB)
        If cn1.State = ConnectionState.Open Then cn1.Close()
        cn1.Open()
        cmd1 = New OleDbCommand(SQL, cn1)
        rst1 = cmd1.ExecuteReader
        rst1.Read()
        ' Reset again so that a lookup finding no single-premium row leaves 0 in column 8 rather
        ' than the regular rate.
        TPrate = 0
        If rst1.HasRows Then
            TPrate = rst1("RATE")
        End If

        cn1.Close()
        cn1.Dispose()
        cn1 = Nothing
        cmd1.Dispose()
        cmd1 = Nothing
        F = 1
        mbonus = 0
        SYBONUS = 0

        ' A sum assured of 10000000 or more earns a rebate of 0.5 per 1000: rate 600 at 10000000
        ' gives (600 − 0.5) × 10000 = 5995000.
        If sa >= 10000000 Then
            SYBONUS = 0.5
        End If
        SAMT = (TPrate - ((TPrate * mbonus) / 100) - SYBONUS) * sa / 1000
        SAMT = System.Math.Round(SAMT / F)
        D1.Item(8, 0).Value = SAMT
        dototals()
    End Sub

End Class
