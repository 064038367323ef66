' Maps a three-character code to a fixed Double by testing it against hard-coded literals, with
' one If block per code. Two code families are covered, "PP" and "UU", and each has a third
' character that steps through a sequence. Within each family the value never decreases as that
' character advances. The match is written into B and B is returned, so the result depends on that
' variable as well as on the table.
Partial Module TPrates
    Partial Friend NotInheritable Class TPRateTables
        ''' <summary>
        ''' Codes are compared with the string = operator, and "PPS" and "PPs" map to different
        ''' values (79.3 versus 82.7). The table therefore relies on case-sensitive comparison,
        ''' which is Visual Basic's default Option Compare Binary. For example, Plan192("UUl") fails
        ''' every test except the one for "UUl" and returns 66.0.
        ''' </summary>
        Public Shared Function Plan192(ByVal A As String) As Double
            ' The blocks are separate If statements rather than ElseIf, so every comparison runs
            ' on each call. Each key appears once, so at most one assignment happens. Neighbouring
            ' keys can share a value: "PPS" and "PPT" both give 79.3.
            If A = "PPS" Then
                B = 79.3
            End If
            If A = "PPT" Then
                B = 79.3
            End If
            If A = "PPU" Then
                B = 79.35
            End If
            If A = "PPV" Then
                B = 79.35
            End If
            If A = "PPW" Then
                B = 79.35
            End If
            If A = "PPX" Then
                B = 79.4
            End If
            If A = "PPY" Then
                B = 79.4
            End If
            If A = "PPZ" Then
                B = 79.45
            End If
            If A = "PPa" Then
                B = 79.45
            End If
            If A = "PPb" Then
                B = 79.5
            End If
            If A = "PPc" Then
                B = 79.55
            End If
            If A = "PPd" Then
                B = 79.6
            End If
            If A = "PPe" Then
                B = 79.7
            End If
            If A = "PPf" Then
                B = 79.75
            End If
            If A = "PPg" Then
                B = 79.85
            End If
            If A = "PPh" Then
                B = 79.95
            End If
            If A = "PPi" Then
                B = 80.1
            End If
            If A = "PPj" Then
                B = 80.25
            End If
            If A = "PPk" Then
                B = 80.45
            End If

            ' From here the increments widen. Early PP steps are 0 or 0.05, while later ones reach
            ' several tenths, such as 0.3 from "PPo" (81.35) to "PPp" (81.65).
            If A = "PPl" Then
                B = 80.6
            End If
            If A = "PPm" Then
                B = 80.85
            End If
            If A = "PPn" Then
                B = 81.05
            End If
            If A = "PPo" Then
                B = 81.35
            End If
            If A = "PPp" Then
                B = 81.65
            End If
            If A = "PPq" Then
                B = 81.95
            End If
            If A = "PPr" Then
                B = 82.3
            End If
            If A = "PPs" Then
                B = 82.7
            End If
            If A = "PPt" Then
                B = 83.15
            End If
            If A = "PPu" Then
                B = 83.65
            End If
            If A = "PPv" Then
                B = 84.15
            End If
            If A = "PPw" Then
                B = 84.75
            End If
            If A = "PPx" Then
                B = 85.35
            End If
            If A = "PPy" Then
                B = 86.05
            End If
            If A = "PPz" Then
                B = 86.8
            End If

            ' After "PPz" the sequence continues with four non-ASCII third characters. These keys
            ' match only if the caller's string carries exactly those characters. The family tops
            ' out at 90.55 for "PPÁ".
            If A = "PPž" Then
                B = 87.6
            End If

            If A = "PPŸ" Then
                B = 88.5
            End If

            If A = "PPÀ" Then
                B = 89.45
            End If

            If A = "PPÁ" Then
                B = 90.55
            End If


            ' The UU family starts lower, at 63.8 for "UUS", and rises to 73.5 at "UUy", which is
            ' its last key.
            If A = "UUS" Then
                B = 63.8
            End If

            If A = "UUT" Then
                B = 63.85
            End If

            If A = "UUU" Then
                B = 63.9
            End If

            If A = "UUV" Then
                B = 63.9
            End If

            If A = "UUW" Then
                B = 63.95
            End If

            If A = "UUX" Then
                B = 64.0
            End If

            If A = "UUY" Then
                B = 64.05
            End If

            If A = "UUZ" Then
                B = 64.1
            End If

            If A = "UUa" Then
                B = 64.15
            End If

            If A = "UUb" Then
                B = 64.25
            End If

            If A = "UUc" Then
                B = 64.3
            End If

            If A = "UUd" Then
                B = 64.4
            End If

            If A = "UUe" Then
                B = 64.55
            End If

            If A = "UUf" Then
                B = 64.65
            End If

            If A = "UUg" Then
                B = 64.8
            End If

            If A = "UUh" Then
                B = 65.0
            End If

            If A = "UUi" Then
                B = 65.2
            End If

            If A = "UUj" Then
                B = 65.45
            End If

            If A = "UUk" Then
                B = 65.7
            End If

            If A = "UUl" Then
                B = 66.0
            End If

            If A = "UUm" Then
                B = 66.3
            End If

            If A = "UUn" Then
                B = 66.65
            End If

            If A = "UUo" Then
                B = 67.0
            End If

            If A = "UUp" Then
                B = 67.4
            End If

            If A = "UUq" Then
                B = 67.85
            End If

            If A = "UUr" Then
                B = 68.35
            End If

            If A = "UUs" Then
                B = 68.9
            End If

            If A = "UUt" Then
                B = 69.5
            End If

            If A = "UUu" Then
                B = 70.2
            End If

            If A = "UUv" Then
                B = 70.9
            End If

            If A = "UUw" Then
                B = 71.7
            End If

            If A = "UUx" Then
                B = 72.55
            End If

            If A = "UUy" Then
                B = 73.5
            End If
            ' Only a matching block changes B before it is returned, so a code outside both
            ' families leaves B as it was on entry.
            Return B
        End Function
    End Class
End Module
