' Two shared lookup functions turn a three-character code into a Double rate: Plan820 accepts
' codes beginning "UP" and Plan821 codes beginning "ZU". Each function tests its argument against
' every code in turn with separate If blocks, writes the matching rate into B, and returns B once
' all the tests have run. Neither function declares B, and an input that matches no code gets no
' assignment, so the value returned is whatever B held beforehand. Within each table the rates
' rise as the third character moves from N to Z and then through the lowercase letters.
Partial Module CTPrate
    Partial Friend NotInheritable Class CTPRateTables
        ''' <summary>
        ''' Holds 38 codes, UPN through UPZ and then UPa through UPy. Every If below is evaluated
        ''' even after a match, so if two tests ever matched, the later assignment would stand.
        ''' </summary>
        Public Shared Function Plan820(ByVal A As String) As Double
            ' Rates climb slowly at first: UPN gives 77.6, and each following code adds 0.05 or
            ' 0.1, reaching 78.35 at UPZ.
            If A = "UPN" Then
                B = 77.6
            End If
            If A = "UPO" Then
                B = 77.65
            End If
            If A = "UPP" Then
                B = 77.75
            End If
            If A = "UPQ" Then
                B = 77.8
            End If
            If A = "UPR" Then
                B = 77.85
            End If
            If A = "UPS" Then
                B = 77.9
            End If
            If A = "UPT" Then
                B = 77.95
            End If
            If A = "UPU" Then
                B = 78
            End If
            If A = "UPV" Then
                B = 78.05
            End If
            If A = "UPW" Then
                B = 78.1
            End If
            If A = "UPX" Then
                B = 78.2
            End If
            If A = "UPY" Then
                B = 78.25
            End If
            If A = "UPZ" Then
                B = 78.35
            End If
            ' The lowercase run steepens: from UPZ at 78.35 to UPa at 78.45 is a step of 0.1, and
            ' the step has widened to 1.25 by UPx to UPy.
            If A = "UPa" Then
                B = 78.45
            End If
            If A = "UPb" Then
                B = 78.6
            End If
            If A = "UPc" Then
                B = 78.7
            End If
            If A = "UPd" Then
                B = 78.9
            End If
            If A = "UPe" Then
                B = 79.1
            End If
            If A = "UPf" Then
                B = 79.3
            End If
            If A = "UPg" Then
                B = 79.55
            End If
            If A = "UPh" Then
                B = 79.85
            End If
            If A = "UPi" Then
                B = 80.15
            End If
            If A = "UPj" Then
                B = 80.5
            End If
            If A = "UPk" Then
                B = 80.9
            End If
            If A = "UPl" Then
                B = 81.35
            End If
            If A = "UPm" Then
                B = 81.85
            End If
            If A = "UPn" Then
                B = 82.35
            End If
            If A = "UPo" Then
                B = 82.95
            End If
            If A = "UPp" Then
                B = 83.55
            End If
            If A = "UPq" Then
                B = 84.25
            End If
            If A = "UPr" Then
                B = 85
            End If
            If A = "UPs" Then
                B = 85.8
            End If
            If A = "UPt" Then
                B = 86.65
            End If
            If A = "UPu" Then
                B = 87.6
            End If
            If A = "UPv" Then
                B = 88.6
            End If
            If A = "UPw" Then
                B = 89.65
            End If
            If A = "UPx" Then
                B = 90.8
            End If
            If A = "UPy" Then
                B = 92.05
            End If
            ' Returns the last value written to B; for "UPy" that is 92.05, the highest rate in
            ' this table.
            Return B
        End Function
        ''' <summary>
        ''' Follows the same pattern as Plan820 with 33 codes, ZUN through ZUZ and then ZUa through
        ''' ZUt, over a lower range of rates from 59.5 to 70.15.
        ''' </summary>
        Public Shared Function Plan821(ByVal A As String) As Double
            If A = "ZUN" Then
                B = 59.5
            End If
            If A = "ZUO" Then
                B = 59.55
            End If
            If A = "ZUP" Then
                B = 59.65
            End If
            If A = "ZUQ" Then
                B = 59.7
            End If
            If A = "ZUR" Then
                B = 59.75
            End If
            If A = "ZUS" Then
                B = 59.85
            End If
            If A = "ZUT" Then
                B = 59.9
            End If
            If A = "ZUU" Then
                B = 60
            End If
            If A = "ZUV" Then
                B = 60.05
            End If
            If A = "ZUW" Then
                B = 60.15
            End If
            If A = "ZUX" Then
                B = 60.25
            End If
            If A = "ZUY" Then
                B = 60.35
            End If
            If A = "ZUZ" Then
                B = 60.5
            End If
            ' Past ZUZ at 60.5 the steps grow, from 0.15 at ZUa (60.65) to 1.0 between ZUs and
            ' ZUt.
            If A = "ZUa" Then
                B = 60.65
            End If
            If A = "ZUb" Then
                B = 60.8
            End If
            If A = "ZUc" Then
                B = 61
            End If
            If A = "ZUd" Then
                B = 61.2
            End If
            If A = "ZUe" Then
                B = 61.45
            End If
            If A = "ZUf" Then
                B = 61.75
            End If
            If A = "ZUg" Then
                B = 62.05
            End If
            If A = "ZUh" Then
                B = 62.4
            End If
            If A = "ZUi" Then
                B = 62.8
            End If
            If A = "ZUj" Then
                B = 63.2
            End If
            If A = "ZUk" Then
                B = 63.65
            End If
            If A = "ZUl" Then
                B = 64.15
            End If
            If A = "ZUm" Then
                B = 64.7
            End If
            If A = "ZUn" Then
                B = 65.3
            End If
            If A = "ZUo" Then
                B = 65.95
            End If
            If A = "ZUp" Then
                B = 66.65
            End If
            If A = "ZUq" Then
                B = 67.45
            End If
            If A = "ZUr" Then
                B = 68.25
            End If
            If A = "ZUs" Then
                B = 69.15
            End If
            If A = "ZUt" Then
                B = 70.15
            End If
            ' An input outside ZUN to ZUt, including a code with Plan820's UP prefix, sets nothing
            ' here and returns B as this call found it.
            Return B
        End Function
    End Class
End Module
