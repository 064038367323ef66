Partial Module CTPrate
    Partial Class CTPRateTables
        ''' <summary>
        ''' Being Shared, it is called on the class with no instance, as
        ''' CTPRateTables.Plan830(code). No two lines test the same code, so at most one assignment
        ''' fires and the order of the If lines does not change the result. Input is matched whole,
        ''' so "MIS " with a trailing space or "MI" alone returns 0.
        ''' </summary>
        Public Shared Function Plan830(ByVal A As String) As Double
            ' B is a local that starts at 0, so a code with no entry returns 0. Nothing or an
            ' empty string matches no entry and falls through the same way.
            Dim B As Double = 0
            ' The = operator follows the Option Compare setting. Under Binary, the Visual Basic
            ' default, "MIZ" and "MIz" are separate codes with their own rates (111.35 and
            ' 118.95). Under Option Compare Text both inputs would match both lines, and the later
            ' line would win, so "MIZ" would return 118.95.
            If A = "MIS" Then B = 111.15
            If A = "QIS" Then B = 95.3
            If A = "VIS" Then B = 78.45
            If A = "MJS" Then B = 101.5
            If A = "QJS" Then B = 87.0
            If A = "VJS" Then B = 71.65

            If A = "MIT" Then B = 111.2
            If A = "QIT" Then B = 95.35
            If A = "VIT" Then B = 78.5
            If A = "MJT" Then B = 101.5
            If A = "QJT" Then B = 87.05
            If A = "VJT" Then B = 71.7

            If A = "MIU" Then B = 111.2
            If A = "QIU" Then B = 95.35
            If A = "VIU" Then B = 78.6
            If A = "MJU" Then B = 101.55
            If A = "QJU" Then B = 87.1
            If A = "VJU" Then B = 71.75

            If A = "MIV" Then B = 111.25
            If A = "QIV" Then B = 95.4
            If A = "VIV" Then B = 78.65
            If A = "MJV" Then B = 101.55
            If A = "QJV" Then B = 87.1
            If A = "VJV" Then B = 71.8

            If A = "MIW" Then B = 111.25
            If A = "QIW" Then B = 95.45
            If A = "VIW" Then B = 78.7
            If A = "MJW" Then B = 101.6
            If A = "QJW" Then B = 87.15
            If A = "VJW" Then B = 71.85

            ' Neighbouring upper-case bands often share a value in some columns, such as MJW, MJX
            ' and MJY at 101.6. A wrong band letter can therefore still return a correct-looking
            ' number.
            If A = "MIX" Then B = 111.3
            If A = "QIX" Then B = 95.45
            If A = "VIX" Then B = 78.75
            If A = "MJX" Then B = 101.6
            If A = "QJX" Then B = 87.15
            If A = "VJX" Then B = 71.9

            If A = "MIY" Then B = 111.3
            If A = "QIY" Then B = 95.5
            If A = "VIY" Then B = 78.8
            If A = "MJY" Then B = 101.6
            If A = "QJY" Then B = 87.2
            If A = "VJY" Then B = 72.0

            If A = "MIZ" Then B = 111.35
            If A = "QIZ" Then B = 95.55
            If A = "VIZ" Then B = 78.9
            If A = "MJZ" Then B = 101.65
            If A = "QJZ" Then B = 87.25
            If A = "VJZ" Then B = 72.05

            ' Lower case continues the same sequence after Z. MIZ and MIa are both 111.35, and MIb
            ' rises to 111.4, so a lower-case a is a later band than upper-case A, not an alias
            ' for it.
            If A = "MIa" Then B = 111.35
            If A = "QIa" Then B = 95.6
            If A = "VIa" Then B = 79.0
            If A = "MJa" Then B = 101.65
            If A = "QJa" Then B = 87.3
            If A = "VJa" Then B = 72.15

            If A = "MIb" Then B = 111.4
            If A = "QIb" Then B = 95.65
            If A = "VIb" Then B = 79.1
            If A = "MJb" Then B = 101.7
            If A = "QJb" Then B = 87.35
            If A = "VJb" Then B = 72.25

            If A = "MIc" Then B = 111.45
            If A = "QIc" Then B = 95.7
            If A = "VIc" Then B = 79.2
            If A = "MJc" Then B = 101.75
            If A = "QJc" Then B = 87.4
            If A = "VJc" Then B = 72.35

            If A = "MId" Then B = 111.5
            If A = "QId" Then B = 95.8
            If A = "VId" Then B = 79.35
            If A = "MJd" Then B = 101.8
            If A = "QJd" Then B = 87.5
            If A = "VJd" Then B = 72.5

            If A = "MIe" Then B = 111.55
            If A = "QIe" Then B = 95.9
            If A = "VIe" Then B = 79.55
            If A = "MJe" Then B = 101.85
            If A = "QJe" Then B = 87.6
            If A = "VJe" Then B = 72.65

            If A = "MIf" Then B = 111.6
            If A = "QIf" Then B = 96.0
            If A = "VIf" Then B = 79.75
            If A = "MJf" Then B = 101.9
            If A = "QJf" Then B = 87.7
            If A = "VJf" Then B = 72.85

            If A = "MIg" Then B = 111.7
            If A = "QIg" Then B = 96.15
            If A = "VIg" Then B = 80.0
            If A = "MJg" Then B = 102.0
            If A = "QJg" Then B = 87.8
            If A = "VJg" Then B = 73.05

            If A = "MIh" Then B = 111.8
            If A = "QIh" Then B = 96.3
            If A = "VIh" Then B = 80.25
            If A = "MJh" Then B = 102.1
            If A = "QJh" Then B = 87.95
            If A = "VJh" Then B = 73.3

            ' The steps between bands grow along the table. MI rises by 0.05 per band near the top
            ' (111.15 to 111.2) and by 0.1 here (111.8 to 111.9).
            If A = "MIi" Then B = 111.9
            If A = "QIi" Then B = 96.5
            If A = "VIi" Then B = 80.55
            If A = "MJi" Then B = 102.2
            If A = "QJi" Then B = 88.15
            If A = "VJi" Then B = 73.6

            If A = "MIj" Then B = 112.05
            If A = "QIj" Then B = 96.7
            If A = "VIj" Then B = 80.9
            If A = "MJj" Then B = 102.35
            If A = "QJj" Then B = 88.35
            If A = "VJj" Then B = 73.9

            If A = "MIk" Then B = 112.2
            If A = "QIk" Then B = 96.95
            If A = "VIk" Then B = 81.25
            If A = "MJk" Then B = 102.5
            If A = "QJk" Then B = 88.55
            If A = "VJk" Then B = 74.25

            If A = "MIl" Then B = 112.4
            If A = "QIl" Then B = 97.25
            If A = "VIl" Then B = 81.7
            If A = "MJl" Then B = 102.65
            If A = "QJl" Then B = 88.85
            If A = "VJl" Then B = 74.65

            If A = "MIm" Then B = 112.6
            If A = "QIm" Then B = 97.55
            If A = "VIm" Then B = 82.15
            If A = "MJm" Then B = 102.9
            If A = "QJm" Then B = 89.15
            If A = "VJm" Then B = 75.1

            If A = "MIn" Then B = 112.85
            If A = "QIn" Then B = 97.9
            If A = "VIn" Then B = 82.65
            If A = "MJn" Then B = 103.1
            If A = "QJn" Then B = 89.45
            If A = "VJn" Then B = 75.55

            If A = "MIo" Then B = 113.15
            If A = "QIo" Then B = 98.3
            If A = "VIo" Then B = 83.25
            If A = "MJo" Then B = 103.35
            If A = "QJo" Then B = 89.85
            If A = "VJo" Then B = 76.1

            If A = "MIp" Then B = 113.45
            If A = "QIp" Then B = 98.75
            If A = "VIp" Then B = 83.85
            If A = "MJp" Then B = 103.7
            If A = "QJp" Then B = 90.25
            If A = "VJp" Then B = 76.65

            If A = "MIq" Then B = 113.8
            If A = "QIq" Then B = 99.2
            If A = "VIq" Then B = 84.55
            If A = "MJq" Then B = 104.0
            If A = "QJq" Then B = 90.7
            If A = "VJq" Then B = 77.3

            If A = "MIr" Then B = 114.2
            If A = "QIr" Then B = 99.75
            If A = "VIr" Then B = 85.3
            If A = "MJr" Then B = 104.4
            If A = "QJr" Then B = 91.2
            If A = "VJr" Then B = 78.0

            If A = "MIs" Then B = 114.65
            If A = "QIs" Then B = 100.35
            If A = "VIs" Then B = 86.1
            If A = "MJs" Then B = 104.8
            If A = "QJs" Then B = 91.75
            If A = "VJs" Then B = 78.75

            If A = "MIt" Then B = 115.15
            If A = "QIt" Then B = 101.0
            If A = "VIt" Then B = 86.95
            If A = "MJt" Then B = 105.3
            If A = "QJt" Then B = 92.35
            If A = "VJt" Then B = 79.55

            ' By this point the steps are about half a unit per band, for example MIt 115.15 to
            ' MIu 115.65.
            If A = "MIu" Then B = 115.65
            If A = "QIu" Then B = 101.65
            If A = "VIu" Then B = 87.9
            If A = "MJu" Then B = 105.8
            If A = "QJu" Then B = 93.0
            If A = "VJu" Then B = 80.45

            If A = "MIv" Then B = 116.25
            If A = "QIv" Then B = 102.4
            If A = "VIv" Then B = 88.9
            If A = "MJv" Then B = 106.35
            If A = "QJv" Then B = 93.75
            If A = "VJv" Then B = 81.4

            If A = "MIw" Then B = 116.85
            If A = "QIw" Then B = 103.2
            If A = "VIw" Then B = 90.0
            If A = "MJw" Then B = 106.95
            If A = "QJw" Then B = 94.5
            If A = "VJw" Then B = 82.4

            If A = "MIx" Then B = 117.5
            If A = "QIx" Then B = 104.05
            If A = "VIx" Then B = 91.15
            If A = "MJx" Then B = 107.6
            If A = "QJx" Then B = 95.3
            If A = "VJx" Then B = 83.45

            If A = "MIy" Then B = 118.2
            If A = "QIy" Then B = 104.95
            If A = "VIy" Then B = 92.35
            If A = "MJy" Then B = 108.25
            If A = "QJy" Then B = 96.15
            If A = "VJy" Then B = 84.6

            If A = "MIz" Then B = 118.95
            If A = "QIz" Then B = 105.9
            If A = "VIz" Then B = 93.65
            If A = "MJz" Then B = 108.95
            If A = "QJz" Then B = 97.05
            If A = "VJz" Then B = 85.8

            ' Accented band characters are compared as exact characters, so the input must carry
            ' the same character, not a plain letter. "MIz" gives 118.95 while "MIž" gives 119.75,
            ' a step of 0.8.
            If A = "MIž" Then B = 119.75
            If A = "QIž" Then B = 106.95
            If A = "VIž" Then B = 95.0
            If A = "MJž" Then B = 109.7
            If A = "QJž" Then B = 98.0
            If A = "VJž" Then B = 87.1

            If A = "MIŸ" Then B = 120.55
            If A = "QIŸ" Then B = 108.0
            If A = "VIŸ" Then B = 96.45
            If A = "MJŸ" Then B = 110.5
            If A = "QJŸ" Then B = 99.0
            If A = "VJŸ" Then B = 88.45

            ' À is the last band that has all six rates. V rates end here at VIÀ 97.95 and VJÀ
            ' 89.85.
            If A = "MIÀ" Then B = 121.4
            If A = "QIÀ" Then B = 109.1
            If A = "VIÀ" Then B = 97.95
            If A = "MJÀ" Then B = 111.3
            If A = "QJÀ" Then B = 100.05
            If A = "VJÀ" Then B = 89.85

            ' From this band on there are no V entries, so any V code here returns 0.
            If A = "MIÁ" Then B = 122.3
            If A = "QIÁ" Then B = 110.3
            If A = "MJÁ" Then B = 112.2
            If A = "QJÁ" Then B = 101.2

            If A = "MIÂ" Then B = 123.25
            If A = "QIÂ" Then B = 111.6
            If A = "MJÂ" Then B = 113.1
            If A = "QJÂ" Then B = 102.4

            ' Ã is the last band with an MI rate (124.3), so "MIÄ" or any later MI code returns 0.
            If A = "MIÃ" Then B = 124.3
            If A = "QIÃ" Then B = 112.95
            If A = "MJÃ" Then B = 114.1
            If A = "QJÃ" Then B = 103.7

            ' From Ä on, the rows end at different bands. QI and QJ stop at Å (116.0 and 106.65),
            ' while MJ alone continues.
            If A = "QIÄ" Then B = 114.45
            If A = "MJÄ" Then B = 115.2
            If A = "QJÄ" Then B = 105.1
            If A = "QIÅ" Then B = 116.0
            If A = "MJÅ" Then B = 116.4
            If A = "QJÅ" Then B = 106.65
            ' Only MJ has Ç and È entries, so "QJÇ" returns 0 while "MJÇ" returns 117.7. É, at
            ' 120.65, is the final MJ value.
            If A = "MJÇ" Then B = 117.7
            If A = "MJÈ" Then B = 119.1
            If A = "MJÉ" Then B = 120.65

            ' No table value is 0, so a 0 result always means the code was not found. Each literal
            ' is stored as the nearest binary Double, so 111.15 is not held exactly. Sums of
            ' several rates, or exact equality checks against decimal amounts, can differ in the
            ' last digits.
            Return B

        End Function

    End Class

End Module
