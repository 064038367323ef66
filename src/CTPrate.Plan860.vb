' Maps a three-character code to a fixed Double rate, using hard-coded assignments with no lookup
' structure. The first two characters select one of six rows (PK, QL, RM, SN, TO, UP) and the
' third selects a column. Within each column the value falls from PK down to UP. Each If is tested
' on every call, not chained with ElseIf, so all comparisons run and the last matching line would
' win. A code with no matching line leaves B unassigned here, so the caller gets whatever B
' already held.
Imports System.Data.SQLite
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Bitmap
Imports System.Threading.Thread
Partial Module CTPrate
    Partial Class CTPRateTables
        ''' <summary>
        ''' B is not declared in this function, so it refers to a variable outside it. Results
        ''' depend only on A when A matches a line, and on B's earlier value when it does not, so a
        ''' miss never raises an error. For example, Plan860("SNG") assigns 94.5 at the next lines
        ''' and returns it; Plan860("XXX") matches nothing and returns B unchanged.
        ''' </summary>
        Public Shared Function Plan860(ByVal A As String) As Double
            ' Column G is split: the RM, SN, TO and UP entries are here, while PKG and QLG sit at
            ' the very end of the list. Moving or deleting either group changes the result for
            ' those codes.
            If A = "RMG" Then B = 101.8
            If A = "SNG" Then B = 94.5
            If A = "TOG" Then B = 88.25
            If A = "UPG" Then B = 83.95
            If A = "PKH" Then B = 120.8
            If A = "QLH" Then B = 110.45
            If A = "RMH" Then B = 101.9
            If A = "SNH" Then B = 94.6
            If A = "TOH" Then B = 88.35
            If A = "UPH" Then B = 84.05
            If A = "PKI" Then B = 120.9
            If A = "QLI" Then B = 110.6
            ' Worked trace: Plan860("RMI") tests every line, matches only here, sets B to 102 and
            ' returns 102.0.
            If A = "RMI" Then B = 102
            If A = "SNI" Then B = 94.75
            If A = "TOI" Then B = 88.5
            If A = "UPI" Then B = 84.15
            If A = "PKJ" Then B = 121
            If A = "QLJ" Then B = 110.7
            If A = "RMJ" Then B = 102.1
            If A = "SNJ" Then B = 94.8
            If A = "TOJ" Then B = 88.55
            If A = "UPJ" Then B = 84.25
            If A = "PKK" Then B = 121.1
            If A = "QLK" Then B = 110.8
            If A = "RMK" Then B = 102.2
            If A = "SNK" Then B = 94.9
            If A = "TOK" Then B = 88.65
            If A = "UPK" Then B = 84.35
            If A = "PKL" Then B = 121.2
            If A = "QLL" Then B = 110.9
            If A = "RML" Then B = 102.3
            If A = "SNL" Then B = 95
            If A = "TOL" Then B = 88.75
            If A = "UPL" Then B = 84.4
            If A = "PKM" Then B = 121.3
            If A = "QLM" Then B = 111
            If A = "RMM" Then B = 102.4
            If A = "SNM" Then B = 95.1
            If A = "TOM" Then B = 88.85
            If A = "UPM" Then B = 84.5
            If A = "PKN" Then B = 121.4
            If A = "QLN" Then B = 111.05
            If A = "RMN" Then B = 102.45
            If A = "SNN" Then B = 95.2
            If A = "TON" Then B = 88.9
            If A = "UPN" Then B = 84.6
            If A = "PKO" Then B = 121.45
            If A = "QLO" Then B = 111.15
            If A = "RMO" Then B = 102.55
            If A = "SNO" Then B = 95.25
            If A = "TOO" Then B = 89
            If A = "UPO" Then B = 84.65
            If A = "PKP" Then B = 121.55
            If A = "QLP" Then B = 111.2
            If A = "RMP" Then B = 102.6
            If A = "SNP" Then B = 95.3
            If A = "TOP" Then B = 89.05
            If A = "UPP" Then B = 84.7
            If A = "PKQ" Then B = 121.6
            If A = "QLQ" Then B = 111.25
            If A = "RMQ" Then B = 102.65
            If A = "SNQ" Then B = 95.35
            If A = "TOQ" Then B = 89.1
            If A = "UPQ" Then B = 84.75
            ' Adjacent columns can share a value: PKQ and PKR are both 121.6, and TOQ and TOR are
            ' both 89.1. Any such rate must be changed in each column separately.
            If A = "PKR" Then B = 121.6
            If A = "QLR" Then B = 111.3
            If A = "RMR" Then B = 102.65
            If A = "SNR" Then B = 95.4
            If A = "TOR" Then B = 89.1
            If A = "UPR" Then B = 84.8
            If A = "PKS" Then B = 121.65
            If A = "QLS" Then B = 111.3
            If A = "RMS" Then B = 102.7
            If A = "SNS" Then B = 95.4
            If A = "TOS" Then B = 89.15
            If A = "UPS" Then B = 84.8
            If A = "PKT" Then B = 121.65
            If A = "QLT" Then B = 111.3
            If A = "RMT" Then B = 102.7
            If A = "SNT" Then B = 95.45
            If A = "TOT" Then B = 89.15
            If A = "UPT" Then B = 84.85
            If A = "PKU" Then B = 121.65
            If A = "QLU" Then B = 111.35
            If A = "RMU" Then B = 102.75
            If A = "SNU" Then B = 95.45
            If A = "TOU" Then B = 89.2
            If A = "UPU" Then B = 84.85
            If A = "PKV" Then B = 121.7
            If A = "QLV" Then B = 111.35
            If A = "RMV" Then B = 102.75
            If A = "SNV" Then B = 95.45
            If A = "TOV" Then B = 89.2
            If A = "UPV" Then B = 84.9
            If A = "PKW" Then B = 121.7
            If A = "QLW" Then B = 111.35
            If A = "RMW" Then B = 102.75
            If A = "SNW" Then B = 95.5
            If A = "TOW" Then B = 89.25
            If A = "UPW" Then B = 84.9
            If A = "PKX" Then B = 121.7
            If A = "QLX" Then B = 111.4
            If A = "RMX" Then B = 102.8
            If A = "SNX" Then B = 95.5
            If A = "TOX" Then B = 89.25
            If A = "UPX" Then B = 84.95
            If A = "PKY" Then B = 121.75
            If A = "QLY" Then B = 111.4
            If A = "RMY" Then B = 102.8
            If A = "SNY" Then B = 95.55
            If A = "TOY" Then B = 89.3
            If A = "UPY" Then B = 85
            If A = "PKZ" Then B = 121.75
            If A = "QLZ" Then B = 111.45
            If A = "RMZ" Then B = 102.85
            If A = "SNZ" Then B = 95.6
            If A = "TOZ" Then B = 89.35
            If A = "UPZ" Then B = 85.05
            ' The third character is compared with String "=". Under the default binary Option
            ' Compare this is case-sensitive, so "PKa" here and "PKA" are different keys. If
            ' Option Compare Text were in effect, an upper- and lower-case key would both match,
            ' and the later line in this list would decide B.
            If A = "PKa" Then B = 121.8
            If A = "QLa" Then B = 111.5
            If A = "RMa" Then B = 102.9
            If A = "SNa" Then B = 95.65
            If A = "TOa" Then B = 89.4
            If A = "UPa" Then B = 85.1
            If A = "PKb" Then B = 121.85
            If A = "QLb" Then B = 111.55
            If A = "RMb" Then B = 102.95
            If A = "SNb" Then B = 95.7
            If A = "TOb" Then B = 89.45
            If A = "UPb" Then B = 85.15
            If A = "PKc" Then B = 121.9
            If A = "QLc" Then B = 111.6
            If A = "RMc" Then B = 103.05
            If A = "SNc" Then B = 95.75
            If A = "TOc" Then B = 89.55
            If A = "UPc" Then B = 85.25
            If A = "PKd" Then B = 122
            If A = "QLd" Then B = 111.7
            If A = "RMd" Then B = 103.1
            If A = "SNd" Then B = 95.85
            If A = "TOd" Then B = 89.65
            If A = "UPd" Then B = 85.35
            If A = "PKe" Then B = 122.05
            If A = "QLe" Then B = 111.8
            If A = "RMe" Then B = 103.2
            If A = "SNe" Then B = 95.95
            If A = "TOe" Then B = 89.75
            If A = "UPe" Then B = 85.5
            If A = "PKf" Then B = 122.15
            If A = "QLf" Then B = 111.9
            If A = "RMf" Then B = 103.35
            If A = "SNf" Then B = 96.1
            If A = "TOf" Then B = 89.9
            If A = "UPf" Then B = 85.65
            If A = "PKg" Then B = 122.3
            If A = "QLg" Then B = 112
            If A = "RMg" Then B = 103.45
            If A = "SNg" Then B = 96.25
            If A = "TOg" Then B = 90.05
            If A = "UPg" Then B = 85.8
            If A = "PKh" Then B = 122.45
            If A = "QLh" Then B = 112.15
            If A = "RMh" Then B = 103.65
            If A = "SNh" Then B = 96.4
            If A = "TOh" Then B = 90.25
            If A = "UPh" Then B = 86
            ' In the lower-case columns the step between neighbouring columns widens. For example,
            ' PK rises 0.15 from h to i but 1.0 from y to z. So a rate cannot be interpolated from
            ' the previous column; it must be read from its own line.
            If A = "PKi" Then B = 122.6
            If A = "QLi" Then B = 112.35
            If A = "RMi" Then B = 103.8
            If A = "SNi" Then B = 96.6
            If A = "TOi" Then B = 90.45
            If A = "UPi" Then B = 86.25
            If A = "PKj" Then B = 122.8
            If A = "QLj" Then B = 112.55
            If A = "RMj" Then B = 104
            If A = "SNj" Then B = 96.8
            If A = "TOj" Then B = 90.65
            If A = "UPj" Then B = 86.5
            If A = "PKk" Then B = 123
            If A = "QLk" Then B = 112.75
            If A = "RMk" Then B = 104.25
            If A = "SNk" Then B = 97.05
            If A = "TOk" Then B = 90.95
            If A = "UPk" Then B = 86.75
            If A = "PKl" Then B = 123.25
            If A = "QLl" Then B = 113
            If A = "RMl" Then B = 104.5
            If A = "SNl" Then B = 97.35
            If A = "TOl" Then B = 91.25
            If A = "UPl" Then B = 87.1
            If A = "PKm" Then B = 123.5
            If A = "QLm" Then B = 113.3
            If A = "RMm" Then B = 104.8
            If A = "SNm" Then B = 97.7
            If A = "TOm" Then B = 91.6
            If A = "UPm" Then B = 87.45
            If A = "PKn" Then B = 123.8
            If A = "QLn" Then B = 113.6
            If A = "RMn" Then B = 105.15
            If A = "SNn" Then B = 98.05
            If A = "TOn" Then B = 91.95
            If A = "UPn" Then B = 87.85
            If A = "PKo" Then B = 124.15
            If A = "QLo" Then B = 114
            If A = "RMo" Then B = 105.55
            If A = "SNo" Then B = 98.45
            If A = "TOo" Then B = 92.4
            If A = "UPo" Then B = 88.3
            If A = "PKp" Then B = 124.55
            If A = "QLp" Then B = 114.4
            If A = "RMp" Then B = 106
            If A = "SNp" Then B = 98.9
            If A = "TOp" Then B = 92.85
            If A = "UPp" Then B = 88.8
            If A = "PKq" Then B = 125
            If A = "QLq" Then B = 114.85
            If A = "RMq" Then B = 106.45
            If A = "SNq" Then B = 99.4
            If A = "TOq" Then B = 93.35
            If A = "UPq" Then B = 89.35
            If A = "PKr" Then B = 125.5
            If A = "QLr" Then B = 115.4
            If A = "RMr" Then B = 107
            If A = "SNr" Then B = 99.95
            If A = "TOr" Then B = 93.95
            If A = "UPr" Then B = 90
            If A = "PKs" Then B = 126.05
            If A = "QLs" Then B = 115.95
            If A = "RMs" Then B = 107.6
            If A = "SNs" Then B = 100.55
            If A = "TOs" Then B = 94.6
            If A = "UPs" Then B = 90.65
            If A = "PKt" Then B = 126.7
            If A = "QLt" Then B = 116.6
            If A = "RMt" Then B = 108.25
            If A = "SNt" Then B = 101.25
            If A = "TOt" Then B = 95.3
            If A = "UPt" Then B = 91.4
            If A = "PKu" Then B = 127.4
            If A = "QLu" Then B = 117.3
            If A = "RMu" Then B = 109
            If A = "SNu" Then B = 102
            If A = "TOu" Then B = 96.05
            If A = "UPu" Then B = 92.2
            If A = "PKv" Then B = 128.15
            If A = "QLv" Then B = 118.05
            If A = "RMv" Then B = 109.75
            If A = "SNv" Then B = 102.8
            If A = "TOv" Then B = 96.9
            If A = "UPv" Then B = 93.05
            If A = "PKw" Then B = 128.95
            If A = "QLw" Then B = 118.9
            If A = "RMw" Then B = 110.6
            If A = "SNw" Then B = 103.7
            If A = "TOw" Then B = 97.8
            If A = "UPw" Then B = 94
            If A = "PKx" Then B = 129.85
            If A = "QLx" Then B = 119.8
            If A = "RMx" Then B = 111.55
            If A = "SNx" Then B = 104.6
            If A = "TOx" Then B = 98.75
            If A = "UPx" Then B = 95
            If A = "PKy" Then B = 130.75
            If A = "QLy" Then B = 120.75
            If A = "RMy" Then B = 112.5
            If A = "SNy" Then B = 105.6
            If A = "TOy" Then B = 99.75
            If A = "UPy" Then B = 96.1
            If A = "PKz" Then B = 131.75
            If A = "QLz" Then B = 121.8
            If A = "RMz" Then B = 113.55
            If A = "SNz" Then B = 106.65
            If A = "TOz" Then B = 100.85
            If A = "UPz" Then B = 97.25
            ' These keys use characters outside ASCII. The string literals only match if the
            ' source file is saved and compiled in an encoding that keeps these characters intact,
            ' and callers must pass the same characters.
            If A = "PKž" Then B = 132.8
            If A = "QLž" Then B = 122.85
            If A = "RMž" Then B = 114.65
            If A = "SNž" Then B = 107.8
            If A = "TOž" Then B = 102
            If A = "UPž" Then B = 98.45
            If A = "PKŸ" Then B = 133.9
            If A = "QLŸ" Then B = 123.95
            If A = "RMŸ" Then B = 115.8
            If A = "SNŸ" Then B = 108.95
            If A = "TOŸ" Then B = 103.2
            If A = "UPŸ" Then B = 99.7
            ' Column À is the last with all six rows. From here the top values pass 135, and later
            ' columns drop rows from the UP end.
            If A = "PKÀ" Then B = 135.05
            If A = "QLÀ" Then B = 125.15
            If A = "RMÀ" Then B = 117
            If A = "SNÀ" Then B = 110.2
            If A = "TOÀ" Then B = 104.5
            If A = "UPÀ" Then B = 101.05
            If A = "PKÁ" Then B = 136.25
            If A = "QLÁ" Then B = 126.4
            If A = "RMÁ" Then B = 118.25
            If A = "SNÁ" Then B = 111.5
            If A = "TOÁ" Then B = 105.85
            If A = "UPÁ" Then B = 102.5
            If A = "PKÂ" Then B = 137.55
            If A = "QLÂ" Then B = 127.7
            If A = "RMÂ" Then B = 119.6
            ' Column Â has no UP entry, so Plan860("UPÂ") matches nothing and returns the existing
            ' B.
            If A = "SNÂ" Then B = 112.9
            If A = "TOÂ" Then B = 107.3
            ' Each column from Ã onward has one row fewer than the one before. Ã stops at SN, Ä at
            ' RM, and Å at QL, so codes for the missing lower rows fall through unassigned.
            If A = "PKÃ" Then B = 138.9
            If A = "QLÃ" Then B = 129.05
            If A = "RMÃ" Then B = 121.05
            If A = "SNÃ" Then B = 114.4
            If A = "PKÄ" Then B = 140.3
            If A = "QLÄ" Then B = 130.55
            If A = "RMÄ" Then B = 122.55
            If A = "PKÅ" Then B = 141.85
            If A = "QLÅ" Then B = 132.1
            ' PKÇ is the only entry in its column and holds the largest rate in the table, 143.5.
            If A = "PKÇ" Then B = 143.5
            ' The upper-case A to F columns come after the accented ones, so list order does not
            ' follow the column sequence. Column A has only SN, TO and UP; column B adds RM.
            ' Plan860("PKA") or Plan860("QLB") finds no line and returns the existing B.
            If A = "SNA" Then B = 94.5
            If A = "TOA" Then B = 88.25
            If A = "UPA" Then B = 83.9
            If A = "RMB" Then B = 101.65
            If A = "SNB" Then B = 94.5
            If A = "TOB" Then B = 88.25
            If A = "UPB" Then B = 83.9
            ' Column C starts at QL and has no PK entry. Columns D, E and F then have all six
            ' rows.
            If A = "QLC" Then B = 110.2
            If A = "RMC" Then B = 101.65
            If A = "SNC" Then B = 94.5
            If A = "TOC" Then B = 88.25
            If A = "UPC" Then B = 83.9
            ' In columns A to F many values repeat the starting level. SN is 94.5, TO is 88.25 and
            ' UP is 83.9 in every one of them, while PK, QL and RM edge upward.
            If A = "PKD" Then B = 120.55
            If A = "QLD" Then B = 110.2
            If A = "RMD" Then B = 101.65
            If A = "SND" Then B = 94.5
            If A = "TOD" Then B = 88.25
            If A = "UPD" Then B = 83.9
            If A = "PKE" Then B = 120.55
            If A = "QLE" Then B = 110.25
            If A = "RME" Then B = 101.65
            If A = "SNE" Then B = 94.5
            If A = "TOE" Then B = 88.25
            If A = "UPE" Then B = 83.9
            If A = "PKF" Then B = 120.6
            If A = "QLF" Then B = 110.3
            If A = "RMF" Then B = 101.7
            If A = "SNF" Then B = 94.5
            If A = "TOF" Then B = 88.25
            If A = "UPF" Then B = 83.9
            ' PKG and QLG complete column G, whose other four rows are at the top of the function.
            ' Trace: Plan860("PKG") matches only here, giving 120.7.
            If A = "PKG" Then B = 120.7
            If A = "QLG" Then B = 110.35

            ' Returns B, widened or converted to Double as the function's return type. The
            ' literals are decimal, so a value such as 101.8 is the nearest binary Double to it,
            ' not an exact decimal.
            Return B
        End Function
    End Class
End Module
