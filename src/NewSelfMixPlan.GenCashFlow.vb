' Builds the cash-flow tables for every plan row listed in DVPlan. GenCashFlow first empties the
' output grids, then reads each DVPlan row's cells into local values and sets a few fixed flags.
' It then picks one GSF_ routine by the row's plan code, and that routine writes its results into
' DataGridView1, plus DataGridView1Pen for codes 818 and 189. Rows are handled in DVPlan order.
' After each row's routine runs, the row's Head column decides whether column 9 of DataGridView1's
' current last row is set to "0".
Imports Perfect_Agent_Plus.AllCal
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Net.Mail
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data.SQLite

Partial Public Class NewSelfMixPlan
    Inherits System.Windows.Forms.Form

    Private Sub GenCashFlow()

        ' Clearing the grids first means they hold only what this run produces; otherwise rows
        ' from an earlier run would stay alongside the new ones.
        DataGridView1.Rows.Clear()
        DataGridView1Pen.Rows.Clear()
        DataGridView2.Rows.Clear()

        Dim rate, RateGuar, TDept, HB1, pay As Double
        Dim oc, RB, PT, Bon, Head, NPP, NPT, Paidup, WOP, pp As String
        Dim sex, cl, ag, term, PB As Integer
        Dim spn, NPR, code As Integer
        ' PHAge is the loop's starting row index, and it is fixed at 0, so every DVPlan row is
        ' processed.
        Dim PHAge As Integer = 0
        Dim prem112, SB112 As String
        Dim PremY112 As Integer

        With DVPlan
            For i As Integer = PHAge To .Rows.Count - 1
                ' Each cell is assigned straight to a typed local through implicit conversion, so
                ' a cell whose value cannot convert to that local's type raises an exception at
                ' its assignment.
                code = .Item(0, i).Value
                sex = .Item(1, i).Value
                ag = .Item(2, i).Value
                spn = .Item(3, i).Value
                RB = .Item(4, i).Value
                cl = .Item(5, i).Value
                NPR = .Item(6, i).Value
                TDept = .Item(7, i).Value
                rate = .Item(8, i).Value
                HB1 = .Item(10, i).Value
                pay = .Item(12, i).Value
                RateGuar = .Item(28, i).Value
                WOP = .Item(11, i).Value
                NPP = .Item(25, i).Value
                ' Column 7 is read twice: once as the Double TDept and once as the Integer term,
                ' which only the code 189 routine receives.
                term = .Item(7, i).Value
                NPT = .Item(26, i).Value
                Head = .Item(24, i).Value
                Bon = "Yes"
                ' Bon depends only on rate being exactly zero: a rate of 0 gives "NO", while 0.5
                ' or any other nonzero value keeps "Yes".
                If rate = 0 Then Bon = "NO"
                ' These flags are the same for every row: oc and pp "Yes", PT "Yearly" and Paidup
                ' "NO".
                oc = "Yes"
                pp = "Yes"
                PT = "Yearly"
                Paidup = "NO"
                prem112 = .Item(30, i).Value
                SB112 = .Item(31, i).Value
                PremY112 = .Item(32, i).Value
                ' For code 861 the NPP cell value is stored in X.TP_Option, which is later passed
                ' to GSF_ENDOW861, and NPP itself becomes 1.
                If code = 861 Then
                    X.TP_Option = NPP
                    NPP = 1
                End If

                ' PB is reset to 0 for each row before it is handed to the routines for codes 932,
                ' 933 and 934.
                PB = 0
                ' The plan codes tested below are all different, so at most one routine runs per
                ' row. A row whose code matches none of them adds nothing, but the Head step at
                ' the end of the loop still runs for it.
                If code = 861 Then
                    Call GSF_ENDOW861(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, RateGuar, oc, WOP, prem112, Paidup, DataGridView1, X.TP_Option)
                End If
                If code = 860 Then
                    Call GSF_ENDOW860(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 914 Then
                    Call GSF_ENDOW814(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 915 Then
                    Call GSF_ENDOW815(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 916 Then
                    Call GSF_SGL816(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 917 Then
                    Call GSF_SGL817(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1)
                End If
                If code = 920 Then
                    Call GSF_MB820(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1)
                End If
                If code = 921 Then
                    Call GSF_MB821(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1)
                End If
                If code = 922 Then
                    Call GSF_ENDOW822(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1)
                End If
                If code = 823 Then
                    Call GSF_ENDOW823(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1)
                End If
                If code = 818 Then
                    ' Code 818 is the only branch here that also receives NPP, PT, NPT and the
                    ' DataGridView1Pen grid.
                    Call GSF_SGL818(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, NPP, PT, NPT, prem112, Paidup, DataGridView1, DataGridView1Pen)
                End If
                If code = 826 Then
                    Call GSF_MB826(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 827 Then
                    Call GSF_ENDOW827(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 830 Then
                    Call GSF_ENDOW830(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 831 Then
                    Call GSF_MB831(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 932 Then
                    ' Codes 932, 933 and 934 are the only ones given PB and the SB112 value read
                    ' from column 31.
                    Call GSF_ENDOW832(code, PB, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, SB112, DataGridView1)
                End If
                If code = 933 Then
                    Call GSF_ENDOW833(code, PB, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, SB112, DataGridView1)
                End If
                If code = 189 Then
                    ' Code 189 uses a short argument list (sex, NPP, term, RB, HB1, PT) and, like
                    ' 818, fills both DataGridView1 and DataGridView1Pen.
                    Call GSF_ENDOW189(sex, NPP, term, RB, HB1, PT, DataGridView1, DataGridView1Pen)
                End If
                If code = 934 Then
                    Call GSF_ENDOW834(code, PB, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, SB112, DataGridView1)
                End If
                If code = 936 Then
                    Call GSF_ENDOW836(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 937 Then
                    Call GSF_SGL837(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 938 Then
                    Call GSF_ENDOW838(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 941 Then
                    Call GSF_MB841(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, RateGuar, "Yes", WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 943 Then
                    ' Codes 943 and 944 call the same routine and pass code, which is the only
                    ' argument that differs between the two calls.
                    Call GSF_ENDOW843_844(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 944 Then
                    Call GSF_ENDOW843_844(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 945 Then
                    Call GSF_ENDOW845(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1)
                End If
                If code = 946 Then
                    Call GSF_ENDOW846(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, DataGridView1, RateGuar, "Yes")
                End If
                If code = 947 Then
                    Call GSF_ENDOW847(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1, RateGuar, "Yes")
                End If
                If code = 948 Then
                    Call GSF_ENDOW848(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1, RateGuar, "Yes")
                End If
                If code = 953 Then
                    Call GSF_ENDOW853(code, sex, ag, spn, RB, cl, NPR, TDept, rate, Bon, HB1, pay, oc, WOP, prem112, Paidup, DataGridView1, RateGuar, "Yes")
                End If
                ' When Head is "No", column 9 of whichever row is last in DataGridView1 at this
                ' point becomes "0". DataGridView1 must then hold at least one row, because an
                ' empty grid makes the row index -1 and the assignment throws.
                If Head = "No" Then
                    DataGridView1.Item(9, DataGridView1.RowCount - 1).Value = "0"
                End If
            Next i
        End With

    End Sub

End Class
