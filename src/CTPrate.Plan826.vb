' Maps a three-letter code to a fixed Double rate through a chain of independent If tests, each
' assigning one constant to B, which is then returned. Codes run MBI through MBZ and then MBa
' through MBt, and the assigned values rise steadily along that sequence.
Partial Module CTPrate
    Partial Friend NotInheritable Class CTPRateTables

        Public Shared Function Plan826(ByVal A As String) As Double

            ' None of these tests uses ElseIf, so every test runs on each call; with distinct
            ' codes, at most one assignment happens. For example, A = "MBm" matches only its own
            ' test and returns 569.15.
            If A = "MBI" Then
                B = 493.55
            End If
            If A = "MBJ" Then
                B = 493.95
            End If
            If A = "MBK" Then
                B = 494.95
            End If
            If A = "MBL" Then
                B = 496.35
            End If
            If A = "MBM" Then
                B = 497.95
            End If
            If A = "MBN" Then
                B = 499.65
            End If
            If A = "MBO" Then
                B = 501.35
            End If
            If A = "MBP" Then
                B = 502.9
            End If
            If A = "MBQ" Then
                B = 504.3
            End If
            If A = "MBR" Then
                B = 505.5
            End If
            If A = "MBS" Then
                B = 506.55
            End If
            If A = "MBT" Then
                B = 507.45
            End If
            If A = "MBU" Then
                B = 508.2
            End If
            If A = "MBV" Then
                B = 508.95
            End If
            If A = "MBW" Then
                B = 509.65
            End If
            If A = "MBX" Then
                B = 510.35
            End If
            If A = "MBY" Then
                B = 511.2
            End If
            If A = "MBZ" Then
                B = 512.2
            End If
            ' The lowercase codes continue after MBZ. MBi and MBI differ only in case, so they
            ' return distinct values only under case-sensitive comparison, as with Option Compare
            ' Binary; a case-insensitive comparison would let both tests match, and the later
            ' value would win.
            If A = "MBa" Then
                B = 513.4
            End If
            If A = "MBb" Then
                B = 514.85
            End If
            If A = "MBc" Then
                B = 516.6
            End If
            If A = "MBd" Then
                B = 518.7
            End If
            If A = "MBe" Then
                B = 521.25
            End If
            If A = "MBf" Then
                B = 524.3
            End If
            If A = "MBg" Then
                B = 527.9
            End If
            If A = "MBh" Then
                B = 532.25
            End If
            If A = "MBi" Then
                B = 537.35
            End If
            If A = "MBj" Then
                B = 543.4
            End If
            If A = "MBk" Then
                B = 550.55
            End If
            If A = "MBl" Then
                B = 559.05
            End If
            If A = "MBm" Then
                B = 569.15
            End If
            If A = "MBn" Then
                B = 581.15
            End If
            If A = "MBo" Then
                B = 595.4
            End If
            If A = "MBp" Then
                B = 612.3
            End If
            If A = "MBq" Then
                B = 632.4
            End If
            If A = "MBr" Then
                B = 656.3
            End If
            If A = "MBs" Then
                B = 684.75
            End If
            ' Gaps between neighbouring values widen toward the end: MBI to MBJ adds 0.40, while
            ' MBs to MBt adds 34.10.
            If A = "MBt" Then
                B = 718.85
            End If

            ' This function assigns B only when A equals one of the listed codes and leaves it
            ' untouched for any other input.
            Return B
        End Function
    End Class
End Module
