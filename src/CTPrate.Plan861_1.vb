' Maps a three-character text key to a fixed Double value through one shared lookup function that
' holds every key and value as literals. The keys are grouped into sections headed by a rate
' period number. Within a section the first letter is shared, the middle letter is always B, and
' the third letter runs through capitals and then small letters. The function tests the key
' against every literal in turn, keeps the value set by the test that matched, and returns 0 when
' nothing matches. It keeps no state between calls, so callers may invoke it any number of times
' and in any order.
Imports System.Math
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Net.Http
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32


Partial Module CTPrate

    Partial Class CTPRateTables

        ''' <summary>
        ''' Returns the table value for key A. Each If block stands alone, with no ElseIf, Select
        ''' Case or early Return, so every comparison runs on every call, even when the very first
        ''' test already matched. B ends up holding the value from the last test that passed. No key
        ''' is written in two blocks, so the order of the blocks changes no result today. If a
        ''' duplicate key were added, the block lower in the function would win. Example: A = "TBL"
        ''' passes only its own test, B becomes 464, and 464 is returned.
        ''' </summary>
        Public Shared Function Plan861_1(ByVal A As String) As Double

            ' B starts at the Double default of 0. It is still 0 at the end when A matches no key,
            ' for example "ABC", a lowercase first letter such as "sbb", or Nothing. Every value
            ' in the table lies between 357.2 (ZBB) and 996.35 (QBs). A result of 0 can therefore
            ' only mean that no key matched, and callers can test for that.
            Dim B As Double

            '                  ** Rate Period 01 **
            If A = "KBo" Then
                ' Period 01 holds only the five keys KBo to KBs. The lower K keys, KBI to KBn, sit
                ' under period 21 further down, so a change to the K sequence may need both
                ' sections edited. The values climb by growing steps: 780.4, 799.4 (+19), 822.4
                ' (+23), 850.4 (+28), 884.55 (+34.15). KBn in period 21 is 764.65, just below KBo,
                ' so the two sections together form one rising run.
                B = 780.4
            End If
            If A = "KBp" Then
                B = 799.4
            End If
            If A = "KBq" Then
                B = 822.4
            End If
            If A = "KBr" Then
                B = 850.4
            End If
            If A = "KBs" Then
                ' KBs is the highest K key. A K key past s, such as KBt, has no block, fails every
                ' test and returns 0.
                B = 884.55
            End If

            '                  ** Rate Period 02 **
            If A = "LBH" Then
                ' Period 02 runs from LBH through LBs: capitals H to Z, then small letters a to s,
                ' with no gap. It holds both LBO (649) and LBo (765.4), so the keys rely on upper
                ' and lower case being different. Visual Basic's default binary string comparison
                ' keeps such pairs apart. Under Option Compare Text, A = "LBO" would also pass the
                ' LBo test further down and would return 765.4 instead of 649. The same holds for
                ' every capital/small pair in every section.
                B = 625.6
            End If
            If A = "LBI" Then
                B = 629.8
            End If
            If A = "LBJ" Then
                B = 633.3
            End If
            If A = "LBK" Then
                B = 636.95
            End If
            If A = "LBL" Then
                B = 640.45
            End If
            If A = "LBM" Then
                B = 643.7
            End If
            If A = "LBN" Then
                B = 646.6
            End If
            If A = "LBO" Then
                B = 649
            End If
            If A = "LBP" Then
                B = 650.95
            End If
            If A = "LBQ" Then
                B = 652.4
            End If
            If A = "LBR" Then
                B = 653.45
            End If
            If A = "LBS" Then
                B = 654.15
            End If
            If A = "LBT" Then
                B = 654.65
            End If
            If A = "LBU" Then
                ' The steps in the middle of the L run are very small: LBT 654.65 to LBU 655 is
                ' +0.35, and LBU to LBV 655.35 is another +0.35. The step near the end, from LBr
                ' to LBs, is +40.4.
                B = 655
            End If
            If A = "LBV" Then
                B = 655.35
            End If
            If A = "LBW" Then
                B = 655.8
            End If
            If A = "LBX" Then
                B = 656.35
            End If
            If A = "LBY" Then
                ' From LBV on, each step is larger than the one before it: LBX 656.35 to LBY 657.2
                ' is +0.85, then LBZ 658.35 (+1.15), LBa 659.85 (+1.5) and LBb 661.8 (+1.95). The
                ' steps keep widening up to +40.4 at LBs. When a value here is edited, the steps
                ' on both sides of it change.
                B = 657.2
            End If
            If A = "LBZ" Then
                B = 658.35
            End If
            If A = "LBa" Then
                B = 659.85
            End If
            If A = "LBb" Then
                B = 661.8
            End If
            If A = "LBc" Then
                B = 664.2
            End If
            If A = "LBd" Then
                B = 667.1
            End If
            If A = "LBe" Then
                B = 670.6
            End If
            If A = "LBf" Then
                B = 674.75
            End If
            If A = "LBg" Then
                B = 679.6
            End If
            If A = "LBh" Then
                B = 685.25
            End If
            If A = "LBi" Then
                B = 691.85
            End If
            If A = "LBj" Then
                B = 699.55
            End If
            If A = "LBk" Then
                B = 708.6
            End If
            If A = "LBl" Then
                B = 719.25
            End If
            If A = "LBm" Then
                B = 731.95
            End If
            If A = "LBn" Then
                B = 747.15
            End If
            If A = "LBo" Then
                B = 765.4
            End If
            If A = "LBp" Then
                B = 787.5
            End If
            If A = "LBq" Then
                B = 814.4
            End If
            If A = "LBr" Then
                B = 847.3
            End If
            If A = "LBs" Then
                ' LBs is the last L key. Any other L key, such as LBA or LBt, falls through every
                ' test and returns 0.
                B = 887.7
            End If

            '                  ** Rate Period 03 **
            If A = "MBG" Then
                ' Period 03 covers only MBG to MBf. The M run continues with MBg to MBs under
                ' period 22. MBG and MBg are distinct keys here, giving 595.3 and 655.6
                ' respectively. The split between the two sections comes exactly at the change
                ' from capital to small letters in the third position after f.
                B = 595.3
            End If
            If A = "MBH" Then
                B = 599.05
            End If
            If A = "MBI" Then
                B = 603.2
            End If
            If A = "MBJ" Then
                B = 606.65
            End If
            If A = "MBK" Then
                B = 610.2
            End If
            If A = "MBL" Then
                B = 613.55
            End If
            If A = "MBM" Then
                B = 616.7
            End If
            If A = "MBN" Then
                B = 619.5
            End If
            If A = "MBO" Then
                B = 621.85
            End If
            If A = "MBP" Then
                B = 623.7
            End If
            If A = "MBQ" Then
                ' The M values flatten in the middle of the run. MBQ 625.1, MBR 626.15, MBS 626.85
                ' and MBT 627.4 differ by roughly 0.5 to 1 per step, against steps of 3 to 4 near
                ' MBG.
                B = 625.1
            End If
            If A = "MBR" Then
                B = 626.15
            End If
            If A = "MBS" Then
                B = 626.85
            End If
            If A = "MBT" Then
                B = 627.4
            End If
            If A = "MBU" Then
                B = 627.85
            End If
            If A = "MBV" Then
                B = 628.3
            End If
            If A = "MBW" Then
                B = 628.85
            End If
            If A = "MBX" Then
                B = 629.6
            End If
            If A = "MBY" Then
                B = 630.6
            End If
            If A = "MBZ" Then
                B = 631.95
            End If
            If A = "MBa" Then
                B = 633.7
            End If
            If A = "MBb" Then
                B = 635.85
            End If
            If A = "MBc" Then
                B = 638.55
            End If
            If A = "MBd" Then
                B = 641.8
            End If
            If A = "MBe" Then
                B = 645.65
            End If
            If A = "MBf" Then
                ' MBf, at 650.25, is the last M key in this section. MBg in period 22 continues at
                ' 655.6, a step of +5.35 that fits the widening steps seen here (MBe 645.65 to MBf
                ' is +4.6).
                B = 650.25
            End If

            '                  ** Rate Period 08 **
            If A = "QBE" Then
                ' Period 08 starts at QBE, not QBC. The two keys below it, QBC (496.15) and QBD
                ' (497.45), are kept at the very end of the function under period 31. With those
                ' included, the Q run spans QBC to QBs and rises at every step, from 496.15 up to
                ' 996.35.
                B = 499.35
            End If
            If A = "QBF" Then
                B = 501.6
            End If
            If A = "QBG" Then
                B = 504.05
            End If
            If A = "QBH" Then
                ' The Q steps are not evenly growing. QBG to QBH is +3.4 and QBH to QBI is +3.65,
                ' while later steps shrink to +2.1 (QBN to QBO) and +1.7 (QBO to QBP) before
                ' widening again. Only the values themselves always rise.
                B = 507.45
            End If
            If A = "QBI" Then
                B = 511.1
            End If
            If A = "QBJ" Then
                B = 514.1
            End If
            If A = "QBK" Then
                B = 517.15
            End If
            If A = "QBL" Then
                B = 520.1
            End If
            If A = "QBM" Then
                B = 522.8
            End If
            If A = "QBN" Then
                B = 525.2
            End If
            If A = "QBO" Then
                B = 527.3
            End If
            If A = "QBP" Then
                B = 529
            End If
            If A = "QBQ" Then
                B = 530.4
            End If
            If A = "QBR" Then
                B = 531.5
            End If
            If A = "QBS" Then
                B = 532.45
            End If
            If A = "QBT" Then
                B = 533.3
            End If
            If A = "QBU" Then
                B = 534.15
            End If
            If A = "QBV" Then
                B = 535.1
            End If
            If A = "QBW" Then
                B = 536.2
            End If
            If A = "QBX" Then
                B = 537.65
            End If
            If A = "QBY" Then
                B = 539.4
            End If
            If A = "QBZ" Then
                B = 541.55
            End If
            If A = "QBa" Then
                B = 544.25
            End If
            If A = "QBb" Then
                B = 547.45
            End If
            If A = "QBc" Then
                B = 551.35
            End If
            If A = "QBd" Then
                B = 556
            End If
            If A = "QBe" Then
                B = 561.55
            End If
            If A = "QBf" Then
                B = 568.1
            End If
            If A = "QBg" Then
                B = 575.9
            End If
            If A = "QBh" Then
                B = 585.2
            End If
            If A = "QBi" Then
                B = 596.25
            End If
            If A = "QBj" Then
                B = 609.6
            End If
            If A = "QBk" Then
                B = 625.6
            End If
            If A = "QBl" Then
                B = 644.95
            End If
            If A = "QBm" Then
                B = 668.45
            End If
            If A = "QBn" Then
                B = 697.2
            End If
            If A = "QBo" Then
                B = 732.55
            End If
            If A = "QBp" Then
                B = 776.5
            End If
            If A = "QBq" Then
                B = 831.85
            End If
            If A = "QBr" Then
                B = 902.95
            End If
            If A = "QBs" Then
                ' QBs gives 996.35, the largest value in the function. The step from QBr (902.95)
                ' is +93.4, while the first step, QBE to QBF, is +2.25.
                B = 996.35
            End If

            '                  ** Rate Period 09 **
            If A = "RBB" Then
                ' Period 09 starts at RBB and ends at RBo. Unlike the K to Q runs, which all reach
                ' s, it has no keys p to s, so RBp or RBs return 0. The values rise at every step:
                ' RBB 476.8, RBC 477.15, and so on up to RBo 735.95.
                B = 476.8
            End If
            If A = "RBC" Then
                B = 477.15
            End If
            If A = "RBD" Then
                B = 478.45
            End If
            If A = "RBE" Then
                B = 480.35
            End If
            If A = "RBF" Then
                B = 482.5
            End If
            If A = "RBG" Then
                B = 484.9
            End If
            If A = "RBH" Then
                B = 488.15
            End If
            If A = "RBI" Then
                B = 491.7
            End If
            If A = "RBJ" Then
                B = 494.6
            End If
            If A = "RBK" Then
                B = 497.55
            End If
            If A = "RBL" Then
                B = 500.4
            End If
            If A = "RBM" Then
                B = 503
            End If
            If A = "RBN" Then
                B = 505.4
            End If
            If A = "RBO" Then
                B = 507.45
            End If
            If A = "RBP" Then
                B = 509.15
            End If
            If A = "RBQ" Then
                B = 510.55
            End If
            If A = "RBR" Then
                B = 511.75
            End If
            If A = "RBS" Then
                B = 512.75
            End If
            If A = "RBT" Then
                B = 513.7
            End If
            If A = "RBU" Then
                B = 514.65
            End If
            If A = "RBV" Then
                B = 515.75
            End If
            If A = "RBW" Then
                B = 517
            End If
            If A = "RBX" Then
                B = 518.6
            End If
            If A = "RBY" Then
                B = 520.55
            End If
            If A = "RBZ" Then
                B = 522.95
            End If
            If A = "RBa" Then
                B = 525.85
            End If
            If A = "RBb" Then
                B = 529.4
            End If
            If A = "RBc" Then
                B = 533.6
            End If
            If A = "RBd" Then
                B = 538.65
            End If
            If A = "RBe" Then
                B = 544.7
            End If
            If A = "RBf" Then
                B = 551.9
            End If
            If A = "RBg" Then
                B = 560.45
            End If
            If A = "RBh" Then
                ' Near the end of the R run, the steps are RBg 560.45 to RBh 570.7 (+10.25) and
                ' RBh to RBi 583 (+12.3). The last step, RBn 695.9 to RBo 735.95, is +40.05.
                B = 570.7
            End If
            If A = "RBi" Then
                B = 583
            End If
            If A = "RBj" Then
                B = 597.75
            End If
            If A = "RBk" Then
                B = 615.6
            End If
            If A = "RBl" Then
                B = 637.25
            End If
            If A = "RBm" Then
                B = 663.6
            End If
            If A = "RBn" Then
                B = 695.9
            End If
            If A = "RBo" Then
                B = 735.95
            End If

            '                  ** Rate Period 10 **
            If A = "SBA" Then
                ' Periods 10 to 18, with first letters S to Z, share one shape. Their keys run
                ' from xBA to xBo, and the second key is lower than the first before the values
                ' start rising. Here SBA is 460.35 and SBB is 458.8, a drop of 1.55, and SBC at
                ' 459.15 climbs again. A caller that assumes values grow with the third letter
                ' cannot rely on that between A and B in these sections.
                B = 460.35
            End If
            If A = "SBB" Then
                B = 458.8
            End If
            If A = "SBC" Then
                B = 459.15
            End If
            If A = "SBD" Then
                B = 460.5
            End If
            If A = "SBE" Then
                B = 462.3
            End If
            If A = "SBF" Then
                B = 464.4
            End If
            If A = "SBG" Then
                B = 466.7
            End If
            If A = "SBH" Then
                B = 469.9
            End If
            If A = "SBI" Then
                B = 473.3
            End If
            If A = "SBJ" Then
                B = 476.1
            End If
            If A = "SBK" Then
                B = 478.95
            End If
            If A = "SBL" Then
                B = 481.7
            End If
            If A = "SBM" Then
                B = 484.3
            End If
            If A = "SBN" Then
                B = 486.6
            End If
            If A = "SBO" Then
                B = 488.65
            End If
            If A = "SBP" Then
                B = 490.35
            End If
            If A = "SBQ" Then
                B = 491.8
            End If
            If A = "SBR" Then
                B = 493.05
            End If
            If A = "SBS" Then
                B = 494.1
            End If
            If A = "SBT" Then
                B = 495.15
            End If
            If A = "SBU" Then
                B = 496.25
            End If
            If A = "SBV" Then
                B = 497.45
            End If
            If A = "SBW" Then
                B = 498.9
            End If
            If A = "SBX" Then
                B = 500.65
            End If
            If A = "SBY" Then
                B = 502.8
            End If
            If A = "SBZ" Then
                B = 505.4
            End If
            If A = "SBa" Then
                B = 508.6
            End If
            If A = "SBb" Then
                B = 512.45
            End If
            If A = "SBc" Then
                B = 517
            End If
            If A = "SBd" Then
                B = 522.55
            End If
            If A = "SBe" Then
                B = 529.1
            End If
            If A = "SBf" Then
                B = 537
            End If
            If A = "SBg" Then
                B = 546.4
            End If
            If A = "SBh" Then
                B = 557.7
            End If
            If A = "SBi" Then
                B = 571.3
            End If
            If A = "SBj" Then
                B = 587.65
            End If
            If A = "SBk" Then
                B = 607.45
            End If
            If A = "SBl" Then
                B = 631.55
            End If
            If A = "SBm" Then
                B = 661
            End If
            If A = "SBn" Then
                B = 697.3
            End If
            If A = "SBo" Then
                ' SBo, at 742.7, ends the S keys. The last steps are wide: SBn 697.3 to SBo is
                ' +45.4, against +0.35 from SBB to SBC.
                B = 742.7
            End If

            '                  ** Rate Period 12 **
            If A = "TBA" Then
                ' Period 12 follows the same shape with T keys: TBA 443.25 drops to TBB 441.8
                ' (-1.45), then rises to TBo 753. At most third letters the T value is below the S
                ' value, for example TBA 443.25 against SBA 460.35 and TBm 660.7 against SBm 661.
                ' The order reverses at TBn (701.5 against 697.3) and TBo (753 against 742.7).
                B = 443.25
            End If
            If A = "TBB" Then
                B = 441.8
            End If
            If A = "TBC" Then
                B = 442.15
            End If
            If A = "TBD" Then
                B = 443.45
            End If
            If A = "TBE" Then
                B = 445.2
            End If
            If A = "TBF" Then
                B = 447.25
            End If
            If A = "TBG" Then
                B = 449.45
            End If
            If A = "TBH" Then
                B = 452.55
            End If
            If A = "TBI" Then
                B = 455.85
            End If
            If A = "TBJ" Then
                B = 458.55
            End If
            If A = "TBK" Then
                B = 461.3
            End If
            If A = "TBL" Then
                B = 464
            End If
            If A = "TBM" Then
                B = 466.55
            End If
            If A = "TBN" Then
                B = 468.8
            End If
            If A = "TBO" Then
                B = 470.85
            End If
            If A = "TBP" Then
                B = 472.6
            End If
            If A = "TBQ" Then
                B = 474.05
            End If
            If A = "TBR" Then
                B = 475.35
            End If
            If A = "TBS" Then
                B = 476.55
            End If
            If A = "TBT" Then
                B = 477.65
            End If
            If A = "TBU" Then
                B = 478.85
            End If
            If A = "TBV" Then
                B = 480.25
            End If
            If A = "TBW" Then
                B = 481.85
            End If
            If A = "TBX" Then
                B = 483.75
            End If
            If A = "TBY" Then
                B = 486.1
            End If
            If A = "TBZ" Then
                B = 488.95
            End If
            If A = "TBa" Then
                B = 492.4
            End If
            If A = "TBb" Then
                B = 496.6
            End If
            If A = "TBc" Then
                B = 501.55
            End If
            If A = "TBd" Then
                B = 507.55
            End If
            If A = "TBe" Then
                B = 514.75
            End If
            If A = "TBf" Then
                B = 523.4
            End If
            If A = "TBg" Then
                B = 533.7
            End If
            If A = "TBh" Then
                B = 546.15
            End If
            If A = "TBi" Then
                B = 561.1
            End If
            If A = "TBj" Then
                B = 579.2
            End If
            If A = "TBk" Then
                B = 601.1
            End If
            If A = "TBl" Then
                B = 627.85
            End If
            If A = "TBm" Then
                B = 660.7
            End If
            If A = "TBn" Then
                B = 701.5
            End If
            If A = "TBo" Then
                B = 753
            End If

            '                  ** Rate Period 13 **
            If A = "UBA" Then
                ' Period 13 holds the U keys: UBA 427.05, UBB 425.7 (-1.35), UBC 426.05, rising to
                ' UBo 767.35. Across sections S to Z, the first value falls with each letter
                ' (460.35, 443.25, 427.05 and on down to 358.4). The last value grows (742.7, 753,
                ' 767.35 and on up to 932.65). So the spread inside a section widens from S to Z.
                B = 427.05
            End If
            If A = "UBB" Then
                B = 425.7
            End If
            If A = "UBC" Then
                B = 426.05
            End If
            If A = "UBD" Then
                B = 427.3
            End If
            If A = "UBE" Then
                B = 429
            End If
            If A = "UBF" Then
                B = 431
            End If
            If A = "UBG" Then
                B = 433.15
            End If
            If A = "UBH" Then
                B = 436.1
            End If
            If A = "UBI" Then
                B = 439.3
            End If
            If A = "UBJ" Then
                B = 441.95
            End If
            If A = "UBK" Then
                B = 444.6
            End If
            If A = "UBL" Then
                B = 447.25
            End If
            If A = "UBM" Then
                B = 449.75
            End If
            If A = "UBN" Then
                B = 452
            End If
            If A = "UBO" Then
                B = 454
            End If
            If A = "UBP" Then
                B = 455.8
            End If
            If A = "UBQ" Then
                B = 457.3
            End If
            If A = "UBR" Then
                B = 458.65
            End If
            If A = "UBS" Then
                B = 459.95
            End If
            If A = "UBT" Then
                B = 461.2
            End If
            If A = "UBU" Then
                B = 462.5
            End If
            If A = "UBV" Then
                B = 464
            End If
            If A = "UBW" Then
                B = 465.75
            End If
            If A = "UBX" Then
                B = 467.9
            End If
            If A = "UBY" Then
                B = 470.45
            End If
            If A = "UBZ" Then
                B = 473.55
            End If
            If A = "UBa" Then
                B = 477.3
            End If
            If A = "UBb" Then
                B = 481.8
            End If
            If A = "UBc" Then
                B = 487.25
            End If
            If A = "UBd" Then
                B = 493.8
            End If
            If A = "UBe" Then
                B = 501.65
            End If
            If A = "UBf" Then
                B = 511.05
            End If
            If A = "UBg" Then
                B = 522.4
            End If
            If A = "UBh" Then
                B = 536.05
            End If
            If A = "UBi" Then
                B = 552.45
            End If
            If A = "UBj" Then
                B = 572.35
            End If
            If A = "UBk" Then
                B = 596.55
            End If
            If A = "UBl" Then
                B = 626.2
            End If
            If A = "UBm" Then
                B = 662.8
            End If
            If A = "UBn" Then
                B = 708.7
            End If
            If A = "UBo" Then
                ' UBo, at 767.35, ends the U keys, +58.65 above UBn at 708.7. A key such as UBp or
                ' UBs has no block and returns 0.
                B = 767.35
            End If

            '                  ** Rate Period 14 **
            If A = "VBA" Then
                ' Period 14 holds the V keys, from VBA 411.75 to VBo 786.35, and VBB at 410.45 is
                ' again the low point. Example: A = "VBf" matches only its own block and returns
                ' exactly 500. The value is written as an Integer literal that Visual Basic widens
                ' to Double on assignment.
                B = 411.75
            End If
            If A = "VBB" Then
                B = 410.45
            End If
            If A = "VBC" Then
                B = 410.8
            End If
            If A = "VBD" Then
                B = 412
            End If
            If A = "VBE" Then
                B = 413.65
            End If
            If A = "VBF" Then
                B = 415.55
            End If
            If A = "VBG" Then
                B = 417.65
            End If
            If A = "VBH" Then
                B = 420.5
            End If
            If A = "VBI" Then
                B = 423.6
            End If
            If A = "VBJ" Then
                B = 426.2
            End If
            If A = "VBK" Then
                B = 428.85
            End If
            If A = "VBL" Then
                B = 431.4
            End If
            If A = "VBM" Then
                B = 433.85
            End If
            If A = "VBN" Then
                B = 436.1
            End If
            If A = "VBO" Then
                B = 438.15
            End If
            If A = "VBP" Then
                B = 439.95
            End If
            If A = "VBQ" Then
                B = 441.5
            End If
            If A = "VBR" Then
                B = 442.95
            End If
            If A = "VBS" Then
                B = 444.3
            End If
            If A = "VBT" Then
                B = 445.65
            End If
            If A = "VBU" Then
                B = 447.1
            End If
            If A = "VBV" Then
                B = 448.75
            End If
            If A = "VBW" Then
                B = 450.65
            End If
            If A = "VBX" Then
                B = 452.95
            End If
            If A = "VBY" Then
                B = 455.75
            End If
            If A = "VBZ" Then
                B = 459.1
            End If
            If A = "VBa" Then
                B = 463.2
            End If
            If A = "VBb" Then
                B = 468.1
            End If
            If A = "VBc" Then
                B = 474
            End If
            If A = "VBd" Then
                B = 481.15
            End If
            If A = "VBe" Then
                B = 489.7
            End If
            If A = "VBf" Then
                B = 500
            End If
            If A = "VBg" Then
                B = 512.4
            End If
            If A = "VBh" Then
                B = 527.3
            End If
            If A = "VBi" Then
                B = 545.35
            End If
            If A = "VBj" Then
                B = 567.15
            End If
            If A = "VBk" Then
                B = 593.8
            End If
            If A = "VBl" Then
                B = 626.6
            End If
            If A = "VBm" Then
                B = 667.45
            End If
            If A = "VBn" Then
                B = 719.2
            End If
            If A = "VBo" Then
                B = 786.35
            End If

            '                  ** Rate Period 15 **
            If A = "WBA" Then
                ' Period 15 holds the W keys, from WBA 397.3 to WBo 810.8, with the dip at WBB
                ' 396. Whole-number entries such as WBB 396, WBF 401 and WBP 425 convert to Double
                ' exactly. Entries with a fraction, such as 397.3, are stored as the nearest
                ' Double, so a caller that tests the result with = should compare against the same
                ' literal.
                B = 397.3
            End If
            If A = "WBB" Then
                B = 396
            End If
            If A = "WBC" Then
                B = 396.35
            End If
            If A = "WBD" Then
                B = 397.55
            End If
            If A = "WBE" Then
                B = 399.15
            End If
            If A = "WBF" Then
                B = 401
            End If
            If A = "WBG" Then
                B = 403
            End If
            If A = "WBH" Then
                B = 405.8
            End If
            If A = "WBI" Then
                B = 408.8
            End If
            If A = "WBJ" Then
                B = 411.35
            End If
            If A = "WBK" Then
                B = 413.9
            End If
            If A = "WBL" Then
                B = 416.45
            End If
            If A = "WBM" Then
                B = 418.85
            End If
            If A = "WBN" Then
                B = 421.1
            End If
            If A = "WBO" Then
                B = 423.15
            End If
            If A = "WBP" Then
                B = 425
            End If
            If A = "WBQ" Then
                B = 426.6
            End If
            If A = "WBR" Then
                B = 428.1
            End If
            If A = "WBS" Then
                B = 429.55
            End If
            If A = "WBT" Then
                B = 431
            End If
            If A = "WBU" Then
                B = 432.6
            End If
            If A = "WBV" Then
                B = 434.4
            End If
            If A = "WBW" Then
                B = 436.5
            End If
            If A = "WBX" Then
                B = 439
            End If
            If A = "WBY" Then
                B = 442
            End If
            If A = "WBZ" Then
                B = 445.65
            End If
            If A = "WBa" Then
                B = 450.1
            End If
            If A = "WBb" Then
                B = 455.4
            End If
            If A = "WBc" Then
                B = 461.85
            End If
            If A = "WBd" Then
                B = 469.6
            End If
            If A = "WBe" Then
                B = 478.95
            End If
            If A = "WBf" Then
                B = 490.15
            End If
            If A = "WBg" Then
                B = 503.65
            End If
            If A = "WBh" Then
                B = 519.95
            End If
            If A = "WBi" Then
                B = 539.65
            End If
            If A = "WBj" Then
                B = 563.55
            End If
            If A = "WBk" Then
                B = 592.85
            End If
            If A = "WBl" Then
                B = 629.15
            End If
            If A = "WBm" Then
                B = 674.75
            End If
            If A = "WBn" Then
                B = 733.4
            End If
            If A = "WBo" Then
                ' WBo, at 810.8, ends the W keys. The last three steps are +45.6 (WBl to WBm),
                ' +58.65 (WBm to WBn) and +77.4 (WBn to WBo).
                B = 810.8
            End If

            '                  ** Rate Period 16 **
            If A = "XBA" Then
                ' Period 16 holds the X keys, from XBA 383.6 to XBo 842, with the minimum at XBB
                ' 382.35. The tail grows fast: XBl 633.9, XBm 685.05 (+51.15), XBn 751.8 (+66.75),
                ' XBo 842 (+90.2).
                B = 383.6
            End If
            If A = "XBB" Then
                B = 382.35
            End If
            If A = "XBC" Then
                B = 382.7
            End If
            If A = "XBD" Then
                B = 383.85
            End If
            If A = "XBE" Then
                B = 385.35
            End If
            If A = "XBF" Then
                B = 387.15
            End If
            If A = "XBG" Then
                B = 389.15
            End If
            If A = "XBH" Then
                B = 391.85
            End If
            If A = "XBI" Then
                B = 394.8
            End If
            If A = "XBJ" Then
                B = 397.25
            End If
            If A = "XBK" Then
                B = 399.8
            End If
            If A = "XBL" Then
                B = 402.3
            End If
            If A = "XBM" Then
                B = 404.7
            End If
            If A = "XBN" Then
                B = 406.95
            End If
            If A = "XBO" Then
                B = 409
            End If
            If A = "XBP" Then
                B = 410.9
            End If
            If A = "XBQ" Then
                B = 412.55
            End If
            If A = "XBR" Then
                B = 414.15
            End If
            If A = "XBS" Then
                B = 415.7
            End If
            If A = "XBT" Then
                B = 417.25
            End If
            If A = "XBU" Then
                B = 418.95
            End If
            If A = "XBV" Then
                B = 420.9
            End If
            If A = "XBW" Then
                B = 423.2
            End If
            If A = "XBX" Then
                B = 425.9
            End If
            If A = "XBY" Then
                B = 429.2
            End If
            If A = "XBZ" Then
                B = 433.15
            End If
            If A = "XBa" Then
                B = 437.95
            End If
            If A = "XBb" Then
                B = 443.75
            End If
            If A = "XBc" Then
                B = 450.75
            End If
            If A = "XBd" Then
                B = 459.2
            End If
            If A = "XBe" Then
                B = 469.3
            End If
            If A = "XBf" Then
                B = 481.5
            End If
            If A = "XBg" Then
                B = 496.2
            End If
            If A = "XBh" Then
                B = 513.9
            End If
            If A = "XBi" Then
                B = 535.35
            End If
            If A = "XBj" Then
                B = 561.5
            End If
            If A = "XBk" Then
                B = 593.7
            End If
            If A = "XBl" Then
                B = 633.9
            End If
            If A = "XBm" Then
                B = 685.05
            End If
            If A = "XBn" Then
                B = 751.8
            End If
            If A = "XBo" Then
                B = 842
            End If

            '                  ** Rate Period 17 **
            If A = "YBA" Then
                ' Period 17 holds the Y keys, from YBA 370.65 to YBo 881.75, with the minimum at
                ' YBB 369.45. Example: for A = "YBR", the Y tests before it fail and its own test
                ' sets B to 401. Every later test, through period 31, still runs and fails, so 401
                ' is returned.
                B = 370.65
            End If
            If A = "YBB" Then
                B = 369.45
            End If
            If A = "YBC" Then
                B = 369.75
            End If
            If A = "YBD" Then
                B = 370.85
            End If
            If A = "YBE" Then
                B = 372.35
            End If
            If A = "YBF" Then
                B = 374.1
            End If
            If A = "YBG" Then
                B = 376.05
            End If
            If A = "YBH" Then
                B = 378.7
            End If
            If A = "YBI" Then
                B = 381.55
            End If
            If A = "YBJ" Then
                B = 384
            End If
            If A = "YBK" Then
                B = 386.5
            End If
            If A = "YBL" Then
                B = 389
            End If
            If A = "YBM" Then
                B = 391.4
            End If
            If A = "YBN" Then
                B = 393.65
            End If
            If A = "YBO" Then
                B = 395.7
            End If
            If A = "YBP" Then
                B = 397.6
            End If
            If A = "YBQ" Then
                B = 399.35
            End If
            If A = "YBR" Then
                B = 401
            End If
            If A = "YBS" Then
                B = 402.65
            End If
            If A = "YBT" Then
                B = 404.3
            End If
            If A = "YBU" Then
                B = 406.15
            End If
            If A = "YBV" Then
                B = 408.3
            End If
            If A = "YBW" Then
                B = 410.75
            End If
            If A = "YBX" Then
                B = 413.7
            End If
            If A = "YBY" Then
                B = 417.3
            End If
            If A = "YBZ" Then
                B = 421.6
            End If
            If A = "YBa" Then
                B = 426.8
            End If
            If A = "YBb" Then
                B = 433.1
            End If
            If A = "YBc" Then
                B = 440.7
            End If
            If A = "YBd" Then
                B = 449.8
            End If
            If A = "YBe" Then
                B = 460.8
            End If
            If A = "YBf" Then
                B = 474
            End If
            If A = "YBg" Then
                B = 489.9
            End If
            If A = "YBh" Then
                B = 509.1
            End If
            If A = "YBi" Then
                B = 532.45
            End If
            If A = "YBj" Then
                B = 561
            End If
            If A = "YBk" Then
                B = 596.4
            End If
            If A = "YBl" Then
                B = 641.1
            End If
            If A = "YBm" Then
                B = 698.7
            End If
            If A = "YBn" Then
                B = 775.35
            End If
            If A = "YBo" Then
                B = 881.75
            End If

            '                  ** Rate Period 18 **
            If A = "ZBA" Then
                ' Period 18 holds the Z keys, the last of the S-to-Z group. ZBB, at 357.2, is the
                ' smallest value in the function. ZBo, at 932.65, is the highest end value of any
                ' S-to-Z section. The final step, ZBn 805.2 to ZBo, is +127.45.
                B = 358.4
            End If
            If A = "ZBB" Then
                B = 357.2
            End If
            If A = "ZBC" Then
                B = 357.55
            End If
            If A = "ZBD" Then
                B = 358.6
            End If
            If A = "ZBE" Then
                B = 360.05
            End If
            If A = "ZBF" Then
                B = 361.8
            End If
            If A = "ZBG" Then
                B = 363.65
            End If
            If A = "ZBH" Then
                B = 366.25
            End If
            If A = "ZBI" Then
                B = 369.1
            End If
            If A = "ZBJ" Then
                B = 371.5
            End If
            If A = "ZBK" Then
                B = 373.95
            End If
            If A = "ZBL" Then
                B = 376.4
            End If
            If A = "ZBM" Then
                B = 378.8
            End If
            If A = "ZBN" Then
                B = 381.05
            End If
            If A = "ZBO" Then
                B = 383.15
            End If
            If A = "ZBP" Then
                B = 385.1
            End If
            If A = "ZBQ" Then
                B = 386.9
            End If
            If A = "ZBR" Then
                B = 388.65
            End If
            If A = "ZBS" Then
                B = 390.4
            End If
            If A = "ZBT" Then
                B = 392.2
            End If
            If A = "ZBU" Then
                B = 394.2
            End If
            If A = "ZBV" Then
                B = 396.45
            End If
            If A = "ZBW" Then
                B = 399.15
            End If
            If A = "ZBX" Then
                B = 402.35
            End If
            If A = "ZBY" Then
                B = 406.25
            End If
            If A = "ZBZ" Then
                B = 410.95
            End If
            If A = "ZBa" Then
                B = 416.6
            End If
            If A = "ZBb" Then
                B = 423.4
            End If
            If A = "ZBc" Then
                B = 431.6
            End If
            If A = "ZBd" Then
                B = 441.5
            End If
            If A = "ZBe" Then
                B = 453.35
            End If
            If A = "ZBf" Then
                B = 467.6
            End If
            If A = "ZBg" Then
                B = 484.8
            End If
            If A = "ZBh" Then
                B = 505.55
            End If
            If A = "ZBi" Then
                B = 530.9
            End If
            If A = "ZBj" Then
                B = 562.1
            End If
            If A = "ZBk" Then
                B = 601.1
            End If
            If A = "ZBl" Then
                B = 650.95
            End If
            If A = "ZBm" Then
                B = 716.25
            End If
            If A = "ZBn" Then
                B = 805.2
            End If
            If A = "ZBo" Then
                B = 932.65
            End If

            '                  ** Rate Period 21 **
            If A = "KBI" Then
                ' Period 21 returns to the first letter K and covers KBI to KBn, the part of the K
                ' run below period 01's KBo to KBs. The values rise from 657.9 to 764.65, with
                ' very small steps in the middle: KBT 683.4, KBU 683.65 (+0.25), KBV 683.95
                ' (+0.3).
                B = 657.9
            End If
            If A = "KBJ" Then
                B = 661.45
            End If
            If A = "KBK" Then
                B = 665.1
            End If
            If A = "KBL" Then
                B = 668.7
            End If
            If A = "KBM" Then
                B = 672.1
            End If
            If A = "KBN" Then
                B = 675.1
            End If
            ' KBO (677.65) here and KBo (780.4) in period 01 differ only in the case of the third
            ' letter and live in different sections. Under binary comparison each text passes
            ' exactly one of the two tests.
            If A = "KBO" Then
                B = 677.65
            End If
            If A = "KBP" Then
                B = 679.65
            End If
            If A = "KBQ" Then
                B = 681.15
            End If
            If A = "KBR" Then
                B = 682.25
            End If
            If A = "KBS" Then
                B = 682.95
            End If
            If A = "KBT" Then
                B = 683.4
            End If
            If A = "KBU" Then
                B = 683.65
            End If
            If A = "KBV" Then
                B = 683.95
            End If
            If A = "KBW" Then
                B = 684.25
            End If
            If A = "KBX" Then
                B = 684.7
            End If
            If A = "KBY" Then
                B = 685.35
            End If
            If A = "KBZ" Then
                B = 686.3
            End If
            If A = "KBa" Then
                B = 687.6
            End If
            If A = "KBb" Then
                B = 689.25
            End If
            If A = "KBc" Then
                B = 691.35
            End If
            If A = "KBd" Then
                B = 693.95
            End If
            If A = "KBe" Then
                B = 697.1
            End If
            If A = "KBf" Then
                B = 700.8
            End If
            If A = "KBg" Then
                B = 705.2
            End If
            If A = "KBh" Then
                B = 710.25
            End If
            If A = "KBi" Then
                B = 716.15
            End If
            If A = "KBj" Then
                B = 723
            End If
            If A = "KBk" Then
                B = 731.05
            End If
            If A = "KBl" Then
                B = 740.4
            End If
            If A = "KBm" Then
                B = 751.5
            End If
            If A = "KBn" Then
                ' KBn, at 764.65, ends this section. The next K key, KBo, is handled in period 01
                ' at the top of the function. Because no key appears twice, moving either section
                ' would not change any result.
                B = 764.65
            End If

            '                  ** Rate Period 22 **
            If A = "MBg" Then
                ' Period 22 is the upper part of the M run, from MBg 655.6 to MBs 895.9,
                ' continuing period 03, which ended at MBf 650.25. The steps grow steadily: MBg to
                ' MBh is +6.25, and MBr to MBs is +47.65.
                B = 655.6
            End If
            If A = "MBh" Then
                B = 661.85
            End If
            If A = "MBi" Then
                B = 669.2
            End If
            If A = "MBj" Then
                B = 677.8
            End If
            If A = "MBk" Then
                B = 688
            End If
            If A = "MBl" Then
                B = 700.1
            End If
            If A = "MBm" Then
                B = 714.6
            End If
            If A = "MBn" Then
                B = 731.95
            End If
            If A = "MBo" Then
                B = 753
            End If
            If A = "MBp" Then
                B = 778.55
            End If
            If A = "MBq" Then
                B = 809.85
            End If
            If A = "MBr" Then
                B = 848.25
            End If
            If A = "MBs" Then
                B = 895.9
            End If

            '                  ** Rate Period 26 **
            If A = "NBF" Then
                ' Period 26 holds all the N keys, from NBF 567.7 to NBs 909.65, in one section.
                ' The K to Q runs all end at s. Each time the first letter advances by one, the
                ' run's first key moves one letter earlier: KBI, LBH, MBG, NBF, OBE, PBD, QBC.
                B = 567.7
            End If
            If A = "NBG" Then
                B = 570.3
            End If
            If A = "NBH" Then
                B = 574
            End If
            If A = "NBI" Then
                B = 578.05
            End If
            If A = "NBJ" Then
                B = 581.4
            End If
            If A = "NBK" Then
                B = 584.8
            End If
            If A = "NBL" Then
                B = 588.05
            End If
            If A = "NBM" Then
                B = 591.1
            End If
            If A = "NBN" Then
                B = 593.75
            End If
            If A = "NBO" Then
                B = 596
            End If
            If A = "NBP" Then
                B = 597.8
            End If
            If A = "NBQ" Then
                B = 599.2
            End If
            If A = "NBR" Then
                B = 600.2
            End If
            If A = "NBS" Then
                B = 601
            End If
            If A = "NBT" Then
                B = 601.6
            End If
            If A = "NBU" Then
                B = 602.1
            End If
            If A = "NBV" Then
                B = 602.65
            End If
            If A = "NBW" Then
                B = 603.35
            End If
            If A = "NBX" Then
                B = 604.25
            End If
            If A = "NBY" Then
                B = 605.45
            End If
            If A = "NBZ" Then
                B = 607
            End If
            If A = "NBa" Then
                B = 609
            End If
            If A = "NBb" Then
                B = 611.4
            End If
            If A = "NBc" Then
                B = 614.4
            End If
            If A = "NBd" Then
                B = 617.95
            End If
            If A = "NBe" Then
                B = 622.2
            End If
            If A = "NBf" Then
                B = 627.25
            End If
            If A = "NBg" Then
                B = 633.1
            End If
            If A = "NBh" Then
                B = 640.05
            End If
            If A = "NBi" Then
                B = 648.2
            End If
            If A = "NBj" Then
                B = 657.8
            End If
            If A = "NBk" Then
                B = 669.25
            End If
            If A = "NBl" Then
                B = 682.95
            End If
            If A = "NBm" Then
                B = 699.35
            End If
            If A = "NBn" Then
                B = 719.2
            End If
            If A = "NBo" Then
                B = 743.3
            End If
            If A = "NBp" Then
                B = 772.7
            End If
            If A = "NBq" Then
                B = 808.85
            End If
            If A = "NBr" Then
                B = 853.6
            End If
            If A = "NBs" Then
                ' NBs, at 909.65, is the top of the N run, +56.05 above NBr at 853.6. An N key
                ' below F, such as NBE, returns 0.
                B = 909.65
            End If

            '                  ** Rate Period 27 **
            If A = "OBE" Then
                ' Period 27 holds the O keys, from OBE 541.75 to OBs 929.8. Example: A = "OBk"
                ' passes only its own test and returns 652.4. A = "OBD" matches nothing, since the
                ' O run starts at E, and returns 0.
                B = 541.75
            End If
            If A = "OBF" Then
                B = 544.05
            End If
            If A = "OBG" Then
                B = 546.65
            End If
            If A = "OBH" Then
                B = 550.25
            End If
            If A = "OBI" Then
                B = 554.15
            End If
            If A = "OBJ" Then
                B = 557.4
            End If
            If A = "OBK" Then
                B = 560.65
            End If
            If A = "OBL" Then
                B = 563.8
            End If
            If A = "OBM" Then
                B = 566.75
            End If
            If A = "OBN" Then
                B = 569.3
            End If
            If A = "OBO" Then
                B = 571.5
            End If
            If A = "OBP" Then
                B = 573.25
            End If
            If A = "OBQ" Then
                B = 574.6
            End If
            If A = "OBR" Then
                B = 575.65
            End If
            If A = "OBS" Then
                B = 576.5
            End If
            If A = "OBT" Then
                B = 577.15
            End If
            If A = "OBU" Then
                B = 577.75
            End If
            If A = "OBV" Then
                B = 578.45
            End If
            If A = "OBW" Then
                B = 579.3
            End If
            If A = "OBX" Then
                B = 580.35
            End If
            If A = "OBY" Then
                B = 581.75
            End If
            If A = "OBZ" Then
                B = 583.5
            End If
            If A = "OBa" Then
                B = 585.7
            End If
            If A = "OBb" Then
                B = 588.4
            End If
            If A = "OBc" Then
                B = 591.65
            End If
            If A = "OBd" Then
                B = 595.6
            End If
            If A = "OBe" Then
                B = 600.2
            End If
            If A = "OBf" Then
                B = 605.7
            End If
            If A = "OBg" Then
                B = 612.2
            End If
            If A = "OBh" Then
                B = 619.8
            End If
            If A = "OBi" Then
                B = 628.85
            End If
            If A = "OBj" Then
                B = 639.6
            End If
            If A = "OBk" Then
                B = 652.4
            End If
            If A = "OBl" Then
                B = 667.8
            End If
            If A = "OBm" Then
                B = 686.4
            End If
            If A = "OBn" Then
                B = 708.9
            End If
            If A = "OBo" Then
                B = 736.35
            End If
            If A = "OBp" Then
                B = 770.05
            End If
            If A = "OBq" Then
                B = 811.7
            End If
            If A = "OBr" Then
                B = 863.75
            End If
            If A = "OBs" Then
                ' OBs ends the O run at 929.8, +66.05 above OBr at 863.75.
                B = 929.8
            End If

            '                  ** Rate Period 29 **
            If A = "PBD" Then
                ' Period 29 holds the P keys, from PBD 517.55 to PBs 957.4, and each value is
                ' above the one before it. PBf 585.6 to PBg 592.7 (+7.1) is a typical mid-run
                ' step, against +1.9 from PBD to PBE at the start.
                B = 517.55
            End If
            If A = "PBE" Then
                B = 519.45
            End If
            If A = "PBF" Then
                B = 521.7
            End If
            If A = "PBG" Then
                B = 524.25
            End If
            If A = "PBH" Then
                B = 527.75
            End If
            If A = "PBI" Then
                B = 531.55
            End If
            If A = "PBJ" Then
                B = 534.65
            End If
            If A = "PBK" Then
                B = 537.8
            End If
            If A = "PBL" Then
                B = 540.85
            End If
            If A = "PBM" Then
                B = 543.65
            End If
            If A = "PBN" Then
                B = 546.1
            End If
            If A = "PBO" Then
                B = 548.25
            End If
            If A = "PBP" Then
                B = 549.95
            End If
            If A = "PBQ" Then
                B = 551.35
            End If
            If A = "PBR" Then
                B = 552.4
            End If
            If A = "PBS" Then
                B = 553.3
            End If
            If A = "PBT" Then
                B = 554.05
            End If
            If A = "PBU" Then
                B = 554.8
            End If
            If A = "PBV" Then
                B = 555.6
            End If
            If A = "PBW" Then
                B = 556.6
            End If
            If A = "PBX" Then
                B = 557.8
            End If
            If A = "PBY" Then
                B = 559.4
            End If
            If A = "PBZ" Then
                B = 561.35
            End If
            If A = "PBa" Then
                B = 563.75
            End If
            If A = "PBb" Then
                B = 566.75
            End If
            If A = "PBc" Then
                B = 570.3
            End If
            If A = "PBd" Then
                B = 574.55
            End If
            If A = "PBe" Then
                B = 579.65
            End If
            If A = "PBf" Then
                B = 585.6
            End If
            If A = "PBg" Then
                B = 592.7
            End If
            If A = "PBh" Then
                B = 601.1
            End If
            If A = "PBi" Then
                B = 611.15
            End If
            If A = "PBj" Then
                B = 623.1
            End If
            If A = "PBk" Then
                B = 637.4
            End If
            If A = "PBl" Then
                B = 654.7
            End If
            If A = "PBm" Then
                B = 675.6
            End If
            If A = "PBn" Then
                B = 701.05
            End If
            If A = "PBo" Then
                B = 732.2
            End If
            If A = "PBp" Then
                B = 770.7
            End If
            If A = "PBq" Then
                B = 818.65
            End If
            If A = "PBr" Then
                B = 879.3
            End If
            If A = "PBs" Then
                ' PBs, at 957.4, is the top of the P run, and the step from PBr at 879.3 is +78.1.
                B = 957.4
            End If

            '                  ** Rate Period 31 **
            If A = "QBC" Then
                ' Period 31 supplies only QBC and QBD, the two lowest Q keys. They extend period
                ' 08 downward, with QBD at 497.45 sitting just below QBE at 499.35. A Q key below
                ' C, such as QBB, still falls through every test and returns 0.
                B = 496.15
            End If
            If A = "QBD" Then
                B = 497.45
            End If

            ' B is returned whether or not any test matched. An unknown key raises no error, so
            ' the caller must treat 0 as the no-match result.
            Return B

        End Function

    End Class

End Module
