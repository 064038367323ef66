Partial Module CTPrate
    Partial Class CTPRateTables
        ''' <summary>
        ''' Returns the fixed rate for a three-character code, or 0 when the code is not in the
        ''' table. Every listed rate lies between 394.15 and 889.85, so a result of 0 always means
        ''' the code was not found. Callers must check for 0 themselves, since no exception is
        ''' raised for an unknown code. An empty string also returns 0. Passing Nothing throws a
        ''' NullReferenceException at the first A.Equals call, before any lookup happens.
        ''' </summary>
        Public Shared Function TP853_0(ByVal A As String) As Double
            ' Starts at 0.0, so an unmatched code falls through to 0. The variable is nullable,
            ' but every path assigns a real number, so it is never Nothing by the time it is
            ' returned.
            Dim ctp As Double? = 0.0
            ' The table is a plain chain of If statements with no ElseIf or early Return. All 369
            ' comparisons run on every call, even after a match. The result does not depend on
            ' line order only because each code appears once. If a duplicate code is added, the
            ' later line silently wins. String.Equals(String) is an ordinal, case-sensitive
            ' comparison with no trimming. "KBI" gives 602.1, but "kbi" or " KBI" gives 0, so
            ' callers must pass the code exactly as written here. The first character runs from K
            ' to S, and the second character is always B. The third character runs through A–Z and
            ' then a–s, in that order. This block starts at I, so it has 18 uppercase plus 19
            ' lowercase entries, which makes 37.
            If A.Equals("KBI") Then ctp = 602.1
            If A.Equals("KBJ") Then ctp = 602.5
            If A.Equals("KBK") Then ctp = 603.8
            If A.Equals("KBL") Then ctp = 605.65
            If A.Equals("KBM") Then ctp = 607.8
            If A.Equals("KBN") Then ctp = 610.1
            If A.Equals("KBO") Then ctp = 612.4
            If A.Equals("KBP") Then ctp = 614.55
            If A.Equals("KBQ") Then ctp = 616.45
            If A.Equals("KBR") Then ctp = 618.05
            If A.Equals("KBS") Then ctp = 619.45
            If A.Equals("KBT") Then ctp = 620.6
            If A.Equals("KBU") Then ctp = 621.55
            If A.Equals("KBV") Then ctp = 622.35
            If A.Equals("KBW") Then ctp = 623.1
            If A.Equals("KBX") Then ctp = 623.9
            If A.Equals("KBY") Then ctp = 624.75
            If A.Equals("KBZ") Then ctp = 625.8
            If A.Equals("KBa") Then ctp = 627.0
            If A.Equals("KBb") Then ctp = 628.55
            If A.Equals("KBc") Then ctp = 630.45
            If A.Equals("KBd") Then ctp = 632.75
            If A.Equals("KBe") Then ctp = 635.55
            If A.Equals("KBf") Then ctp = 638.85
            If A.Equals("KBg") Then ctp = 642.85
            If A.Equals("KBh") Then ctp = 647.6
            If A.Equals("KBi") Then ctp = 653.2
            If A.Equals("KBj") Then ctp = 659.85
            If A.Equals("KBk") Then ctp = 667.7
            If A.Equals("KBl") Then ctp = 677.1
            If A.Equals("KBm") Then ctp = 688.25
            If A.Equals("KBn") Then ctp = 701.55
            If A.Equals("KBo") Then ctp = 717.45
            If A.Equals("KBp") Then ctp = 736.55
            If A.Equals("KBq") Then ctp = 759.4
            If A.Equals("KBr") Then ctp = 786.8
            If A.Equals("KBs") Then ctp = 819.65
            ' Each block for the next first letter starts its third character one letter earlier
            ' than the block before it. L starts at H and has 38 entries, and the S block starts
            ' at A and has 45. The total is 37 + 38 + … + 45 = 369. A new block or a new rate must
            ' follow this same third-character order, or it will not line up with its neighbours.
            If A.Equals("LBH") Then ctp = 566.95
            If A.Equals("LBI") Then ctp = 570.7
            If A.Equals("LBJ") Then ctp = 571.25
            If A.Equals("LBK") Then ctp = 572.55
            If A.Equals("LBL") Then ctp = 574.4
            If A.Equals("LBM") Then ctp = 576.55
            If A.Equals("LBN") Then ctp = 578.8
            If A.Equals("LBO") Then ctp = 581.0
            If A.Equals("LBP") Then ctp = 583.05
            If A.Equals("LBQ") Then ctp = 584.9
            If A.Equals("LBR") Then ctp = 586.5
            If A.Equals("LBS") Then ctp = 587.85
            If A.Equals("LBT") Then ctp = 589.0
            If A.Equals("LBU") Then ctp = 589.95
            If A.Equals("LBV") Then ctp = 590.85
            If A.Equals("LBW") Then ctp = 591.65
            If A.Equals("LBX") Then ctp = 592.55
            If A.Equals("LBY") Then ctp = 593.5
            If A.Equals("LBZ") Then ctp = 594.7
            If A.Equals("LBa") Then ctp = 596.1
            If A.Equals("LBb") Then ctp = 597.8
            If A.Equals("LBc") Then ctp = 599.95
            If A.Equals("LBd") Then ctp = 602.5
            If A.Equals("LBe") Then ctp = 605.6
            If A.Equals("LBf") Then ctp = 609.3
            If A.Equals("LBg") Then ctp = 613.7
            If A.Equals("LBh") Then ctp = 618.95
            If A.Equals("LBi") Then ctp = 625.2
            If A.Equals("LBj") Then ctp = 632.55
            If A.Equals("LBk") Then ctp = 641.35
            If A.Equals("LBl") Then ctp = 651.85
            If A.Equals("LBm") Then ctp = 664.4
            If A.Equals("LBn") Then ctp = 679.4
            If A.Equals("LBo") Then ctp = 697.35
            If A.Equals("LBp") Then ctp = 718.9
            If A.Equals("LBq") Then ctp = 744.8
            If A.Equals("LBr") Then ctp = 775.95
            If A.Equals("LBs") Then ctp = 813.6
            If A.Equals("MBG") Then ctp = 534.4
            If A.Equals("MBH") Then ctp = 537.65
            If A.Equals("MBI") Then ctp = 541.3
            If A.Equals("MBJ") Then ctp = 541.95
            If A.Equals("MBK") Then ctp = 543.25
            If A.Equals("MBL") Then ctp = 545.1
            If A.Equals("MBM") Then ctp = 547.15
            If A.Equals("MBN") Then ctp = 549.35
            If A.Equals("MBO") Then ctp = 551.5
            If A.Equals("MBP") Then ctp = 553.45
            If A.Equals("MBQ") Then ctp = 555.25
            If A.Equals("MBR") Then ctp = 556.8
            If A.Equals("MBS") Then ctp = 558.15
            If A.Equals("MBT") Then ctp = 559.3
            If A.Equals("MBU") Then ctp = 560.3
            If A.Equals("MBV") Then ctp = 561.2
            If A.Equals("MBW") Then ctp = 562.1
            If A.Equals("MBX") Then ctp = 563.1
            If A.Equals("MBY") Then ctp = 564.2
            If A.Equals("MBZ") Then ctp = 565.5
            If A.Equals("MBa") Then ctp = 567.1
            If A.Equals("MBb") Then ctp = 569.0
            If A.Equals("MBc") Then ctp = 571.35
            If A.Equals("MBd") Then ctp = 574.15
            If A.Equals("MBe") Then ctp = 577.55
            If A.Equals("MBf") Then ctp = 581.65
            If A.Equals("MBg") Then ctp = 586.5
            If A.Equals("MBh") Then ctp = 592.25
            If A.Equals("MBi") Then ctp = 599.15
            If A.Equals("MBj") Then ctp = 607.3
            If A.Equals("MBk") Then ctp = 617.1
            If A.Equals("MBl") Then ctp = 628.75
            If A.Equals("MBm") Then ctp = 642.7
            If A.Equals("MBn") Then ctp = 659.45
            If A.Equals("MBo") Then ctp = 679.5
            If A.Equals("MBp") Then ctp = 703.65
            If A.Equals("MBq") Then ctp = 732.75
            If A.Equals("MBr") Then ctp = 768.05
            If A.Equals("MBs") Then ctp = 811.0
            ' Within a block, the rates are not strictly increasing at the start of the
            ' third-character range. For example, NBF is 507.4 and NBG is 507.0, and SBA through
            ' SBG fall from 413.1 to 394.15 before rising again. Code that interpolates between
            ' entries, or assumes the lowest rate sits at the block's first entry, would get these
            ' wrong.
            If A.Equals("NBF") Then ctp = 507.4
            If A.Equals("NBG") Then ctp = 507.0
            If A.Equals("NBH") Then ctp = 510.2
            If A.Equals("NBI") Then ctp = 513.8
            If A.Equals("NBJ") Then ctp = 514.45
            If A.Equals("NBK") Then ctp = 515.75
            If A.Equals("NBL") Then ctp = 517.55
            If A.Equals("NBM") Then ctp = 519.55
            If A.Equals("NBN") Then ctp = 521.65
            If A.Equals("NBO") Then ctp = 523.7
            If A.Equals("NBP") Then ctp = 525.65
            If A.Equals("NBQ") Then ctp = 527.35
            If A.Equals("NBR") Then ctp = 528.9
            If A.Equals("NBS") Then ctp = 530.2
            If A.Equals("NBT") Then ctp = 531.35
            If A.Equals("NBU") Then ctp = 532.4
            If A.Equals("NBV") Then ctp = 533.35
            If A.Equals("NBW") Then ctp = 534.35
            If A.Equals("NBX") Then ctp = 535.45
            If A.Equals("NBY") Then ctp = 536.65
            If A.Equals("NBZ") Then ctp = 538.1
            If A.Equals("NBa") Then ctp = 539.9
            If A.Equals("NBb") Then ctp = 542.0
            If A.Equals("NBc") Then ctp = 544.55
            If A.Equals("NBd") Then ctp = 547.65
            If A.Equals("NBe") Then ctp = 551.35
            If A.Equals("NBf") Then ctp = 555.8
            If A.Equals("NBg") Then ctp = 561.1
            If A.Equals("NBh") Then ctp = 567.45
            If A.Equals("NBi") Then ctp = 575.0
            If A.Equals("NBj") Then ctp = 584.0
            If A.Equals("NBk") Then ctp = 594.75
            If A.Equals("NBl") Then ctp = 607.65
            If A.Equals("NBm") Then ctp = 623.05
            If A.Equals("NBn") Then ctp = 641.6
            If A.Equals("NBo") Then ctp = 663.85
            If A.Equals("NBp") Then ctp = 690.7
            If A.Equals("NBq") Then ctp = 723.3
            If A.Equals("NBr") Then ctp = 763.05
            If A.Equals("NBs") Then ctp = 811.95
            If A.Equals("OBE") Then ctp = 482.95
            If A.Equals("OBF") Then ctp = 481.65
            If A.Equals("OBG") Then ctp = 481.35
            If A.Equals("OBH") Then ctp = 484.5
            If A.Equals("OBI") Then ctp = 488.0
            If A.Equals("OBJ") Then ctp = 488.65
            If A.Equals("OBK") Then ctp = 489.95
            If A.Equals("OBL") Then ctp = 491.65
            If A.Equals("OBM") Then ctp = 493.6
            If A.Equals("OBN") Then ctp = 495.65
            If A.Equals("OBO") Then ctp = 497.6
            If A.Equals("OBP") Then ctp = 499.45
            If A.Equals("OBQ") Then ctp = 501.15
            If A.Equals("OBR") Then ctp = 502.65
            If A.Equals("OBS") Then ctp = 503.95
            If A.Equals("OBT") Then ctp = 505.15
            If A.Equals("OBU") Then ctp = 506.2
            If A.Equals("OBV") Then ctp = 507.25
            If A.Equals("OBW") Then ctp = 508.35
            If A.Equals("OBX") Then ctp = 509.5
            If A.Equals("OBY") Then ctp = 510.85
            If A.Equals("OBZ") Then ctp = 512.5
            If A.Equals("OBa") Then ctp = 514.4
            If A.Equals("OBb") Then ctp = 516.7
            If A.Equals("OBc") Then ctp = 519.5
            If A.Equals("OBd") Then ctp = 522.9
            If A.Equals("OBe") Then ctp = 526.9
            If A.Equals("OBf") Then ctp = 531.75
            If A.Equals("OBg") Then ctp = 537.5
            If A.Equals("OBh") Then ctp = 544.4
            If A.Equals("OBi") Then ctp = 552.65
            If A.Equals("OBj") Then ctp = 562.5
            If A.Equals("OBk") Then ctp = 574.3
            If A.Equals("OBl") Then ctp = 588.45
            If A.Equals("OBm") Then ctp = 605.4
            If A.Equals("OBn") Then ctp = 625.75
            If A.Equals("OBo") Then ctp = 650.3
            If A.Equals("OBp") Then ctp = 680.05
            If A.Equals("OBq") Then ctp = 716.35
            If A.Equals("OBr") Then ctp = 761.05
            If A.Equals("OBs") Then ctp = 816.9
            If A.Equals("PBD") Then ctp = 461.1
            If A.Equals("PBE") Then ctp = 458.75
            If A.Equals("PBF") Then ctp = 457.6
            If A.Equals("PBG") Then ctp = 457.4
            If A.Equals("PBH") Then ctp = 460.45
            If A.Equals("PBI") Then ctp = 463.8
            If A.Equals("PBJ") Then ctp = 464.45
            If A.Equals("PBK") Then ctp = 465.7
            If A.Equals("PBL") Then ctp = 467.35
            If A.Equals("PBM") Then ctp = 469.2
            If A.Equals("PBN") Then ctp = 471.2
            If A.Equals("PBO") Then ctp = 473.1
            If A.Equals("PBP") Then ctp = 474.9
            If A.Equals("PBQ") Then ctp = 476.55
            If A.Equals("PBR") Then ctp = 478.05
            If A.Equals("PBS") Then ctp = 479.35
            If A.Equals("PBT") Then ctp = 480.55
            If A.Equals("PBU") Then ctp = 481.65
            If A.Equals("PBV") Then ctp = 482.8
            If A.Equals("PBW") Then ctp = 483.95
            If A.Equals("PBX") Then ctp = 485.25
            If A.Equals("PBY") Then ctp = 486.7
            If A.Equals("PBZ") Then ctp = 488.45
            If A.Equals("PBa") Then ctp = 490.55
            If A.Equals("PBb") Then ctp = 493.1
            If A.Equals("PBc") Then ctp = 496.1
            If A.Equals("PBd") Then ctp = 499.75
            If A.Equals("PBe") Then ctp = 504.1
            If A.Equals("PBf") Then ctp = 509.35
            If A.Equals("PBg") Then ctp = 515.6
            If A.Equals("PBh") Then ctp = 523.1
            If A.Equals("PBi") Then ctp = 532.05
            If A.Equals("PBj") Then ctp = 542.8
            If A.Equals("PBk") Then ctp = 555.65
            If A.Equals("PBl") Then ctp = 571.05
            If A.Equals("PBm") Then ctp = 589.5
            If A.Equals("PBn") Then ctp = 611.75
            If A.Equals("PBo") Then ctp = 638.7
            If A.Equals("PBp") Then ctp = 671.55
            If A.Equals("PBq") Then ctp = 711.95
            If A.Equals("PBr") Then ctp = 762.3
            If A.Equals("PBs") Then ctp = 826.25
            If A.Equals("QBC") Then ctp = 442.0
            If A.Equals("QBD") Then ctp = 438.3
            If A.Equals("QBE") Then ctp = 436.1
            If A.Equals("QBF") Then ctp = 435.1
            If A.Equals("QBG") Then ctp = 434.9
            If A.Equals("QBH") Then ctp = 437.85
            If A.Equals("QBI") Then ctp = 441.1
            If A.Equals("QBJ") Then ctp = 441.75
            If A.Equals("QBK") Then ctp = 442.95
            If A.Equals("QBL") Then ctp = 444.55
            If A.Equals("QBM") Then ctp = 446.35
            If A.Equals("QBN") Then ctp = 448.25
            If A.Equals("QBO") Then ctp = 450.1
            If A.Equals("QBP") Then ctp = 451.85
            If A.Equals("QBQ") Then ctp = 453.5
            If A.Equals("QBR") Then ctp = 454.95
            If A.Equals("QBS") Then ctp = 456.25
            If A.Equals("QBT") Then ctp = 457.5
            If A.Equals("QBU") Then ctp = 458.65
            If A.Equals("QBV") Then ctp = 459.85
            If A.Equals("QBW") Then ctp = 461.1
            If A.Equals("QBX") Then ctp = 462.5
            If A.Equals("QBY") Then ctp = 464.1
            If A.Equals("QBZ") Then ctp = 466.0
            If A.Equals("QBa") Then ctp = 468.25
            If A.Equals("QBb") Then ctp = 471.0
            If A.Equals("QBc") Then ctp = 474.25
            If A.Equals("QBd") Then ctp = 478.2
            If A.Equals("QBe") Then ctp = 482.9
            If A.Equals("QBf") Then ctp = 488.55
            If A.Equals("QBg") Then ctp = 495.3
            If A.Equals("QBh") Then ctp = 503.4
            If A.Equals("QBi") Then ctp = 513.1
            If A.Equals("QBj") Then ctp = 524.75
            If A.Equals("QBk") Then ctp = 538.65
            If A.Equals("QBl") Then ctp = 555.3
            If A.Equals("QBm") Then ctp = 575.35
            If A.Equals("QBn") Then ctp = 599.6
            If A.Equals("QBo") Then ctp = 629.05
            If A.Equals("QBp") Then ctp = 665.2
            If A.Equals("QBq") Then ctp = 710.2
            If A.Equals("QBr") Then ctp = 767.1
            If A.Equals("QBs") Then ctp = 840.75
            If A.Equals("RBB") Then ctp = 425.85
            If A.Equals("RBC") Then ctp = 420.45
            If A.Equals("RBD") Then ctp = 417.0
            If A.Equals("RBE") Then ctp = 414.95
            If A.Equals("RBF") Then ctp = 414.0
            If A.Equals("RBG") Then ctp = 413.85
            If A.Equals("RBH") Then ctp = 416.7
            If A.Equals("RBI") Then ctp = 419.8
            If A.Equals("RBJ") Then ctp = 420.45
            If A.Equals("RBK") Then ctp = 421.6
            If A.Equals("RBL") Then ctp = 423.15
            If A.Equals("RBM") Then ctp = 424.9
            If A.Equals("RBN") Then ctp = 426.7
            If A.Equals("RBO") Then ctp = 428.55
            If A.Equals("RBP") Then ctp = 430.25
            If A.Equals("RBQ") Then ctp = 431.85
            If A.Equals("RBR") Then ctp = 433.3
            If A.Equals("RBS") Then ctp = 434.65
            If A.Equals("RBT") Then ctp = 435.9
            If A.Equals("RBU") Then ctp = 437.15
            If A.Equals("RBV") Then ctp = 438.4
            If A.Equals("RBW") Then ctp = 439.75
            If A.Equals("RBX") Then ctp = 441.25
            If A.Equals("RBY") Then ctp = 442.95
            If A.Equals("RBZ") Then ctp = 445.0
            If A.Equals("RBa") Then ctp = 447.45
            If A.Equals("RBb") Then ctp = 450.4
            If A.Equals("RBc") Then ctp = 453.9
            If A.Equals("RBd") Then ctp = 458.1
            If A.Equals("RBe") Then ctp = 463.2
            If A.Equals("RBf") Then ctp = 469.25
            If A.Equals("RBg") Then ctp = 476.55
            If A.Equals("RBh") Then ctp = 485.3
            If A.Equals("RBi") Then ctp = 495.75
            If A.Equals("RBj") Then ctp = 508.25
            If A.Equals("RBk") Then ctp = 523.2
            If A.Equals("RBl") Then ctp = 541.15
            If A.Equals("RBm") Then ctp = 562.85
            If A.Equals("RBn") Then ctp = 589.1
            If A.Equals("RBo") Then ctp = 621.3
            If A.Equals("RBp") Then ctp = 661.15
            If A.Equals("RBq") Then ctp = 711.3
            If A.Equals("RBr") Then ctp = 775.9
            If A.Equals("RBs") Then ctp = 861.45
            ' This block is the only one with entries for both uppercase and lowercase A through
            ' s. SBA gives 413.1 and SBa gives 428.05. Because the comparison is case-sensitive,
            ' any upper- or lower-casing of the code before the call would pick the wrong rate or
            ' miss the code entirely.
            If A.Equals("SBA") Then ctp = 413.1
            If A.Equals("SBB") Then ctp = 405.45
            If A.Equals("SBC") Then ctp = 400.3
            If A.Equals("SBD") Then ctp = 397.05
            If A.Equals("SBE") Then ctp = 395.15
            If A.Equals("SBF") Then ctp = 394.25
            If A.Equals("SBG") Then ctp = 394.15
            If A.Equals("SBH") Then ctp = 396.85
            If A.Equals("SBI") Then ctp = 399.85
            If A.Equals("SBJ") Then ctp = 400.45
            If A.Equals("SBK") Then ctp = 401.6
            If A.Equals("SBL") Then ctp = 403.1
            If A.Equals("SBM") Then ctp = 404.75
            If A.Equals("SBN") Then ctp = 406.55
            If A.Equals("SBO") Then ctp = 408.3
            If A.Equals("SBP") Then ctp = 410.0
            If A.Equals("SBQ") Then ctp = 411.6
            If A.Equals("SBR") Then ctp = 413.05
            If A.Equals("SBS") Then ctp = 414.4
            If A.Equals("SBT") Then ctp = 415.7
            If A.Equals("SBU") Then ctp = 417.0
            If A.Equals("SBV") Then ctp = 418.3
            If A.Equals("SBW") Then ctp = 419.75
            If A.Equals("SBX") Then ctp = 421.35
            If A.Equals("SBY") Then ctp = 423.2
            If A.Equals("SBZ") Then ctp = 425.4
            If A.Equals("SBa") Then ctp = 428.05
            If A.Equals("SBb") Then ctp = 431.15
            If A.Equals("SBc") Then ctp = 434.95
            If A.Equals("SBd") Then ctp = 439.45
            If A.Equals("SBe") Then ctp = 444.9
            If A.Equals("SBf") Then ctp = 451.45
            If A.Equals("SBg") Then ctp = 459.25
            If A.Equals("SBh") Then ctp = 468.6
            If A.Equals("SBi") Then ctp = 479.8
            If A.Equals("SBj") Then ctp = 493.15
            If A.Equals("SBk") Then ctp = 509.2
            If A.Equals("SBl") Then ctp = 528.5
            If A.Equals("SBm") Then ctp = 551.85
            If A.Equals("SBn") Then ctp = 580.3
            If A.Equals("SBo") Then ctp = 615.4
            If A.Equals("SBp") Then ctp = 659.35
            If A.Equals("SBq") Then ctp = 715.55
            If A.Equals("SBr") Then ctp = 789.4
            If A.Equals("SBs") Then ctp = 889.85
            ' The conversion from Double? to Double would throw only if ctp were Nothing, and that
            ' cannot happen here. The literals are binary doubles, so a value such as 602.1 is not
            ' held exactly. Sums or products built from it should be rounded to two decimals
            ' before display or comparison.
            Return CType(ctp, Double)
        End Function
    End Class
End Module
