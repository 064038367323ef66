' Maps a short text code to a fixed Double through one shared function holding a long chain of
' hard-coded equality tests, so it needs no instance, no setup and no particular order of calls.
' Codes come in groups of eleven that share their first two characters. Within a group, the third
' character walks through one ordered run of symbols, and the value rises along that run. From HB
' onward, each B-group with large values is followed by a doubled-letter group that covers the
' same third characters with much smaller values. Apart from its argument, the function touches
' only B, which it returns.
Partial Module CTPrate
    Partial Class CTPRateTables

#Region "850hv Pole Plan"
        ''' <summary>
        ''' Looks up A by exact string equality across 660 single-line tests and returns the literal
        ''' that the matching line stores in B. There is no ElseIf and no early exit, so every
        ''' comparison runs on every call, even after a hit. If the same key were ever listed twice,
        ''' the later line would decide the result. When A matches no key, no assignment here runs
        ''' and the returned value is whatever B already held. Nothing, an empty string, or a code
        ''' with extra spaces are all examples of input that match no key, because nothing is
        ''' trimmed or normalized.
        ''' </summary>
        Public Shared Function Plan818(ByVal A As String) As Double
            ' The FB run, y through Ç, holds the largest values in the table, 998.9 up to 999.95.
            ' Neighbouring steps are only 0.05 to 0.2; FBy to FBz, for instance, adds 0.05.
            If A = "FBy" Then B = 998.9
            If A = "FBz" Then B = 998.95
            If A = "FBž" Then B = 999.05
            If A = "FBŸ" Then B = 999.15
            If A = "FBÀ" Then B = 999.2
            If A = "FBÁ" Then B = 999.3
            If A = "FBÂ" Then B = 999.4
            If A = "FBÃ" Then B = 999.5
            If A = "FBÄ" Then B = 999.65
            If A = "FBÅ" Then B = 999.75
            ' FBÇ at 999.95 is the maximum any matched code returns. The minimum, at the end of
            ' the table, is jjU at 26.9, so every matched result lies between those two bounds.
            If A = "FBÇ" Then B = 999.95
            'GB letter and number
            If A = "GBx" Then B = 968.15
            ' GB, together with GBx above, covers x through Å, one symbol earlier at each end than
            ' FB, and like FB it stands without a doubled-letter partner. Its values start 998.9 −
            ' 968.15 = 30.75 below FB's start. The step between neighbours widens from 0.2 (GBx to
            ' GBy) to 0.35 (GBÄ to GBÅ).
            If A = "GBy" Then B = 968.35
            If A = "GBz" Then B = 968.55
            If A = "GBž" Then B = 968.8
            If A = "GBŸ" Then B = 969
            If A = "GBÀ" Then B = 969.25
            If A = "GBÁ" Then B = 969.5
            If A = "GBÂ" Then B = 969.8
            If A = "GBÃ" Then B = 970.05
            If A = "GBÄ" Then B = 970.4
            If A = "GBÅ" Then B = 970.75
            'HB letter and number
            If A = "HBw" Then B = 938.2
            ' HB slides the window down one more symbol, w through Ä, and returns 938.2 to 942.45.
            ' Here the start is 968.15 − 938.2 = 29.95 below GB's. Inside the group, steps widen
            ' from 0.3 between the first two codes to 0.6 between the last two.
            If A = "HBx" Then B = 938.5
            If A = "HBy" Then B = 938.85
            If A = "HBz" Then B = 939.2
            If A = "HBž" Then B = 939.6
            If A = "HBŸ" Then B = 940
            If A = "HBÀ" Then B = 940.4
            If A = "HBÁ" Then B = 940.85
            If A = "HBÂ" Then B = 941.3
            If A = "HBÃ" Then B = 941.85
            If A = "HBÄ" Then B = 942.45
            'HH letter and number
            If A = "HHw" Then B = 166.1
            ' HH is the first doubled-letter group and uses exactly HB's window, w through Ä, but
            ' its values are far smaller, 166.1 to 171.35. Steps grow from 0.4 to 0.7. Every later
            ' B-group is followed by a partner of this kind.
            If A = "HHx" Then B = 166.5
            If A = "HHy" Then B = 166.9
            If A = "HHz" Then B = 167.35
            If A = "HHž" Then B = 167.8
            If A = "HHŸ" Then B = 168.3
            If A = "HHÀ" Then B = 168.85
            If A = "HHÁ" Then B = 169.4
            If A = "HHÂ" Then B = 170
            If A = "HHÃ" Then B = 170.65
            If A = "HHÄ" Then B = 171.35
            'IB letter and number
            If A = "IBv" Then B = 908.9
            ' IB runs v through Ã. The group keeps eleven codes while its window slides, climbing
            ' from 908.9 at IBv to 914.9 at IBÃ. Neighbouring gaps are 0.45 at the start and 0.8
            ' at the end.
            If A = "IBw" Then B = 909.35
            If A = "IBx" Then B = 909.8
            If A = "IBy" Then B = 910.35
            If A = "IBz" Then B = 910.85
            If A = "IBž" Then B = 911.45
            If A = "IBŸ" Then B = 912.05
            If A = "IBÀ" Then B = 912.65
            If A = "IBÁ" Then B = 913.35
            If A = "IBÂ" Then B = 914.1
            If A = "IBÃ" Then B = 914.9
            'II letter and number
            If A = "IIv" Then B = 144.7
            ' II reuses IB's window, v through Ã, with values 144.7 to 150. IIx returns 145.5
            ' while IBx returns 909.8: the third character is shared and only the prefix selects
            ' the range.
            If A = "IIw" Then B = 145.1
            If A = "IIx" Then B = 145.5
            If A = "IIy" Then B = 145.95
            If A = "IIz" Then B = 146.4
            If A = "IIž" Then B = 146.9
            If A = "IIŸ" Then B = 147.45
            If A = "IIÀ" Then B = 148
            If A = "IIÁ" Then B = 148.6
            If A = "IIÂ" Then B = 149.25
            If A = "IIÃ" Then B = 150
            'JB letter and number
            If A = "JBu" Then B = 880.4
            ' JB, u through Â, returns 880.4 to 888.05, 908.9 − 880.4 = 28.5 below IB's start.
            If A = "JBv" Then B = 880.9
            If A = "JBw" Then B = 881.5
            If A = "JBx" Then B = 882.15
            If A = "JBy" Then B = 882.85
            If A = "JBz" Then B = 883.6
            If A = "JBž" Then B = 884.4
            If A = "JBŸ" Then B = 885.25
            If A = "JBÀ" Then B = 886.1
            If A = "JBÁ" Then B = 887.05
            If A = "JBÂ" Then B = 888.05
            'JJ letter and number
            If A = "JJu" Then B = 128.05
            ' JJ spans 128.05 to 133.25 for u through Â. Doubled groups fall more slowly than
            ' B-groups: 144.7 − 128.05 = 16.65 between the II and JJ starts, against 28.5 on the B
            ' side.
            If A = "JJv" Then B = 128.4
            If A = "JJw" Then B = 128.8
            If A = "JJx" Then B = 129.2
            If A = "JJy" Then B = 129.7
            If A = "JJz" Then B = 130.2
            If A = "JJž" Then B = 130.7
            If A = "JJŸ" Then B = 131.3
            If A = "JJÀ" Then B = 131.9
            If A = "JJÁ" Then B = 132.55
            If A = "JJÂ" Then B = 133.25
            'KB letter and number
            If A = "KBt" Then B = 852.55
            ' KB, t through Á, spreads over 861.95 − 852.55 = 9.4, against only 1.05 for FB.
            If A = "KBu" Then B = 853.2
            If A = "KBv" Then B = 853.9
            If A = "KBw" Then B = 854.7
            If A = "KBx" Then B = 855.55
            If A = "KBy" Then B = 856.5
            If A = "KBz" Then B = 857.45
            If A = "KBž" Then B = 858.45
            If A = "KBŸ" Then B = 859.55
            If A = "KBÀ" Then B = 860.7
            If A = "KBÁ" Then B = 861.95
            'KK letter and number
            If A = "KKt" Then B = 115.25
            If A = "KKu" Then B = 115.6
            If A = "KKv" Then B = 116
            If A = "KKw" Then B = 116.4
            If A = "KKx" Then B = 116.9
            If A = "KKy" Then B = 117.4
            If A = "KKz" Then B = 117.9
            If A = "KKž" Then B = 118.5
            If A = "KKŸ" Then B = 119.1
            If A = "KKÀ" Then B = 119.75
            If A = "KKÁ" Then B = 120.45
            'LB letter and number
            If A = "LBs" Then B = 825.4
            ' A code is found only if its third character lies inside its own group's window. LBs
            ' matches and returns 825.4, but LBÁ, whose symbol appears in KB, has no line here and
            ' leaves B untouched.
            If A = "LBt" Then B = 826.15
            If A = "LBu" Then B = 827
            If A = "LBv" Then B = 827.9
            If A = "LBw" Then B = 828.9
            If A = "LBx" Then B = 830
            If A = "LBy" Then B = 831.15
            If A = "LBz" Then B = 832.35
            If A = "LBž" Then B = 833.65
            If A = "LBŸ" Then B = 835.05
            If A = "LBÀ" Then B = 836.5
            'LL letter and number
            If A = "LLs" Then B = 104.15
            ' LL runs s through À, 104.15 to 109.25, just below KK's lowest value of 115.25.
            If A = "LLt" Then B = 104.5
            If A = "LLu" Then B = 104.85
            If A = "LLv" Then B = 105.3
            If A = "LLw" Then B = 105.75
            If A = "LLx" Then B = 106.2
            If A = "LLy" Then B = 106.75
            If A = "LLz" Then B = 107.3
            If A = "LLž" Then B = 107.9
            If A = "LLŸ" Then B = 108.55
            If A = "LLÀ" Then B = 109.25
            'MB letter and number
            If A = "MBr" Then B = 798.95
            If A = "MBs" Then B = 799.8
            If A = "MBt" Then B = 800.75
            If A = "MBu" Then B = 801.8
            If A = "MBv" Then B = 802.95
            If A = "MBw" Then B = 804.15
            If A = "MBx" Then B = 805.45
            If A = "MBy" Then B = 806.9
            If A = "MBz" Then B = 808.35
            If A = "MBž" Then B = 809.95
            If A = "MBŸ" Then B = 811.7
            'MM letter and number
            If A = "MMr" Then B = 94.9
            ' MM spans r through Ÿ, 94.9 to 99.85. Its gaps start at 0.3 (94.9 to 95.2) and grow
            ' to 0.7 (99.15 to 99.85).
            If A = "MMs" Then B = 95.2
            If A = "MMt" Then B = 95.55
            If A = "MMu" Then B = 95.95
            If A = "MMv" Then B = 96.4
            If A = "MMw" Then B = 96.85
            If A = "MMx" Then B = 97.4
            If A = "MMy" Then B = 97.95
            If A = "MMz" Then B = 98.55
            If A = "MMž" Then B = 99.15
            If A = "MMŸ" Then B = 99.85
            'NB letter and number
            If A = "NBq" Then B = 773.25
            If A = "NBr" Then B = 774.15
            If A = "NBs" Then B = 775.2
            If A = "NBt" Then B = 776.35
            If A = "NBu" Then B = 777.6
            If A = "NBv" Then B = 778.95
            If A = "NBw" Then B = 780.45
            If A = "NBx" Then B = 782
            If A = "NBy" Then B = 783.7
            If A = "NBz" Then B = 785.5
            If A = "NBž" Then B = 787.45
            'NN letter and number
            If A = "NNq" Then B = 87.05
            ' NN, q through ž, returns 87.05 to 91.85. NN and NB are the last groups whose windows
            ' include ž.
            If A = "NNr" Then B = 87.35
            If A = "NNs" Then B = 87.65
            If A = "NNt" Then B = 88.05
            If A = "NNu" Then B = 88.45
            If A = "NNv" Then B = 88.9
            If A = "NNw" Then B = 89.4
            If A = "NNx" Then B = 89.95
            If A = "NNy" Then B = 90.55
            If A = "NNz" Then B = 91.15
            If A = "NNž" Then B = 91.85
            'OB letter and number
            If A = "OBp" Then B = 748.2
            ' OB, p through z, is the first B-group made up only of plain letters. It returns
            ' 748.2 to 763.75.
            If A = "OBq" Then B = 749.2
            If A = "OBr" Then B = 750.3
            If A = "OBs" Then B = 751.5
            If A = "OBt" Then B = 752.9
            If A = "OBu" Then B = 754.4
            If A = "OBv" Then B = 756
            If A = "OBw" Then B = 757.75
            If A = "OBx" Then B = 759.6
            If A = "OBy" Then B = 761.6
            If A = "OBz" Then B = 763.75
            'OO letter and number
            If A = "OOp" Then B = 80.25
            ' OO returns 80.25 to 84.9 for p through z; OOs, for example, gives 81.2. An OO code
            ' whose third symbol falls outside p to z matches nothing.
            If A = "OOq" Then B = 80.55
            If A = "OOr" Then B = 80.85
            If A = "OOs" Then B = 81.2
            If A = "OOt" Then B = 81.6
            If A = "OOu" Then B = 82.05
            If A = "OOv" Then B = 82.55
            If A = "OOw" Then B = 83.05
            If A = "OOx" Then B = 83.65
            If A = "OOy" Then B = 84.25
            If A = "OOz" Then B = 84.9
            'PB letter and number
            If A = "PBo" Then B = 723.85
            If A = "PBp" Then B = 724.9
            If A = "PBq" Then B = 726.05
            If A = "PBr" Then B = 727.35
            If A = "PBs" Then B = 728.85
            If A = "PBt" Then B = 730.45
            If A = "PBu" Then B = 732.2
            If A = "PBv" Then B = 734.05
            If A = "PBw" Then B = 736.1
            If A = "PBx" Then B = 738.3
            If A = "PBy" Then B = 740.65
            'PP letter and number
            If A = "PPo" Then B = 74.4
            If A = "PPp" Then B = 74.65
            If A = "PPq" Then B = 74.95
            If A = "PPr" Then B = 75.3
            If A = "PPs" Then B = 75.65
            If A = "PPt" Then B = 76.1
            If A = "PPu" Then B = 76.55
            If A = "PPv" Then B = 77.05
            If A = "PPw" Then B = 77.6
            If A = "PPx" Then B = 78.2
            If A = "PPy" Then B = 78.85
            'QB letter and number
            If A = "QBn" Then B = 700.15
            ' QB, n through x, goes from 700.15 to the whole number 718 at QBx. The gap between
            ' neighbours now reaches 2.5 (715.5 to 718).
            If A = "QBo" Then B = 701.3
            If A = "QBp" Then B = 702.5
            If A = "QBq" Then B = 703.9
            If A = "QBr" Then B = 705.4
            If A = "QBs" Then B = 707.1
            If A = "QBt" Then B = 708.95
            If A = "QBu" Then B = 710.95
            If A = "QBv" Then B = 713.15
            If A = "QBw" Then B = 715.5
            If A = "QBx" Then B = 718
            'QQ letter and number
            If A = "QQn" Then B = 69.25
            If A = "QQo" Then B = 69.5
            If A = "QQp" Then B = 69.75
            If A = "QQq" Then B = 70.1
            If A = "QQr" Then B = 70.45
            If A = "QQs" Then B = 70.85
            If A = "QQt" Then B = 71.3
            If A = "QQu" Then B = 71.75
            If A = "QQv" Then B = 72.3
            If A = "QQw" Then B = 72.85
            If A = "QQx" Then B = 73.5
            'RB letter and number
            If A = "RBm" Then B = 677.15
            If A = "RBn" Then B = 678.3
            If A = "RBo" Then B = 679.6
            If A = "RBp" Then B = 681.05
            If A = "RBq" Then B = 682.65
            If A = "RBr" Then B = 684.4
            If A = "RBs" Then B = 686.35
            If A = "RBt" Then B = 688.45
            If A = "RBu" Then B = 690.75
            If A = "RBv" Then B = 693.25
            If A = "RBw" Then B = 695.95
            'RR letter and number
            If A = "RRm" Then B = 64.65
            ' RR, m through w, spans 64.65 to 68.75, just under QQ's lowest value of 69.25. Up to
            ' SS, the ranges of doubled groups do not overlap.
            If A = "RRn" Then B = 64.9
            If A = "RRo" Then B = 65.15
            If A = "RRp" Then B = 65.45
            If A = "RRq" Then B = 65.8
            If A = "RRr" Then B = 66.2
            If A = "RRs" Then B = 66.6
            If A = "RRt" Then B = 67.05
            If A = "RRu" Then B = 67.55
            If A = "RRv" Then B = 68.15
            If A = "RRw" Then B = 68.75
            'SB letter and number
            If A = "SBl" Then B = 654.8
            If A = "SBm" Then B = 656
            If A = "SBn" Then B = 657.35
            If A = "SBo" Then B = 658.85
            If A = "SBp" Then B = 660.5
            If A = "SBq" Then B = 662.3
            If A = "SBr" Then B = 664.3
            If A = "SBs" Then B = 666.5
            If A = "SBt" Then B = 668.95
            If A = "SBu" Then B = 671.55
            If A = "SBv" Then B = 674.4
            'SS letter and number
            If A = "SSl" Then B = 60.6
            If A = "SSm" Then B = 60.8
            If A = "SSn" Then B = 61.05
            If A = "SSo" Then B = 61.35
            If A = "SSp" Then B = 61.7
            If A = "SSq" Then B = 62.05
            If A = "SSr" Then B = 62.45
            If A = "SSs" Then B = 62.85
            If A = "SSt" Then B = 63.35
            If A = "SSu" Then B = 63.9
            If A = "SSv" Then B = 64.5
            'TB letter and number
            If A = "TBk" Then B = 633.05
            ' TB runs k through u, 633.05 to 653.35, staying below SB's lowest value of 654.8.
            If A = "TBl" Then B = 634.35
            If A = "TBm" Then B = 635.75
            If A = "TBn" Then B = 637.3
            If A = "TBo" Then B = 639
            If A = "TBp" Then B = 640.85
            If A = "TBq" Then B = 642.9
            If A = "TBr" Then B = 645.2
            If A = "TBs" Then B = 647.65
            If A = "TBt" Then B = 650.4
            If A = "TBu" Then B = 653.35
            'TT letter and number
            If A = "TTk" Then B = 56.9
            ' TT spans 56.9 to 60.65, and its top passes SS's lowest value of 60.6. From here on,
            ' each doubled group overlaps the one before it. TTl returns 57.15, the same as UUt,
            ' so a returned number alone no longer identifies the code.
            If A = "TTl" Then B = 57.15
            If A = "TTm" Then B = 57.4
            If A = "TTn" Then B = 57.65
            If A = "TTo" Then B = 57.95
            If A = "TTp" Then B = 58.3
            If A = "TTq" Then B = 58.7
            If A = "TTr" Then B = 59.1
            If A = "TTs" Then B = 59.55
            If A = "TTt" Then B = 60.05
            If A = "TTu" Then B = 60.65
            'UB letter and number
            If A = "UBj" Then B = 612
            ' UB, j through t, starts at the whole number 612 and ends at 632.8, just below TB's
            ' lowest value of 633.05.
            If A = "UBk" Then B = 613.3
            If A = "UBl" Then B = 614.75
            If A = "UBm" Then B = 616.3
            If A = "UBn" Then B = 618.1
            If A = "UBo" Then B = 620
            If A = "UBp" Then B = 622.15
            If A = "UBq" Then B = 624.45
            If A = "UBr" Then B = 626.95
            If A = "UBs" Then B = 629.75
            If A = "UBt" Then B = 632.8
            'UU letter and number
            If A = "UUj" Then B = 53.6
            If A = "UUk" Then B = 53.85
            If A = "UUl" Then B = 54.05
            If A = "UUm" Then B = 54.35
            If A = "UUn" Then B = 54.6
            If A = "UUo" Then B = 54.95
            If A = "UUp" Then B = 55.3
            If A = "UUq" Then B = 55.7
            If A = "UUr" Then B = 56.15
            If A = "UUs" Then B = 56.6
            If A = "UUt" Then B = 57.15
            'VB letter and number
            If A = "VBi" Then B = 591.6
            ' VB, i through s, runs 591.6 to 612.8, which passes UB's lowest value of 612. From
            ' here on, each later B-group also overlaps its predecessor; WB, for example, ends at
            ' 593.3, above VBi at 591.6.
            If A = "VBj" Then B = 592.9
            If A = "VBk" Then B = 594.35
            If A = "VBl" Then B = 595.95
            If A = "VBm" Then B = 597.75
            If A = "VBn" Then B = 599.75
            If A = "VBo" Then B = 601.9
            If A = "VBp" Then B = 604.3
            If A = "VBq" Then B = 606.85
            If A = "VBr" Then B = 609.7
            If A = "VBs" Then B = 612.8
            'VV letter and number
            If A = "VVi" Then B = 50.6
            ' VV returns 50.6 to 54 for i through s. Its top lies above UU's lowest value of 53.6.
            If A = "VVj" Then B = 50.8
            If A = "VVk" Then B = 51.05
            If A = "VVl" Then B = 51.3
            If A = "VVm" Then B = 51.6
            If A = "VVn" Then B = 51.9
            If A = "VVo" Then B = 52.25
            If A = "VVp" Then B = 52.6
            If A = "VVq" Then B = 53.05
            If A = "VVr" Then B = 53.5
            If A = "VVs" Then B = 54
            'WB letter and number
            If A = "WBh" Then B = 571.8
            If A = "WBi" Then B = 573.1
            If A = "WBj" Then B = 574.6
            If A = "WBk" Then B = 576.25
            If A = "WBl" Then B = 578.05
            If A = "WBm" Then B = 580.05
            If A = "WBn" Then B = 582.25
            If A = "WBo" Then B = 584.7
            If A = "WBp" Then B = 587.3
            If A = "WBq" Then B = 590.2
            If A = "WBr" Then B = 593.3
            'WW letter and number
            If A = "WWh" Then B = 47.9
            ' WW runs h through r, 47.9 to 51.1, and its values rise along the run, so WWh is its
            ' smallest and WWr its largest.
            If A = "WWi" Then B = 48.1
            If A = "WWj" Then B = 48.3
            If A = "WWk" Then B = 48.55
            If A = "WWl" Then B = 48.8
            If A = "WWm" Then B = 49.1
            If A = "WWn" Then B = 49.45
            If A = "WWo" Then B = 49.8
            If A = "WWp" Then B = 50.2
            If A = "WWq" Then B = 50.65
            If A = "WWr" Then B = 51.1
            'XB letter and number
            If A = "XBg" Then B = 552.65
            ' XB, g through q, returns 552.65 to 574.4. Its top exceeds WBh at 571.8.
            If A = "XBh" Then B = 553.95
            If A = "XBi" Then B = 555.45
            If A = "XBj" Then B = 557.1
            If A = "XBk" Then B = 558.95
            If A = "XBl" Then B = 560.95
            If A = "XBm" Then B = 563.2
            If A = "XBn" Then B = 565.65
            If A = "XBo" Then B = 568.3
            If A = "XBp" Then B = 571.2
            If A = "XBq" Then B = 574.4
            'XX letter and number
            If A = "XXg" Then B = 45.4
            If A = "XXh" Then B = 45.6
            If A = "XXi" Then B = 45.8
            If A = "XXj" Then B = 46
            If A = "XXk" Then B = 46.25
            If A = "XXl" Then B = 46.55
            If A = "XXm" Then B = 46.85
            If A = "XXn" Then B = 47.2
            If A = "XXo" Then B = 47.6
            If A = "XXp" Then B = 48
            If A = "XXq" Then B = 48.45
            'YB letter and number
            If A = "YBf" Then B = 534.15
            If A = "YBg" Then B = 535.4
            If A = "YBh" Then B = 536.9
            If A = "YBi" Then B = 538.55
            If A = "YBj" Then B = 540.4
            If A = "YBk" Then B = 542.45
            If A = "YBl" Then B = 544.65
            If A = "YBm" Then B = 547.15
            If A = "YBn" Then B = 549.85
            If A = "YBo" Then B = 552.8
            If A = "YBp" Then B = 556
            'YY letter and number
            If A = "YYf" Then B = 43.15
            ' YY covers f through p, 43.15 to 46.05. It shares the value 45.6 with XX: both YYo
            ' and XXh return it.
            If A = "YYg" Then B = 43.3
            If A = "YYh" Then B = 43.5
            If A = "YYi" Then B = 43.7
            If A = "YYj" Then B = 43.95
            If A = "YYk" Then B = 44.2
            If A = "YYl" Then B = 44.5
            If A = "YYm" Then B = 44.85
            If A = "YYn" Then B = 45.2
            If A = "YYo" Then B = 45.6
            If A = "YYp" Then B = 46.05
            'ZB letter and number
            If A = "ZBe" Then B = 516.25
            ' ZB, e through o, returns 516.25 to 538.1.
            If A = "ZBf" Then B = 517.5
            If A = "ZBg" Then B = 518.95
            If A = "ZBh" Then B = 520.6
            If A = "ZBi" Then B = 522.45
            If A = "ZBj" Then B = 524.45
            If A = "ZBk" Then B = 526.7
            If A = "ZBl" Then B = 529.2
            If A = "ZBm" Then B = 531.9
            If A = "ZBn" Then B = 534.85
            If A = "ZBo" Then B = 538.1
            'ZZ letter and number
            If A = "ZZe" Then B = 41.05
            If A = "ZZf" Then B = 41.2
            If A = "ZZg" Then B = 41.35
            If A = "ZZh" Then B = 41.55
            If A = "ZZi" Then B = 41.8
            If A = "ZZj" Then B = 42.05
            If A = "ZZk" Then B = 42.35
            If A = "ZZl" Then B = 42.65
            If A = "ZZm" Then B = 43
            If A = "ZZn" Then B = 43.4
            If A = "ZZo" Then B = 43.8
            'aB letter and number
            If A = "aBd" Then B = 499
            ' From aB on, the first character of the prefix is lowercase. B-groups keep the
            ' uppercase B, and their partners double the lowercase letter (aa, bb and so on). aB
            ' runs d through n, 499 to 520.75.
            If A = "aBe" Then B = 500.2
            If A = "aBf" Then B = 501.6
            If A = "aBg" Then B = 503.2
            If A = "aBh" Then B = 505.05
            If A = "aBi" Then B = 507.05
            If A = "aBj" Then B = 509.3
            If A = "aBk" Then B = 511.8
            If A = "aBl" Then B = 514.5
            If A = "aBm" Then B = 517.5
            If A = "aBn" Then B = 520.75
            'aa letter and number
            If A = "aad" Then B = 39.1
            ' aa returns 39.1 to 41.75 for d through n. As the window keeps sliding one symbol per
            ' letter, the following groups start at c, b and then a.
            If A = "aae" Then B = 39.25
            If A = "aaf" Then B = 39.4
            If A = "aag" Then B = 39.6
            If A = "aah" Then B = 39.8
            If A = "aai" Then B = 40.05
            If A = "aaj" Then B = 40.35
            If A = "aak" Then B = 40.65
            If A = "aal" Then B = 40.95
            If A = "aam" Then B = 41.35
            If A = "aan" Then B = 41.75
            'bB letter and number
            If A = "bBc" Then B = 482.3
            If A = "bBd" Then B = 483.5
            If A = "bBe" Then B = 484.85
            If A = "bBf" Then B = 486.45
            If A = "bBg" Then B = 488.25
            If A = "bBh" Then B = 490.25
            If A = "bBi" Then B = 492.45
            If A = "bBj" Then B = 494.9
            If A = "bBk" Then B = 497.6
            If A = "bBl" Then B = 500.6
            If A = "bBm" Then B = 503.85
            'bb letter and number
            If A = "bbc" Then B = 37.35
            If A = "bbd" Then B = 37.45
            If A = "bbe" Then B = 37.6
            If A = "bbf" Then B = 37.8
            If A = "bbg" Then B = 38
            If A = "bbh" Then B = 38.2
            If A = "bbi" Then B = 38.5
            If A = "bbj" Then B = 38.75
            If A = "bbk" Then B = 39.05
            If A = "bbl" Then B = 39.4
            If A = "bbm" Then B = 39.8
            'cB letter and number
            If A = "cBb" Then B = 466.25
            If A = "cBc" Then B = 467.4
            If A = "cBd" Then B = 468.75
            If A = "cBe" Then B = 470.25
            If A = "cBf" Then B = 472
            If A = "cBg" Then B = 473.95
            If A = "cBh" Then B = 476.15
            If A = "cBi" Then B = 478.6
            If A = "cBj" Then B = 481.25
            If A = "cBk" Then B = 484.2
            If A = "cBl" Then B = 487.45
            'cc letter and number
            If A = "ccb" Then B = 35.7
            ' cc, b through l, ends at the whole number 38 at ccl. Its first step is only 0.1
            ' (35.7 to 35.8).
            If A = "ccc" Then B = 35.8
            If A = "ccd" Then B = 35.95
            If A = "cce" Then B = 36.1
            If A = "ccf" Then B = 36.3
            If A = "ccg" Then B = 36.5
            If A = "cch" Then B = 36.75
            If A = "cci" Then B = 37
            If A = "ccj" Then B = 37.3
            If A = "cck" Then B = 37.65
            If A = "ccl" Then B = 38
            'dB letter and number
            If A = "dBa" Then B = 450.75
            If A = "dBb" Then B = 451.9
            If A = "dBc" Then B = 453.15
            If A = "dBd" Then B = 454.65
            If A = "dBe" Then B = 456.3
            If A = "dBf" Then B = 458.2
            If A = "dBg" Then B = 460.35
            If A = "dBh" Then B = 462.75
            If A = "dBi" Then B = 465.4
            If A = "dBj" Then B = 468.35
            If A = "dBk" Then B = 471.55
            'dd letter and number
            If A = "dda" Then B = 34.15
            If A = "ddb" Then B = 34.25
            If A = "ddc" Then B = 34.4
            If A = "ddd" Then B = 34.55
            If A = "dde" Then B = 34.75
            If A = "ddf" Then B = 34.9
            If A = "ddg" Then B = 35.15
            If A = "ddh" Then B = 35.4
            If A = "ddi" Then B = 35.7
            If A = "ddj" Then B = 36
            If A = "ddk" Then B = 36.35
            'eB letter and number
            If A = "eBZ" Then B = 435.8
            ' eB starts at uppercase Z, the symbol before a in this ordering, and returns 435.8 to
            ' 456.15. Later windows reach further back: Y for fB, X for gB, down to U for jB.
            If A = "eBa" Then B = 436.9
            If A = "eBb" Then B = 438.15
            If A = "eBc" Then B = 439.6
            If A = "eBd" Then B = 441.2
            If A = "eBe" Then B = 443.05
            If A = "eBf" Then B = 445.15
            If A = "eBg" Then B = 447.5
            If A = "eBh" Then B = 450.1
            If A = "eBi" Then B = 453
            If A = "eBj" Then B = 456.15
            'ee letter and number
            If A = "eeZ" Then B = 32.75
            ' ee mirrors eB's window Z through j, with values 32.75 to 34.8.
            If A = "eea" Then B = 32.85
            If A = "eeb" Then B = 32.95
            If A = "eec" Then B = 33.1
            If A = "eed" Then B = 33.25
            If A = "eee" Then B = 33.45
            If A = "eef" Then B = 33.65
            If A = "eeg" Then B = 33.9
            If A = "eeh" Then B = 34.15
            If A = "eei" Then B = 34.45
            If A = "eej" Then B = 34.8
            'fB letter and number
            If A = "fBY" Then B = 421.4
            If A = "fBZ" Then B = 422.45
            If A = "fBa" Then B = 423.7
            If A = "fBb" Then B = 425.1
            If A = "fBc" Then B = 426.65
            If A = "fBd" Then B = 428.45
            If A = "fBe" Then B = 430.45
            If A = "fBf" Then B = 432.75
            If A = "fBg" Then B = 435.3
            If A = "fBh" Then B = 438.1
            If A = "fBi" Then B = 441.25
            'ff letter and number
            If A = "ffY" Then B = 31.4
            If A = "ffZ" Then B = 31.5
            If A = "ffa" Then B = 31.6
            If A = "ffb" Then B = 31.75
            If A = "ffc" Then B = 31.9
            If A = "ffd" Then B = 32.1
            If A = "ffe" Then B = 32.25
            If A = "fff" Then B = 32.5
            If A = "ffg" Then B = 32.75
            If A = "ffh" Then B = 33.05
            If A = "ffi" Then B = 33.35
            'gB letter and number
            If A = "gBX" Then B = 407.5
            If A = "gBY" Then B = 408.55
            If A = "gBZ" Then B = 409.75
            If A = "gBa" Then B = 411.1
            If A = "gBb" Then B = 412.65
            If A = "gBc" Then B = 414.35
            If A = "gBd" Then B = 416.35
            If A = "gBe" Then B = 418.5
            If A = "gBf" Then B = 421
            If A = "gBg" Then B = 423.75
            If A = "gBh" Then B = 426.85
            'gg letter and number
            If A = "ggX" Then B = 30.15
            ' gg returns 30.15 to 32 for X through h. Its first steps are 0.1 each (ggX to ggY to
            ' ggZ).
            If A = "ggY" Then B = 30.25
            If A = "ggZ" Then B = 30.35
            If A = "gga" Then B = 30.5
            If A = "ggb" Then B = 30.65
            If A = "ggc" Then B = 30.8
            If A = "ggd" Then B = 31
            If A = "gge" Then B = 31.2
            If A = "ggf" Then B = 31.4
            If A = "ggg" Then B = 31.7
            If A = "ggh" Then B = 32
            'hB letter and number
            If A = "hBW" Then B = 394.1
            If A = "hBX" Then B = 395.15
            If A = "hBY" Then B = 396.3
            If A = "hBZ" Then B = 397.65
            If A = "hBa" Then B = 399.15
            If A = "hBb" Then B = 400.8
            If A = "hBc" Then B = 402.7
            If A = "hBd" Then B = 404.85
            If A = "hBe" Then B = 407.2
            If A = "hBf" Then B = 409.9
            If A = "hBg" Then B = 412.9
            'hh letter and number
            If A = "hhW" Then B = 29
            ' hh spans 29 at hhW to 30.7 at hhg. Its top passes gg's lowest value of 30.15.
            If A = "hhX" Then B = 29.1
            If A = "hhY" Then B = 29.2
            If A = "hhZ" Then B = 29.3
            If A = "hha" Then B = 29.45
            If A = "hhb" Then B = 29.6
            If A = "hhc" Then B = 29.75
            If A = "hhd" Then B = 29.95
            If A = "hhe" Then B = 30.2
            If A = "hhf" Then B = 30.45
            If A = "hhg" Then B = 30.7
            'iB letter and number
            If A = "iBV" Then B = 381.15
            If A = "iBW" Then B = 382.2
            If A = "iBX" Then B = 383.35
            If A = "iBY" Then B = 384.65
            If A = "iBZ" Then B = 386.1
            If A = "iBa" Then B = 387.75
            If A = "iBb" Then B = 389.6
            If A = "iBc" Then B = 391.65
            If A = "iBd" Then B = 393.95
            If A = "iBe" Then B = 396.55
            If A = "iBf" Then B = 399.45
            'ii letter and number
            If A = "iiV" Then B = 27.9
            If A = "iiW" Then B = 28
            If A = "iiX" Then B = 28.1
            If A = "iiY" Then B = 28.2
            If A = "iiZ" Then B = 28.35
            If A = "iia" Then B = 28.5
            If A = "iib" Then B = 28.65
            If A = "iic" Then B = 28.85
            If A = "iid" Then B = 29.05
            If A = "iie" Then B = 29.25
            If A = "iif" Then B = 29.55
            'jB letter and number
            If A = "jBU" Then B = 368.7
            ' jB, U through e, is the last B-group, running from 368.7 to 386.5, a spread of 386.5
            ' − 368.7 = 17.8.
            If A = "jBV" Then B = 369.7
            If A = "jBW" Then B = 370.85
            If A = "jBX" Then B = 372.15
            If A = "jBY" Then B = 373.55
            If A = "jBZ" Then B = 375.15
            If A = "jBa" Then B = 376.95
            If A = "jBb" Then B = 378.95
            If A = "jBc" Then B = 381.2
            If A = "jBd" Then B = 383.7
            If A = "jBe" Then B = 386.5
            'jj letter and number
            If A = "jjU" Then B = 26.9
            ' jj, U through e, is the last group and holds the smallest values, from jjU at 26.9
            ' up to jje at 28.4. Its first step is only 0.05.
            If A = "jjV" Then B = 26.95
            If A = "jjW" Then B = 27.05
            If A = "jjX" Then B = 27.15
            If A = "jjY" Then B = 27.3
            If A = "jjZ" Then B = 27.45
            If A = "jja" Then B = 27.6
            If A = "jjb" Then B = 27.75
            If A = "jjc" Then B = 27.95
            If A = "jjd" Then B = 28.15
            ' By the time this last test has run, A has been compared against all 660 keys,
            ' whether or not an earlier line matched.
            If A = "jje" Then B = 28.4
#End Region
            ' For a matched code the result is always that line's literal and depends on no other
            ' state. For an unmatched code, it is whatever B held when the comparisons ended.
            Return B
        End Function
    End Class
End Module
