' Builds an agent commission schedule for a plan's premium over its term, either as a complete
' HTML page or as a small integer array. AgentCommissionChart and AgentCommissionMSG walk the term
' one year at a time. Each pass gets that year's percentage from AgentCommission and derives tax,
' commission and a first-year bonus from the premium, adding all of them to running totals. The
' page is assembled from the shared Styles, HTML_Start and HTML_End strings, and every money
' figure goes through IC before it is placed in a cell.
Imports Perfect_Agent_Plus.Common
Module perfectDBnew_Part1


#Region "Agent Functions"

    ''' <summary>
    ''' Every member is Shared, so callers use the class name directly. NotInheritable stops any
    ''' subclass from changing the shared strings or the rate lookup.
    ''' </summary>
    Friend NotInheritable Class af
        ''' <summary>
        ''' Defines two table classes. CSSTableGeneratorTwo repeats CSSTableGeneratorOne and adds
        ''' rules that give the last row the same gradient and white bold text as the header row.
        ''' The chart wraps its table in CSSTableGeneratorTwo, so its Total row is styled like the
        ''' header.
        ''' </summary>
        Public Shared Styles As String = "<style>.CSSTableGeneratorOne {margin:0px;padding:0px;width:100%;border:1px solid #000000;" _
            & "        -moz-border-radius-bottomleft:0px;-webkit-border-bottom-left-radius:0px;border-bottom-left-radius:0px;-moz-border-radius-bottomright:0px;-webkit-border-bottom-right-radius:0px;border-bottom-right-radius:0px;-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;-moz-border-radius-topleft:0px;-webkit-border-top-left-radius:0px;border-top-left-radius:0px;}" _
            & ".CSSTableGeneratorOne table{    border-collapse: collapse;        border-spacing: 0;width:100%;height:100%;margin:0px;padding:0px;}" _
            & ".CSSTableGeneratorOne tr:last-child td:last-child {-moz-border-radius-bottomright:0px;-webkit-border-bottom-right-radius:0px;border-bottom-right-radius:0px;}" _
            & ".CSSTableGeneratorOne table tr:first-child td:first-child {-moz-border-radius-topleft:0px;-webkit-border-top-left-radius:0px;border-top-left-radius:0px;}" _
            & ".CSSTableGeneratorOne table tr:first-child td:last-child {-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;}" _
            & ".CSSTableGeneratorOne tr:last-child td:first-child{-moz-border-radius-bottomleft:0px;-webkit-border-bottom-left-radius:0px;border-bottom-left-radius:0px;}" _
            & ".CSSTableGeneratorOne tr:hover td{background-color:#ffffff;}" _
            & ".CSSTableGeneratorOne td{vertical-align:middle;background-color:#c7eded;border:1px solid #000000;border-width:0px 1px 1px 0px;text-align:left;padding:11px;font-size:11px;font-family:Arial;font-weight:bold;color:#000000;}" _
            & ".CSSTableGeneratorOne tr:last-child td{border-width:0px 1px 0px 0px;}" _
            & ".CSSTableGeneratorOne tr td:last-child{border-width:0px 0px 1px 0px;}" _
            & ".CSSTableGeneratorOne tr:last-child td:last-child{border-width:0px 0px 0px 0px;}" _
            & ".CSSTableGeneratorOne tr:first-child td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;border:0px solid #000000;text-align:left;border-width:0px 0px 1px 1px;font-size:12px;font-family:Arial;font-weight:bold;color:#ffffff;}" _
            & ".CSSTableGeneratorOne tr:first-child:hover td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;}" _
            & ".CSSTableGeneratorOne tr:first-child td:first-child{border-width:0px 0px 1px 0px;}" _
            & ".CSSTableGeneratorOne tr:first-child td:last-child{border-width:0px 0px 1px 1px;} " _
            & ".CSSTableGeneratorTwo {margin:0px;padding:0px;width:100%;border:1px solid #000000;" _
            & "    -moz-border-radius-bottomleft:0px;-webkit-border-bottom-left-radius:0px;border-bottom-left-radius:0px;-moz-border-radius-bottomright:0px;-webkit-border-bottom-right-radius:0px;border-bottom-right-radius:0px;-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;-moz-border-radius-topleft:0px;-webkit-border-top-left-radius:0px;border-top-left-radius:0px;}" _
            & ".CSSTableGeneratorTwo table{    border-collapse: collapse;        border-spacing: 0;width:100%;height:100%;margin:0px;padding:0px;}" _
            & ".CSSTableGeneratorTwo tr:last-child td:last-child {-moz-border-radius-bottomright:0px;-webkit-border-bottom-right-radius:0px;border-bottom-right-radius:0px;}" _
            & ".CSSTableGeneratorTwo table tr:first-child td:first-child {-moz-border-radius-topleft:0px;-webkit-border-top-left-radius:0px;border-top-left-radius:0px;}" _
            & ".CSSTableGeneratorTwo table tr:first-child td:last-child {-moz-border-radius-topright:0px;-webkit-border-top-right-radius:0px;border-top-right-radius:0px;}" _
            & ".CSSTableGeneratorTwo tr:last-child td:first-child{-moz-border-radius-bottomleft:0px;-webkit-border-bottom-left-radius:0px;border-bottom-left-radius:0px;}" _
            & ".CSSTableGeneratorTwo tr:hover td{background-color:#ffffff;}" _
            & ".CSSTableGeneratorTwo td{vertical-align:middle;background-color:#c7eded;border:1px solid #000000;border-width:0px 1px 1px 0px;text-align:left;padding:11px;font-size:11px;font-family:Arial;font-weight:bold;color:#000000;}" _
            & ".CSSTableGeneratorTwo tr:last-child td{border-width:0px 1px 0px 0px;}" _
            & ".CSSTableGeneratorTwo tr td:last-child{border-width:0px 0px 1px 0px;}" _
            & ".CSSTableGeneratorTwo tr:last-child td:last-child{border-width:0px 0px 0px 0px;}" _
            & ".CSSTableGeneratorTwo tr:first-child td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;border:0px solid #000000;text-align:left;border-width:0px 0px 1px 1px;font-size:12px;font-family:Arial;font-weight:bold;color:#ffffff;}" _
            & ".CSSTableGeneratorTwo tr:first-child:hover td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;}" _
            & ".CSSTableGeneratorTwo tr:first-child td:first-child{border-width:0px 0px 1px 0px;}" _
            & ".CSSTableGeneratorTwo tr:first-child td:last-child{border-width:0px 0px 1px 1px;} " _
            & ".CSSTableGeneratorTwo tr:last-child td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;border:0px solid #000000;text-align:left;border-width:0px 0px 1px 1px;font-size:12px;font-family:Arial;font-weight:bold;color:#ffffff;}" _
            & ".CSSTableGeneratorTwo tr:last-child:hover td{background:-o-linear-gradient(bottom, #019b9b 5%, #016464 100%);background:-webkit-gradient( linear, left top, left bottom, color-stop(0.05, #019b9b), color-stop(1, #016464) );background:-moz-linear-gradient( center top, #019b9b 5%, #016464 100% );filter:progid:DXImageTransform.Microsoft.gradient(startColorstr='#019b9b', endColorstr='#016464');background: -o-linear-gradient(top,#019b9b,016464);background-color:#019b9b;}" _
            & ".CSSTableGeneratorTwo tr:last-child td:first-child{border-width:0px 0px 1px 0px;}" _
            & ".CSSTableGeneratorTwo tr:last-child td:last-child{border-width:0px 0px 1px 1px;} </style>"
        ''' <summary>
        ''' Shared fields are initialised in textual order, so Styles must stay declared above this
        ''' field. If it were moved below, Styles would still be Nothing here, it would concatenate
        ''' as an empty string, and the page would have no table styling.
        ''' </summary>
        Public Shared HTML_Start As String = "<!DOCTYPE HTML><html><head><meta http-equiv='content-type' " _
    & "content='text/html' /><meta name='author' " _
    & "content='Dana Reyes' />" _
    & "<title>Perfect Premium Calculator</title>" _
    & Styles _
    & "</head><body>"

        ''' <summary>
        ''' Closes the body and html elements that HTML_Start opens. The chart appends it last,
        ''' after its own table and div have been closed.
        ''' </summary>
        Public Shared HTML_End As String = "<br></body></html>"

        ''' <summary>
        ''' Returns a whole HTML document with one row per policy year and a final Total row. Year
        ''' is only the label of the first row. Prem is the per-year premium, which is charged only
        ''' while the year index is below ppt. plan and term select the commission percentage.
        ''' </summary>
        Public Shared Function AgentCommissionChart(ByVal plan As Integer, ByVal term As Integer, ByVal ppt As Integer, ByVal Year As Integer, ByVal Prem As Integer) As String
            ' The column order here must match the seven cells that each data row and the Total
            ' row append below.
            Dim HTMLM As String = HTML_Start & "<h3 align='center'>Commission Flow Summary</h3>" & "<div class='CSSTableGeneratorTwo' >" & "<table >" & "<tr><td>Year</td><td>Premium</td><td>Service Tax</td><td>Base Premium</td><td>Commission</td><td>Bonus</td><td>Total Commission</td></tr>"
            ' Collects the data rows and the Total row. It is joined to HTMLM only after the loop,
            ' so the header row always comes first.
            Dim x As String = ""

            Dim Year1 As Integer = 0
            Dim Incoming As Integer = Year
            ' The copies plan1, term1 and ppt1 are what AgentCommission receives, but the bonus
            ' and tax checks below test the parameter plan directly. Both hold the same value.
            Dim plan1 As Integer = plan
            Dim term1 As Integer = term
            Dim ppt1 As Integer = ppt
            Dim Prem1 As Integer = Prem
            ' The totals are summed from the same rounded integers that are printed, so the Total
            ' row always equals the column sums shown above it.
            Dim Total_Incoming As Integer = 0
            Dim Total_Tax As Integer = 0
            Dim Total_Base_Prem As Integer = 0
            Dim Total_Commission As Integer = 0
            Dim Total_Bonus As Integer = 0
            Dim Total_TotalCommission As Integer = 0
            ' Year1 is a zero-based index and the loop runs term times. A term of zero or less
            ' produces no data rows and a Total row of zeros.
            While Year1 < term1
                ' Prem1 is never restored, so once the index reaches ppt every later year has zero
                ' premium, tax and commission. For example, term 15 and ppt 10 give ten charged
                ' rows followed by five rows of zeros. A ppt of zero or less zeroes every row.
                If ppt1 <= Year1 Then
                    Prem1 = 0
                End If
                ' AgentCommission expects a one-based year, so the first pass asks for year 1.
                Dim PercentAgentComm As Double = AgentCommission(plan1, term1, ppt1, Year1 + 1)
                ' The percentage is applied to the net premium, then rounded and truncated to an
                ' integer. For example, a premium of 10000 at 25 gives 2500. Math.Round uses
                ' banker's rounding, so 12.5 becomes 12.
                Dim AgentComm As Integer = Fix(Math.Round(Prem1 * PercentAgentComm / 100))
                Dim ProductiBonus As Integer = 0
                ' Only the plans listed here earn a bonus, and only in the first pass. All other
                ' plans show 0 in the Bonus column for every year.
                If plan = 814 Or plan = 815 Or plan = 820 Or plan = 821 _
                    Or plan = 822 Or plan = 823 Or plan = 827 Or plan = 830 _
                    Or plan = 832 Or plan = 833 Or plan = 835 Or plan = 836 Or plan = 838 Or plan = 841 Or plan = 847 Then
                    If Year1 = 0 Then
                        ' The bonus is 40% of the first-year commission, using integer division,
                        ' which truncates. A commission of 2500 gives 1000, and 2501 gives 100040
                        ' \ 100 = 1000.
                        ProductiBonus = (AgentComm * 40) \ 100
                    End If
                End If
                Dim Tax As Integer = 0
                ' The first year uses the Only_FirstYear_Tax rate and every later year uses
                ' Only_RestYear_Tax. The result is rounded the same way as the commission.
                If Year1 = 0 Then
                    Tax = Fix(Math.Round(Prem1 * Only_FirstYear_Tax))
                Else
                    Tax = Fix(Math.Round(Prem1 * Only_RestYear_Tax))
                End If
                ' For plans 822 and 823 this replaces whichever tax was just computed, so those
                ' plans use the Only_FiserYear_Tax822 rate in every year, including the first.
                Select Case plan
                    Case 822, 823
                        Tax = Fix(Math.Round(Prem1 * Only_FiserYear_Tax822))
                End Select
                ' For these plans only the first row carries a premium. From the second pass
                ' onward every figure is forced to zero, and because Prem1 stays zero the later
                ' rows remain zero as well.
                If plan = 816 Or plan = 817 Or plan = 826 Or plan = 831 Then
                    If Year1 >= 1 Then
                        Tax = 0 : Prem1 = 0 : AgentComm = 0 : ProductiBonus = 0
                    End If
                End If
                ' The + binds tighter than &, so Incoming + Year1 is added as numbers before the
                ' result is joined as text. For example, Incoming 100 in the third pass prints
                ' 102. The Premium column shows tax plus net premium, and the Base Premium column
                ' shows the net premium.
                x = x & "<tr><td>" & Incoming + Year1 & "</td><td>" & IC(Convert.ToString(Tax + Prem1)) & "</td><td>" & IC(Convert.ToString(Tax)) & "</td><td>" & IC(Convert.ToString(Prem1)) & "</td><td>" & IC(Convert.ToString(AgentComm)) & "</td><td>" & IC(Convert.ToString(ProductiBonus)) & "</td><td>" & IC(Convert.ToString(AgentComm + ProductiBonus)) & "</td></tr>"
                ' Total_Incoming sums the gross figure, so the Total row satisfies Premium =
                ' Service Tax + Base Premium.
                Total_Incoming = Total_Incoming + (Tax + Prem1)
                Total_Tax = Total_Tax + Tax
                Total_Base_Prem = Total_Base_Prem + Prem1
                Total_Commission = Total_Commission + AgentComm
                Total_Bonus = Total_Bonus + ProductiBonus
                Total_TotalCommission = Total_TotalCommission + (AgentComm + ProductiBonus)
                Year1 = Year1 + 1
            End While
            ' This row is always the last row in the table, so the CSSTableGeneratorTwo last-row
            ' rules give it the header styling.
            x = x & "<tr>" _
                & "<td>" & "Total" & "</td>" _
                & "<td>" & IC(Convert.ToString(Total_Incoming)) & "</td>" _
                & "<td>" & IC(Convert.ToString(Total_Tax)) & "</td>" _
                & "<td>" & IC(Convert.ToString(Total_Base_Prem)) & "</td>" _
                & "<td>" & IC(Convert.ToString(Total_Commission)) & "</td>" _
                & "<td>" & IC(Convert.ToString(Total_Bonus)) & "</td>" _
                & "<td>" & IC(Convert.ToString(Total_TotalCommission)) & "</td>" _
                & "</tr>"
            ' The trailing line breaks only add blank space below the table before HTML_End.
            x = x & "</table>" & "</div>" & "<br/><br/><br/><br/><br/><br/><br/><br/><br/><br/><br/><br/><br/><br/><br/><br/>"
            HTMLM = HTMLM & x & HTML_End
            Return HTMLM
        End Function
        ''' <summary>
        ''' Runs the same year loop as AgentCommissionChart but returns numbers instead of HTML. The
        ''' bonus plan list here is the same as the chart's. If term is zero or less, every element
        ''' is zero.
        ''' </summary>
        Public Shared Function AgentCommissionMSG(ByVal plan As Integer, ByVal term As Integer, ByVal ppt As Integer, ByVal Year As Integer, ByVal Prem As Integer) As Integer()
            ' Every variable in this list is an Integer, matching the separate declarations in
            ' AgentCommissionChart, so the rounding and truncation give the same results as the
            ' chart.
            Dim Year1, Incoming, plan1, term1, ppt1, Prem1, Total_Incoming, Total_Tax, Total_Base_Prem, Total_Commission, Total_Bonus, Total_TotalCommission As Integer
            Year1 = 0
            Incoming = Year
            plan1 = plan
            term1 = term
            ppt1 = ppt
            Prem1 = Prem
            Total_Incoming = 0
            Total_Tax = 0
            Total_Base_Prem = 0
            Total_Commission = 0
            Total_Bonus = 0
            Total_TotalCommission = 0
            ' These keep the commission, without bonus, from individual loop passes. A pass that
            ' never runs leaves its value at 0.
            Dim Year1_TotalCommission As Integer = 0
            Dim Year2_TotalCommission As Integer = 0
            Dim Year3_TotalCommission As Integer = 0

            While Year1 < term1
                ' As in the chart, Prem1 stays zero from the pass where the index reaches ppt, so
                ' later commissions are zero.
                If ppt1 <= Year1 Then
                    Prem1 = 0
                End If
                Dim PercentAgentComm As Double = AgentCommission(plan1, term1, ppt1, Year1 + 1)
                Dim AgentComm As Integer = Fix(Math.Round(Prem1 * PercentAgentComm / 100))
                Dim ProductiBonus As Integer = 0
                If plan = 814 Or plan = 815 _
                    Or plan = 820 Or plan = 821 Or plan = 822 Or plan = 823 _
                    Or plan = 827 Or plan = 830 Or plan = 832 Or plan = 833 Or plan = 835 _
                    Or plan = 836 Or plan = 838 Or plan = 841 Or plan = 847 Then
                    If Year1 = 0 Then
                        ProductiBonus = (AgentComm * 40) \ 100
                    End If
                End If
                Dim Tax As Integer = 0
                If Year1 = 0 Then
                    Tax = Fix(Math.Round(Prem1 * Only_FirstYear_Tax))
                Else
                    Tax = Fix(Math.Round(Prem1 * Only_RestYear_Tax))
                End If
                Select Case plan
                    Case 822, 823
                        Tax = Fix(Math.Round(Prem1 * Only_FiserYear_Tax822))
                End Select
                ' This zeroing happens before the per-year commissions are captured, so for these
                ' plans the values taken from the second and fourth passes are 0.
                If plan = 816 Or plan = 817 Or plan = 826 Or plan = 831 Then
                    If Year1 >= 1 Then
                        Tax = 0 : Prem1 = 0 : AgentComm = 0 : ProductiBonus = 0
                    End If
                End If
                ' Year1 is zero-based here, so this keeps the commission of the first policy year.
                If Year1 = 0 Then
                    Year1_TotalCommission = AgentComm
                End If
                If Year1 = 1 Then
                    Year2_TotalCommission = AgentComm
                End If
                ' This test uses index 3, which is the fourth pass, so msg(2) holds the commission
                ' of the fourth policy year. A term below 4 leaves it at 0.
                If Year1 = 3 Then
                    Year3_TotalCommission = AgentComm
                End If
                Total_Incoming = Total_Incoming + (Tax + Prem1)
                Total_Tax = Total_Tax + Tax
                Total_Base_Prem = Total_Base_Prem + Prem1
                Total_Commission = Total_Commission + AgentComm
                Total_Bonus = Total_Bonus + ProductiBonus
                Total_TotalCommission = Total_TotalCommission + (AgentComm + ProductiBonus)
                Year1 = Year1 + 1
            End While
            ' Dim msg(4) declares upper bound 4, giving five elements: msg(0) to msg(4).
            Dim msg(4) As Integer
            msg(0) = Year1_TotalCommission
            msg(1) = Year2_TotalCommission
            msg(2) = Year3_TotalCommission
            ' Only the first pass can add a bonus, so this total equals the first-year bonus, or 0
            ' for plans outside the bonus list.
            msg(3) = Total_Bonus
            ' This matches the Total Commission figure in the chart's Total row for the same
            ' arguments.
            msg(4) = Total_TotalCommission
            Return msg
        End Function
        ''' <summary>
        ''' Returns a commission percentage for a plan, term, ppt and one-based policy year. Every
        ''' If is evaluated in order, and a later match overwrites an earlier one, so the last
        ''' matching rule wins. Any plan, term or ppt that no rule matches returns 0. A Year of 0 or
        ''' less falls into the Year &lt;= 1 rules.
        ''' </summary>
        Public Shared Function AgentCommission(ByVal plan As Integer, ByVal term As Integer, ByVal ppt As Integer, ByVal Year As Integer) As Double
            Dim PercentAgentComm As Double = 0
            ' For plan 814 the rate depends on the term. A term below 12 matches none of the 814
            ' rules, so it returns 0 for every year.
            If plan = 814 AndAlso term >= 12 AndAlso term <= 14 AndAlso Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 814 AndAlso term >= 12 AndAlso term <= 14 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 814 AndAlso term >= 12 AndAlso term <= 14 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            ' Terms of 15 or more raise only the first-year rate, from 20 to 25. Years 2 and 3
            ' stay at 7.5 and later years at 5.
            If plan = 814 AndAlso term >= 15 AndAlso Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 814 AndAlso term >= 15 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 814 AndAlso term >= 15 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 835 AndAlso Year <= 1 Then
                PercentAgentComm = 5
            End If
            If plan = 835 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 3.5
            End If
            If plan = 835 AndAlso Year > 3 Then
                PercentAgentComm = 2.5
            End If
            ' These three rules apply to plan 847 for any term. The term = 20 rules that follow
            ' overwrite them, so term 20 gets 25 in year 1 instead of 20, and every other term
            ' keeps 20.
            If plan = 847 AndAlso Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 847 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 847 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 847 AndAlso term = 20 AndAlso Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 847 AndAlso term = 20 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 847 AndAlso term = 20 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            ' For terms 8 and 9 the rate is 5 from year 2 onward, because both later-year rules
            ' give the same value. Terms below 8 return 0.
            If plan = 834 AndAlso term >= 8 AndAlso term <= 9 AndAlso Year <= 1 Then
                PercentAgentComm = 10
            End If
            If plan = 834 AndAlso term >= 8 AndAlso term <= 9 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 5
            End If
            If plan = 834 AndAlso term >= 8 AndAlso term <= 9 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 834 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 834 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 834 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 834 AndAlso term >= 15 AndAlso Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 834 AndAlso term >= 15 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 834 AndAlso term >= 15 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            ' Plans 815, 820, 821 and 830 ignore term and ppt and depend only on the year.
            If plan = 815 AndAlso Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 815 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 815 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 830 AndAlso Year <= 1 Then
                PercentAgentComm = 10
            End If
            If plan = 830 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 5
            End If
            If plan = 830 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 832 AndAlso Year <= 1 Then
                ' Both tests run, but they are mutually exclusive, so exactly one of them sets the
                ' first-year rate.
                If term < 15 Then PercentAgentComm = 20
                If term >= 15 Then PercentAgentComm = 25
            End If
            If plan = 832 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 832 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 833 AndAlso Year <= 1 Then
                If term < 15 Then PercentAgentComm = 20
                If term >= 15 Then PercentAgentComm = 25
            End If
            If plan = 833 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 833 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            ' These plans get a flat 2 for every year, whatever the term or ppt.
            If plan = 816 Then
                PercentAgentComm = 2
            End If
            If plan = 826 Then
                PercentAgentComm = 2
            End If
            If plan = 831 Then
                PercentAgentComm = 2
            End If
            If plan = 817 Then
                PercentAgentComm = 2
            End If
            If plan = 189 Then
                PercentAgentComm = 2
            End If
            ' Plan 818 is keyed on ppt rather than term. ppt 1 gives 2 in every year, a larger ppt
            ' gives 7.5 in year 1 and 2 afterwards, and a ppt of 0 or less returns 0.
            If plan = 818 AndAlso ppt = 1 Then
                PercentAgentComm = 2
            End If
            If plan = 818 AndAlso ppt > 1 AndAlso Year <= 1 Then
                PercentAgentComm = 7.5
            End If
            If plan = 818 AndAlso ppt > 1 AndAlso Year > 1 Then
                PercentAgentComm = 2
            End If
            If plan = 821 AndAlso Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 821 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 821 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 820 AndAlso Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 820 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 820 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            ' Plans 822 and 823 share the same rates for terms 5 to 9. A term below 5 returns 0.
            If plan = 822 AndAlso term >= 5 AndAlso term <= 9 AndAlso Year <= 1 Then
                PercentAgentComm = 10
            End If
            If plan = 822 AndAlso term >= 5 AndAlso term <= 9 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 5
            End If
            If plan = 822 AndAlso term >= 5 AndAlso term <= 9 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 823 AndAlso term >= 5 AndAlso term <= 9 AndAlso Year <= 1 Then
                PercentAgentComm = 10
            End If
            If plan = 823 AndAlso term >= 5 AndAlso term <= 9 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 5
            End If
            If plan = 823 AndAlso term >= 5 AndAlso term <= 9 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            ' For terms 10 to 14, plan 822 gets 15 in year 1 while plan 823 gets 20. The
            ' later-year rates for 822 in this band are set further down, and they match those of
            ' 823.
            If plan = 822 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year <= 1 Then
                PercentAgentComm = 15
            End If
            If plan = 823 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 823 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 823 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 823 AndAlso term >= 15 AndAlso Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 823 AndAlso term >= 15 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 823 AndAlso term >= 15 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 822 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 822 AndAlso term >= 10 AndAlso term <= 14 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 822 AndAlso term >= 15 AndAlso Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 822 AndAlso term >= 15 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 822 AndAlso term >= 15 AndAlso Year > 3 Then
                PercentAgentComm = 5
            End If
            ' The first-year rate depends on whether the term is below 15. The later-year rules
            ' need a term of at least 10, so a term below 10 gives 15 in year 1 and 0 afterwards.
            ' For example, a premium of 10000 in year 1 with term 15 gives 1875.
            If plan = 827 AndAlso term < 15 AndAlso Year <= 1 Then
                PercentAgentComm = 15
            End If
            If plan = 827 AndAlso term >= 15 AndAlso Year <= 1 Then
                PercentAgentComm = 18.75
            End If
            If plan = 827 AndAlso term >= 10 AndAlso Year >= 2 AndAlso Year <= 3 Then
                PercentAgentComm = 5.5
            End If
            If plan = 827 AndAlso term >= 10 AndAlso Year > 3 Then
                PercentAgentComm = 3.75
            End If
            ' Plan 836 is keyed on ppt. A ppt below 10 matches none of these rules and returns 0.
            ' The non-short-circuit And gives the same result as AndAlso here because every
            ' operand is a plain comparison.
            If plan = 836 And ppt = 10 And Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 836 And ppt > 10 And Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 836 And ppt >= 10 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 836 And ppt >= 10 And Year > 3 Then
                PercentAgentComm = 5
            End If
            ' And and AndAlso have equal precedence and are both conjunctions here, so each
            ' condition is simply all of its comparisons being true.
            If plan = 838 And term >= 12 AndAlso term <= 14 And Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 838 And term >= 12 AndAlso term <= 14 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 838 And term >= 12 AndAlso term <= 14 And Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 838 And term >= 15 AndAlso term <= 25 And Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 838 And term >= 15 AndAlso term <= 25 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 838 And term >= 15 AndAlso term <= 25 And Year > 3 Then
                PercentAgentComm = 5
            End If
            ' Only terms 16 to 20 and 24 to 25 are covered for plan 841. Any other term, such as
            ' 22, returns 0.
            If plan = 841 And term >= 16 AndAlso term <= 20 And Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 841 And term >= 16 AndAlso term <= 20 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 841 And term >= 16 AndAlso term <= 20 And Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 841 And term >= 24 AndAlso term <= 25 And Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 841 And term >= 24 AndAlso term <= 25 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 841 And term >= 24 AndAlso term <= 25 And Year > 3 Then
                PercentAgentComm = 5
            End If
            ' Plans 843 and 844 share identical bands: terms 10 to 14, and terms 15 to 20. Terms
            ' outside both bands return 0.
            If plan = 843 And term >= 10 AndAlso term <= 14 And Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 843 And term >= 10 AndAlso term <= 14 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 843 And term >= 10 AndAlso term <= 14 And Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 843 And term >= 15 AndAlso term <= 20 And Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 843 And term >= 15 AndAlso term <= 20 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 843 And term >= 15 AndAlso term <= 20 And Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 844 And term >= 10 AndAlso term <= 14 And Year <= 1 Then
                PercentAgentComm = 20
            End If
            If plan = 844 And term >= 10 AndAlso term <= 14 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 844 And term >= 10 AndAlso term <= 14 And Year > 3 Then
                PercentAgentComm = 5
            End If
            If plan = 844 And term >= 15 AndAlso term <= 20 And Year <= 1 Then
                PercentAgentComm = 25
            End If
            If plan = 844 And term >= 15 AndAlso term <= 20 And Year >= 2 And Year <= 3 Then
                PercentAgentComm = 7.5
            End If
            If plan = 844 And term >= 15 AndAlso term <= 20 And Year > 3 Then
                PercentAgentComm = 5
            End If
            ' The value is a percentage, not a fraction. Callers divide by 100 after multiplying
            ' it by the premium.
            Return PercentAgentComm
        End Function
        ''' <summary>
        ''' Groups digits in the pattern used by the chart: the last three digits form one group and
        ''' the digits before them are grouped in pairs. The input is the text of an Integer, and a
        ''' leading minus sign counts toward the length.
        ''' </summary>
        Public Shared Function IC(ByVal a As String) As String
            Dim b As String = ""
            ' Strings of up to three characters need no separator and are returned unchanged.
            If a.Length = 0 Then b = a
            If a.Length = 1 Then b = a
            If a.Length = 2 Then b = a
            If a.Length = 3 Then b = a
            ' For example, "1234" becomes "1,234", and "-1234", which has length 5, becomes
            ' "-1,234".
            If a.Length = 4 Then b = a.Substring(0, 1) & "," & a.Substring(1, 3)
            If a.Length = 5 Then b = a.Substring(0, 2) & "," & a.Substring(2, 3)
            If a.Length = 6 Then b = a.Substring(0, 1) & "," & a.Substring(1, 2) & "," & a.Substring(3, 3)
            ' For example, "1234567" is split as 2 + 2 + 3 characters into "12,34,567".
            If a.Length = 7 Then b = a.Substring(0, 2) & "," & a.Substring(2, 2) & "," & a.Substring(4, 3)
            If a.Length = 8 Then b = a.Substring(0, 1) & "," & a.Substring(1, 2) & "," & a.Substring(3, 2) & "," & a.Substring(5, 3)
            If a.Length = 9 Then b = a.Substring(0, 2) & "," & a.Substring(2, 2) & "," & a.Substring(4, 2) & "," & a.Substring(6, 3)
            If a.Length = 10 Then b = a.Substring(0, 1) & "," & a.Substring(1, 2) & "," & a.Substring(3, 2) & "," & a.Substring(5, 2) & "," & a.Substring(7, 3)
            If a.Length = 11 Then b = a.Substring(0, 2) & "," & a.Substring(2, 2) & "," & a.Substring(4, 2) & "," & a.Substring(6, 2) & "," & a.Substring(8, 3)
            ' Twelve characters is the longest case handled. Int32 text has at most eleven
            ' characters including the sign, so every Integer passed in from the chart falls into
            ' one of these branches.
            If a.Length = 12 Then b = a.Substring(0, 1) & "," & a.Substring(1, 2) & "," & a.Substring(3, 2) & "," & a.Substring(5, 2) & "," & a.Substring(7, 2) & "," & a.Substring(9, 3)
            ' b starts empty, so a string longer than twelve characters would come back as an
            ' empty string.
            Return b
        End Function

    End Class

#End Region

End Module
