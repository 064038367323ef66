Imports System.Data.OleDb
Imports System.IO.Compression
Imports System.Data.SQLite
Imports System.Management

Partial Public Class Common

    ''' <summary>
    ''' SVersion and SV carry the same build number in two formats; change both together so the two
    ''' labels agree.
    ''' </summary>
    Public Shared SVersion As String = "PAPW (180228)"
    ''' <summary>
    ''' Inside the brackets SV writes the build as "18.02.28" and SVersion writes it as "180228".
    ''' Dropping the dots and the "V " prefix turns the first into the second, which is how the two
    ''' can be checked against each other. SV also has two spaces before its opening bracket, and
    ''' any exact text comparison of the whole label has to keep them.
    ''' </summary>
    Public Shared SV As String = "Perfect Agent Plus  (V 18.02.28)"
    Public Shared PT As String = ""

    Public Shared HTML_Val As String = ""
    ''' <summary>
    ''' Each tax comes as a pair of fields: a multiplier equal to 1 plus the rate, and the bare
    ''' rate. For a premium of 1000, 1000 * FirstYear_Tax189 gives 1018 gross and 1000 *
    ''' Only_FirstYear_Tax189 gives 18 of tax. Change both fields of a pair together, or the gross
    ''' figure and the tax figure stop agreeing.
    ''' </summary>
    Public Shared FirstYear_Tax189 As Double = 1.018
    ''' <summary>
    ''' In each pair the bare rate is the multiplier minus 1, here 1.018 - 1 = 0.018. Both are
    ''' Double, so 1000 * 1.018 - 1000 and 1000 * 0.018 can differ in their last binary digits. Two
    ''' tax figures worked out these two ways need rounding to the same number of places before they
    ''' are compared.
    ''' </summary>
    Public Shared Only_FirstYear_Tax189 As Double = 0.018
    ''' <summary>
    ''' For a premium of 1000, this pair gives 1045 gross and 45 tax. The values are Double, so
    ''' products carry binary rounding error, and exact equality tests on computed amounts can fail.
    ''' </summary>
    Public Shared FirstYear_Tax As Double = 1.045
    ''' <summary>
    ''' For a premium of 2400, 2400 * 1.045 gives 2508 gross and 2400 * 0.045 gives 108 tax, and
    ''' 2508 - 2400 is also 108. This first-year rate is 2.5 times the 0.018 rate of the 189 pair,
    ''' which on the same 2400 gives only 43.2 of tax.
    ''' </summary>
    Public Shared Only_FirstYear_Tax As Double = 0.045
    ''' <summary>
    ''' This pair lists the bare rate first and the multiplier second, the reverse of the pairs
    ''' above. For 1000 it gives 22.5 tax and 1022.5 gross.
    ''' </summary>
    Public Shared Only_RestYear_Tax As Double = 0.0225
    ''' <summary>
    ''' The rest-year rate 0.0225 is exactly half of the first-year 0.045. A premium of 2400
    ''' therefore carries 54 of tax in later years against 108 in the first, and grosses to 2454
    ''' rather than 2508.
    ''' </summary>
    Public Shared RestYear_Tax As Double = 1.0225
    ''' <summary>
    ''' The 822 and 904 pairs hold the same values, 1.18 and 0.18, but they are separate fields, so
    ''' changing one leaves the other as it was. For 1000 each gives 1180 gross and 180 tax.
    ''' </summary>
    Public Shared FiserYear_Tax822 As Double = 1.18
    ''' <summary>
    ''' For 2400, the multiplier 1.18 gives 2832 gross and the rate 0.18 gives 432 of tax. That tax
    ''' is four times the 108 that the 0.045 pair gives on the same premium.
    ''' </summary>
    Public Shared FiserYear_Tax904 As Double = 1.18
    ''' <summary>
    ''' Each bare rate belongs to the multiplier with the same number: Only_FiserYear_Tax822 goes
    ''' with FiserYear_Tax822, and the 904 rate with the 904 multiplier. Changing only the 822 rate
    ''' means editing this field and the 822 multiplier, and leaving both 904 fields as they are.
    ''' </summary>
    Public Shared Only_FiserYear_Tax822 As Double = 0.18
    Public Shared Only_FiserYear_Tax904 As Double = 0.18
    ''' <summary>
    ''' These defaults are Public Shared and writable. A change made anywhere is seen by every later
    ''' reader in the process.
    ''' </summary>
    Public Shared PensionRet818 As Integer = 30
    ''' <summary>
    ''' Both fields are Integer. With Visual Basic's / operator, 30 / 7 yields a Double of about
    ''' 4.2857, while 30 \ 7 yields 4. Where Option Strict is off, storing a fractional value back
    ''' into either field rounds it to a whole number, with halves going to the even neighbour, so
    ''' 4.5 becomes 4 and 5.5 becomes 6.
    ''' </summary>
    Public Shared pensionNo As Integer = 7
    ''' <summary>
    ''' PenAmount, PenAge and PenNo are Integers starting at 0, so code that reads them before they
    ''' are set sees 0 rather than a missing value.
    ''' </summary>
    Public Shared PenAmount As Integer = 0
    Public Shared PenAge As Integer = 0
    Public Shared PenNo As Integer = 0

    ''' <summary>
    ''' The starting value is the text "NOT", not an empty string, so a length or emptiness check
    ''' already sees a value before anything is assigned. Under Option Compare Binary, the Visual
    ''' Basic default, = is case-sensitive, so "not" and "NOT" do not compare equal.
    ''' </summary>
    Public Shared Adresss As String = "NOT"
    Public Shared saveFileName As String = ""
    ''' <summary>
    ''' The path is fixed once, when Common is first used, from Application.StartupPath. The .mdb
    ''' file must therefore sit in the program's own folder, and every connection opened with this
    ''' string depends on it being there. The Jet 4.0 OLE DB provider is 32-bit only, so the process
    ''' must run as 32-bit for this connection to open.
    ''' </summary>
    Public Shared strConnAgent As String = String.Concat(New String() {"Provider=Microsoft.Jet.OLEDB.4.0;Data Source=", Application.StartupPath, "\PerfectNDB.mdb;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"})
    ''' <summary>
    ''' SecondSt is kept as text, so all ten digits stay exactly as written. Integer.Parse would
    ''' overflow on it, because 5555555555 is larger than Integer.MaxValue, 2147483647, whereas
    ''' Long.Parse can hold it.
    ''' </summary>
    Public Shared SecondSt As String = "5555555555"
    ''' <summary>
    ''' MoveBox is a shared Boolean that starts False, and one assignment anywhere in the process
    ''' changes what every later reader sees. Unlike the "True" and "False" text in the plan rows
    ''' below, it needs no parsing.
    ''' </summary>
    Public Shared MoveBox As Boolean = False
    ''' <summary>
    ''' One Random is shared for the whole process and seeded from the clock when Common is first
    ''' used. Reusing it avoids the repeated sequences that separate Random instances created in
    ''' quick succession can produce. System.Random is not thread-safe, so this instance is meant
    ''' for one thread only.
    ''' </summary>
    Public Shared rng As New Random()

    ''' <summary>
    ''' Shared constructor. It runs once, after the field initializers above and before any shared
    ''' member of Common is first used. Until it finishes, plan_val, RepFr2, statusType and
    ''' statusCode are Nothing, so no field initializer above may read them. All parts of this
    ''' partial class together may hold only one Shared Sub New.
    ''' </summary>
    Shared Sub New()

        ' Each plan row is five strings in fixed positions, with index 0 holding the plan number.
        ' Every value is text, so readers must parse it, for example Boolean.Parse on index 2
        ' ("True" or "False") and Integer.Parse on index 3. A value that does not parse throws.
        Dim anObject5(4) As String
        ' Index 0 is text, so matching a plan by string equality needs the exact form: "1" finds
        ' this row, but "01" or " 1" does not. Parsing both sides with Integer.Parse first makes
        ' "01" and "1" the same plan.
        anObject5(0) = "1"
        ' Every row in the table holds "9.5" at index 1. Double.Parse reads text using the current
        ' culture, so where the decimal separator is a comma this text does not come out as nine
        ' and a half. Parsing with CultureInfo.InvariantCulture gives 9.5 under any culture.
        anObject5(1) = "9.5"
        anObject5(2) = "False"
        anObject5(3) = "0"
        ' Every row holds "A" at index 4. Under the default Option Compare Binary, = compares
        ' letter case too, so a test for "a" would match no row.
        anObject5(4) = "A"


        ' A row's position in plan_val is not its plan number. Plan 1 is at index 0, plan 2 at
        ' index 1 and plan 3 at index 2, but plan 5 is at index 3 because there is no row for plan
        ' 4.
        Dim anObject7(4) As String
        anObject7(0) = "2"
        anObject7(1) = "9.5"
        ' Boolean.Parse ignores letter case and surrounding white space, so "True", "true" and "
        ' TRUE " all give True. Text such as "Yes" or "1" throws FormatException.
        anObject7(2) = "True"
        anObject7(3) = "5"
        anObject7(4) = "A"

        ' Variable names do not follow plan numbers: anObject71 holds plan 3 and anObject9 holds
        ' plan 5. Only the order in which the arrays are listed in plan_val decides where each row
        ' ends up.
        Dim anObject71(4) As String
        anObject71(0) = "3"
        anObject71(1) = "9.5"
        anObject71(2) = "True"
        anObject71(3) = "5"
        anObject71(4) = "A"

        Dim anObject9(4) As String
        anObject9(0) = "5"
        anObject9(1) = "9.5"
        anObject9(2) = "True"
        anObject9(3) = "5"
        anObject9(4) = "A"

        Dim anObject11(4) As String
        anObject11(0) = "7"
        anObject11(1) = "9.5"
        anObject11(2) = "False"
        ' Plan 7 is the first row that pairs "False" at index 2 with "5" at index 3, and plan 8
        ' below it does the same.
        anObject11(3) = "5"
        anObject11(4) = "A"

        Dim anObject13(4) As String
        anObject13(0) = "8"
        anObject13(1) = "9.5"
        anObject13(2) = "False"
        anObject13(3) = "5"
        anObject13(4) = "A"

        Dim anObject15(4) As String
        ' Plans 9 and 10 have no row. Plan 11, at index 6, holds "True" and "5" like plans 2, 3
        ' and 5, while plans 1, 7 and 8 before it hold "False".
        anObject15(0) = "11"
        anObject15(1) = "9.5"
        anObject15(2) = "True"
        anObject15(3) = "5"
        anObject15(4) = "A"

        Dim anObject17(4) As String
        anObject17(0) = "14"
        anObject17(1) = "9.5"
        anObject17(2) = "True"
        anObject17(3) = "5"
        anObject17(4) = "A"

        Dim anObject19(4) As String
        ' Plans 17, 19 and 20 to 26 all hold "False" and "0", while plan 18 among them holds
        ' "True" and "5", so neighbouring plan numbers do not share settings.
        anObject19(0) = "17"
        anObject19(1) = "9.5"
        anObject19(2) = "False"
        anObject19(3) = "0"
        anObject19(4) = "A"

        Dim anObject21(4) As String
        anObject21(0) = "18"
        anObject21(1) = "9.5"
        anObject21(2) = "True"
        anObject21(3) = "5"
        anObject21(4) = "A"

        ' anObject122 and anObject132 carry plans 19 and 20. They are listed in plan_val between
        ' anObject21 and anObject23, which keeps this part of the table in rising plan order: 18,
        ' 19, 20, 21.
        Dim anObject122(4) As String
        anObject122(0) = "19"
        anObject122(1) = "9.5"
        anObject122(2) = "False"
        anObject122(3) = "0"
        anObject122(4) = "A"

        Dim anObject132(4) As String
        anObject132(0) = "20"
        anObject132(1) = "9.5"
        anObject132(2) = "False"
        anObject132(3) = "0"
        anObject132(4) = "A"

        Dim anObject23(4) As String
        anObject23(0) = "21"
        anObject23(1) = "9.5"
        anObject23(2) = "False"
        anObject23(3) = "0"
        anObject23(4) = "A"

        Dim anObject25(4) As String
        anObject25(0) = "22"
        anObject25(1) = "9.5"
        anObject25(2) = "False"
        anObject25(3) = "0"
        anObject25(4) = "A"

        Dim anObject27(4) As String
        anObject27(0) = "23"
        anObject27(1) = "9.5"
        anObject27(2) = "False"
        anObject27(3) = "0"
        anObject27(4) = "A"

        Dim anObject29(4) As String
        anObject29(0) = "24"
        anObject29(1) = "9.5"
        anObject29(2) = "False"
        anObject29(3) = "0"
        anObject29(4) = "A"

        Dim anObject31(4) As String
        anObject31(0) = "25"
        anObject31(1) = "9.5"
        anObject31(2) = "False"
        anObject31(3) = "0"
        anObject31(4) = "A"

        Dim anObject33(4) As String
        anObject33(0) = "26"
        anObject33(1) = "9.5"
        anObject33(2) = "False"
        anObject33(3) = "0"
        anObject33(4) = "A"

        Dim anObject35(4) As String
        ' Plan 27 is the only "True" row from plan 19 to plan 39; plans 19 to 26, 28, 34 and 39
        ' all hold "False" and "0".
        anObject35(0) = "27"
        anObject35(1) = "9.5"
        anObject35(2) = "True"
        anObject35(3) = "5"
        anObject35(4) = "A"

        Dim anObject37(4) As String
        anObject37(0) = "28"
        anObject37(1) = "9.5"
        anObject37(2) = "False"
        anObject37(3) = "0"
        anObject37(4) = "A"

        Dim anObject39(4) As String
        ' The numbers go from 28 to 34 and then to 39, so plans 29 to 33 and 35 to 38 have no row.
        anObject39(0) = "34"
        anObject39(1) = "9.5"
        anObject39(2) = "False"
        anObject39(3) = "0"
        anObject39(4) = "A"

        Dim anObject41(4) As String
        anObject41(0) = "39"
        anObject41(1) = "9.5"
        anObject41(2) = "False"
        anObject41(3) = "0"
        anObject41(4) = "A"

        Dim anObject43(4) As String
        anObject43(0) = "41"
        anObject43(1) = "9.5"
        anObject43(2) = "False"
        anObject43(3) = "5"
        anObject43(4) = "A"

        Dim anObject45(4) As String
        ' Plan 43 holds "True" and "5". Its neighbours 41, 44 and 45 hold "False", with "5", "0"
        ' and "5" at index 3 in turn.
        anObject45(0) = "43"
        anObject45(1) = "9.5"
        anObject45(2) = "True"
        anObject45(3) = "5"
        anObject45(4) = "A"

        Dim anObject47(4) As String
        anObject47(0) = "44"
        anObject47(1) = "9.5"
        anObject47(2) = "False"
        anObject47(3) = "0"
        anObject47(4) = "A"

        Dim anObject49(4) As String
        anObject49(0) = "45"
        anObject49(1) = "9.5"
        anObject49(2) = "False"
        anObject49(3) = "5"
        anObject49(4) = "A"

        Dim anObject51(4) As String
        anObject51(0) = "46"
        anObject51(1) = "9.5"
        anObject51(2) = "False"
        anObject51(3) = "0"
        anObject51(4) = "A"

        Dim anObject53(4) As String
        ' Plans 47 and 48 hold "True" and "5", while plan 46 before them and plan 50 after them
        ' hold "False"; plan 49 has no row.
        anObject53(0) = "47"
        anObject53(1) = "9.5"
        anObject53(2) = "True"
        anObject53(3) = "5"
        anObject53(4) = "A"

        Dim anObject55(4) As String
        anObject55(0) = "48"
        anObject55(1) = "9.5"
        anObject55(2) = "True"
        anObject55(3) = "5"
        anObject55(4) = "A"

        Dim anObject57(4) As String
        anObject57(0) = "50"
        anObject57(1) = "9.5"
        anObject57(2) = "False"
        anObject57(3) = "5"
        anObject57(4) = "A"

        Dim anObject59(4) As String
        anObject59(0) = "51"
        anObject59(1) = "9.5"
        anObject59(2) = "False"
        anObject59(3) = "0"
        anObject59(4) = "A"

        Dim anObject61(4) As String
        anObject61(0) = "52"
        anObject61(1) = "9.5"
        anObject61(2) = "True"
        anObject61(3) = "5"
        anObject61(4) = "A"

        Dim anObject63(4) As String
        anObject63(0) = "53"
        anObject63(1) = "9.5"
        anObject63(2) = "False"
        anObject63(3) = "0"
        anObject63(4) = "A"

        Dim anObject65(4) As String
        ' Plans 54 to 57 have no row, so plan 58 follows plan 53 directly in plan_val, and plan 59
        ' is missing as well.
        anObject65(0) = "58"
        anObject65(1) = "9.5"
        anObject65(2) = "True"
        anObject65(3) = "5"
        anObject65(4) = "A"

        Dim anObject67(4) As String
        anObject67(0) = "60"
        anObject67(1) = "9.5"
        anObject67(2) = "False"
        anObject67(3) = "0"
        anObject67(4) = "A"

        Dim anObject69(4) As String
        anObject69(0) = "61"
        anObject69(1) = "9.5"
        anObject69(2) = "False"
        anObject69(3) = "5"
        anObject69(4) = "A"

        Dim anObject73(4) As String
        ' After plan 61 the next row is plan 73, at index 36, so plans 62 to 72 have no row.
        anObject73(0) = "73"
        anObject73(1) = "9.5"
        anObject73(2) = "False"
        anObject73(3) = "0"
        anObject73(4) = "A"

        Dim anObject75(4) As String
        anObject75(0) = "74"
        anObject75(1) = "9.5"
        anObject75(2) = "False"
        anObject75(3) = "0"
        anObject75(4) = "A"

        Dim anObject77(4) As String
        ' Plan 75 is the only "True" row from plan 73 to plan 87, and every other row in that
        ' range holds "False" and "0". Plans 82 and 83 have no row.
        anObject77(0) = "75"
        anObject77(1) = "9.5"
        anObject77(2) = "True"
        anObject77(3) = "5"
        anObject77(4) = "A"


        Dim anObject79(4) As String
        anObject79(0) = "76"
        anObject79(1) = "9.5"
        anObject79(2) = "False"
        anObject79(3) = "0"
        anObject79(4) = "A"

        Dim anObject81(4) As String
        anObject81(0) = "77"
        anObject81(1) = "9.5"
        anObject81(2) = "False"
        anObject81(3) = "0"
        anObject81(4) = "A"

        Dim anObject83(4) As String
        anObject83(0) = "78"
        anObject83(1) = "9.5"
        anObject83(2) = "False"
        anObject83(3) = "0"
        anObject83(4) = "A"

        Dim anObject85(4) As String
        anObject85(0) = "79"
        anObject85(1) = "9.5"
        anObject85(2) = "False"
        anObject85(3) = "0"
        anObject85(4) = "A"

        Dim anObject87(4) As String
        anObject87(0) = "80"
        anObject87(1) = "9.5"
        anObject87(2) = "False"
        anObject87(3) = "0"
        anObject87(4) = "A"

        Dim anObject89(4) As String
        anObject89(0) = "81"
        anObject89(1) = "9.5"
        anObject89(2) = "False"
        anObject89(3) = "0"
        anObject89(4) = "A"

        Dim anObject91(4) As String
        anObject91(0) = "84"
        anObject91(1) = "9.5"
        anObject91(2) = "False"
        anObject91(3) = "0"
        anObject91(4) = "A"

        Dim anObject93(4) As String
        anObject93(0) = "85"
        anObject93(1) = "9.5"
        anObject93(2) = "False"
        anObject93(3) = "0"
        anObject93(4) = "A"

        Dim anObject95(4) As String
        anObject95(0) = "86"
        anObject95(1) = "9.5"
        anObject95(2) = "False"
        anObject95(3) = "0"
        anObject95(4) = "A"

        Dim anObject97(4) As String
        anObject97(0) = "87"
        anObject97(1) = "9.5"
        anObject97(2) = "False"
        anObject97(3) = "0"
        anObject97(4) = "A"

        Dim anObject99(4) As String
        ' Plans 88 to 91 and 93 to 95 all hold "True" and "5", while plan 92 between them holds
        ' "False" and "0".
        anObject99(0) = "88"
        anObject99(1) = "9.5"
        anObject99(2) = "True"
        anObject99(3) = "5"
        anObject99(4) = "A"

        Dim anObject101(4) As String
        anObject101(0) = "89"
        anObject101(1) = "9.5"
        anObject101(2) = "True"
        anObject101(3) = "5"
        anObject101(4) = "A"

        Dim anObject103(4) As String
        anObject103(0) = "90"
        anObject103(1) = "9.5"
        anObject103(2) = "True"
        anObject103(3) = "5"
        anObject103(4) = "A"

        Dim anObject105(4) As String
        anObject105(0) = "91"
        anObject105(1) = "9.5"
        anObject105(2) = "True"
        anObject105(3) = "5"
        anObject105(4) = "A"

        Dim anObject107(4) As String
        anObject107(0) = "92"
        anObject107(1) = "9.5"
        anObject107(2) = "False"
        anObject107(3) = "0"
        anObject107(4) = "A"

        Dim anObject109(4) As String
        anObject109(0) = "93"
        anObject109(1) = "9.5"
        anObject109(2) = "True"
        anObject109(3) = "5"
        anObject109(4) = "A"

        Dim anObject111(4) As String
        anObject111(0) = "94"
        anObject111(1) = "9.5"
        anObject111(2) = "True"
        anObject111(3) = "5"
        anObject111(4) = "A"

        Dim anObject113(4) As String
        anObject113(0) = "95"
        anObject113(1) = "9.5"
        anObject113(2) = "True"
        anObject113(3) = "5"
        anObject113(4) = "A"

        Dim anObject115(4) As String
        anObject115(0) = "96"
        anObject115(1) = "9.5"
        anObject115(2) = "False"
        anObject115(3) = "5"
        anObject115(4) = "A"

        Dim anObject117(4) As String
        anObject117(0) = "97"
        anObject117(1) = "9.5"
        anObject117(2) = "False"
        anObject117(3) = "0"
        anObject117(4) = "A"

        Dim anObject119(4) As String
        ' Plans 98 to 100 have no row, and plan 101 sits at index 59, straight after plan 97.
        anObject119(0) = "101"
        anObject119(1) = "9.5"
        anObject119(2) = "False"
        anObject119(3) = "5"
        anObject119(4) = "A"

        Dim anObject121(4) As String
        anObject121(0) = "102"
        anObject121(1) = "9.5"
        anObject121(2) = "False"
        anObject121(3) = "5"
        anObject121(4) = "A"

        Dim anObject123(4) As String
        ' Plans 103 to 108 make six "True" rows in a row in plan_val, the longest such run in the
        ' table.
        anObject123(0) = "103"
        anObject123(1) = "9.5"
        anObject123(2) = "True"
        anObject123(3) = "5"
        anObject123(4) = "A"

        Dim anObject125(4) As String
        anObject125(0) = "104"
        anObject125(1) = "9.5"
        anObject125(2) = "True"
        anObject125(3) = "5"
        anObject125(4) = "A"

        Dim anObject127(4) As String
        anObject127(0) = "105"
        anObject127(1) = "9.5"
        anObject127(2) = "True"
        anObject127(3) = "5"
        anObject127(4) = "A"

        Dim anObject129(4) As String
        anObject129(0) = "106"
        anObject129(1) = "9.5"
        anObject129(2) = "True"
        anObject129(3) = "5"
        anObject129(4) = "A"

        Dim anObject131(4) As String
        anObject131(0) = "107"
        anObject131(1) = "9.5"
        anObject131(2) = "True"
        anObject131(3) = "5"
        anObject131(4) = "A"

        Dim anObject133(4) As String
        anObject133(0) = "108"
        anObject133(1) = "9.5"
        anObject133(2) = "True"
        anObject133(3) = "5"
        anObject133(4) = "A"

        Dim anObject135(4) As String
        ' Plans 109 to 113 all hold "False". Plans 109, 112 and 113 hold "5" at index 3, and plans
        ' 110 and 111 hold "0".
        anObject135(0) = "109"
        anObject135(1) = "9.5"
        anObject135(2) = "False"
        anObject135(3) = "5"
        anObject135(4) = "A"

        Dim anObject137(4) As String
        anObject137(0) = "110"
        anObject137(1) = "9.5"
        anObject137(2) = "False"
        anObject137(3) = "0"
        anObject137(4) = "A"

        Dim anObject139(4) As String
        anObject139(0) = "111"
        anObject139(1) = "9.5"
        anObject139(2) = "False"
        anObject139(3) = "0"
        anObject139(4) = "A"

        Dim anObject141(4) As String
        anObject141(0) = "112"
        anObject141(1) = "9.5"
        anObject141(2) = "False"
        anObject141(3) = "5"
        anObject141(4) = "A"

        Dim anObject143(4) As String
        anObject143(0) = "113"
        anObject143(1) = "9.5"
        anObject143(2) = "False"
        anObject143(3) = "5"
        anObject143(4) = "A"

        Dim anObject145(4) As String
        ' Plans 114 to 117 alternate: 114 and 117 hold "True" and "5", 115 holds "False" and "0",
        ' and 116 holds "False" and "5".
        anObject145(0) = "114"
        anObject145(1) = "9.5"
        anObject145(2) = "True"
        anObject145(3) = "5"
        anObject145(4) = "A"

        Dim anObject147(4) As String
        anObject147(0) = "115"
        anObject147(1) = "9.5"
        anObject147(2) = "False"
        anObject147(3) = "0"
        anObject147(4) = "A"

        Dim anObject149(4) As String
        anObject149(0) = "116"
        anObject149(1) = "9.5"
        anObject149(2) = "False"
        anObject149(3) = "5"
        anObject149(4) = "A"

        Dim anObject151(4) As String
        anObject151(0) = "117"
        anObject151(1) = "9.5"
        anObject151(2) = "True"
        anObject151(3) = "5"
        anObject151(4) = "A"

        Dim anObject153(4) As String
        ' Plans 118 to 120 have no row. Starting here, plans 121 to 126 each pair "False" with
        ' "5", six rows in a row.
        anObject153(0) = "121"
        anObject153(1) = "9.5"
        anObject153(2) = "False"
        anObject153(3) = "5"
        anObject153(4) = "A"

        Dim anObject155(4) As String
        anObject155(0) = "122"
        anObject155(1) = "9.5"
        anObject155(2) = "False"
        anObject155(3) = "5"
        anObject155(4) = "A"

        Dim anObject157(4) As String
        anObject157(0) = "123"
        anObject157(1) = "9.5"
        anObject157(2) = "False"
        anObject157(3) = "5"
        anObject157(4) = "A"

        Dim anObject159(4) As String
        anObject159(0) = "124"
        anObject159(1) = "9.5"
        anObject159(2) = "False"
        anObject159(3) = "5"
        anObject159(4) = "A"

        Dim anObject161(4) As String
        anObject161(0) = "125"
        anObject161(1) = "9.5"
        anObject161(2) = "False"
        anObject161(3) = "5"
        anObject161(4) = "A"

        Dim anObject163(4) As String
        anObject163(0) = "126"
        anObject163(1) = "9.5"
        anObject163(2) = "False"
        anObject163(3) = "5"
        anObject163(4) = "A"

        Dim anObject165(4) As String
        ' There is no row for plan 127 or plan 130, so plan 128 comes straight after 126 and plan
        ' 131 straight after 129.
        anObject165(0) = "128"
        anObject165(1) = "9.5"
        anObject165(2) = "False"
        anObject165(3) = "5"
        anObject165(4) = "A"

        Dim anObject167(4) As String
        anObject167(0) = "129"
        anObject167(1) = "9.5"
        anObject167(2) = "False"
        anObject167(3) = "5"
        anObject167(4) = "A"

        Dim anObject169(4) As String
        anObject169(0) = "131"
        anObject169(1) = "9.5"
        anObject169(2) = "False"
        anObject169(3) = "5"
        anObject169(4) = "A"

        Dim anObject171(4) As String
        anObject171(0) = "132"
        anObject171(1) = "9.5"
        anObject171(2) = "False"
        anObject171(3) = "0"
        anObject171(4) = "A"

        Dim anObject173(4) As String
        ' Plan 133 is the only "True" row from plan 121 to plan 148.
        anObject173(0) = "133"
        anObject173(1) = "9.5"
        anObject173(2) = "True"
        anObject173(3) = "5"
        anObject173(4) = "A"

        Dim anObject175(4) As String
        anObject175(0) = "135"
        anObject175(1) = "9.5"
        anObject175(2) = "False"
        anObject175(3) = "0"
        anObject175(4) = "A"

        Dim anObject177(4) As String
        anObject177(0) = "136"
        anObject177(1) = "9.5"
        anObject177(2) = "False"
        anObject177(3) = "0"
        anObject177(4) = "A"

        Dim anObject179(4) As String
        anObject179(0) = "137"
        anObject179(1) = "9.5"
        anObject179(2) = "False"
        anObject179(3) = "0"
        anObject179(4) = "A"

        Dim anObject181(4) As String
        ' Plans 134, 138 and 139 have no row, so plan 140 follows plan 137 directly.
        anObject181(0) = "140"
        anObject181(1) = "9.5"
        anObject181(2) = "False"
        anObject181(3) = "0"
        anObject181(4) = "A"

        Dim anObject183(4) As String
        anObject183(0) = "141"
        anObject183(1) = "9.5"
        anObject183(2) = "False"
        anObject183(3) = "0"
        anObject183(4) = "A"

        Dim anObject185(4) As String
        anObject185(0) = "142"
        anObject185(1) = "9.5"
        anObject185(2) = "False"
        anObject185(3) = "0"
        anObject185(4) = "A"

        Dim anObject187(4) As String
        ' Plan 143 sits at index 93. Integer.Parse turns its index 3 into 10, twice the value held
        ' by the "5" rows.
        anObject187(0) = "143"
        anObject187(1) = "9.5"
        anObject187(2) = "False"
        ' This is the only row whose index 3 is "10"; every other row holds "0" or "5" there.
        anObject187(3) = "10"
        anObject187(4) = "A"

        Dim anObject189(4) As String
        anObject189(0) = "144"
        anObject189(1) = "9.5"
        anObject189(2) = "False"
        anObject189(3) = "0"
        anObject189(4) = "A"

        Dim anObject191(4) As String
        anObject191(0) = "145"
        anObject191(1) = "9.5"
        anObject191(2) = "False"
        anObject191(3) = "0"
        anObject191(4) = "A"

        Dim anObject193(4) As String
        anObject193(0) = "146"
        anObject193(1) = "9.5"
        anObject193(2) = "False"
        anObject193(3) = "0"
        anObject193(4) = "A"

        Dim anObject195(4) As String
        anObject195(0) = "147"
        anObject195(1) = "9.5"
        anObject195(2) = "False"
        anObject195(3) = "0"
        anObject195(4) = "A"

        Dim anObject197(4) As String
        anObject197(0) = "148"
        anObject197(1) = "9.5"
        anObject197(2) = "False"
        anObject197(3) = "0"
        anObject197(4) = "A"

        Dim anObject199(4) As String
        ' Plans 149 and 150 hold "True" and "5", while 151 and 152 hold "False" and "5". Index 3
        ' is the same across all four, so only index 2 tells them apart.
        anObject199(0) = "149"
        anObject199(1) = "9.5"
        anObject199(2) = "True"
        anObject199(3) = "5"
        anObject199(4) = "A"

        Dim anObject201(4) As String
        anObject201(0) = "150"
        anObject201(1) = "9.5"
        anObject201(2) = "True"
        anObject201(3) = "5"
        anObject201(4) = "A"

        Dim anObject203(4) As String
        ' From plan 151 to plan 163, plans 158, 161 and 163 hold "0" at index 3 and the others
        ' hold "5". Plan 153 is the only one of them with "True".
        anObject203(0) = "151"
        anObject203(1) = "9.5"
        anObject203(2) = "False"
        anObject203(3) = "5"
        anObject203(4) = "A"

        Dim anObject205(4) As String
        anObject205(0) = "152"
        anObject205(1) = "9.5"
        anObject205(2) = "False"
        anObject205(3) = "5"
        anObject205(4) = "A"

        Dim anObject207(4) As String
        anObject207(0) = "153"
        anObject207(1) = "9.5"
        anObject207(2) = "True"
        anObject207(3) = "5"
        anObject207(4) = "A"

        Dim anObject209(4) As String
        anObject209(0) = "154"
        anObject209(1) = "9.5"
        anObject209(2) = "False"
        anObject209(3) = "5"
        anObject209(4) = "A"

        Dim anObject211(4) As String
        anObject211(0) = "155"
        anObject211(1) = "9.5"
        anObject211(2) = "False"
        anObject211(3) = "5"
        anObject211(4) = "A"

        Dim anObject213(4) As String
        anObject213(0) = "156"
        anObject213(1) = "9.5"
        anObject213(2) = "False"
        anObject213(3) = "5"
        anObject213(4) = "A"

        Dim anObject215(4) As String
        anObject215(0) = "157"
        anObject215(1) = "9.5"
        anObject215(2) = "False"
        anObject215(3) = "5"
        anObject215(4) = "A"

        Dim anObject217(4) As String
        anObject217(0) = "158"
        anObject217(1) = "9.5"
        anObject217(2) = "False"
        anObject217(3) = "0"
        anObject217(4) = "A"

        Dim anObject219(4) As String
        anObject219(0) = "159"
        anObject219(1) = "9.5"
        anObject219(2) = "False"
        anObject219(3) = "5"
        anObject219(4) = "A"

        Dim anObject221(4) As String
        anObject221(0) = "160"
        anObject221(1) = "9.5"
        anObject221(2) = "False"
        anObject221(3) = "5"
        anObject221(4) = "A"

        Dim anObject223(4) As String
        anObject223(0) = "161"
        anObject223(1) = "9.5"
        anObject223(2) = "False"
        anObject223(3) = "0"
        anObject223(4) = "A"

        Dim anObject225(4) As String
        anObject225(0) = "162"
        anObject225(1) = "9.5"
        anObject225(2) = "False"
        anObject225(3) = "5"
        anObject225(4) = "A"

        Dim anObject227(4) As String
        anObject227(0) = "163"
        anObject227(1) = "9.5"
        anObject227(2) = "False"
        anObject227(3) = "0"
        anObject227(4) = "A"

        Dim anObject229(4) As String
        ' Plan 164 sits at index 114 and is the only row in the table with "True" at index 2 and
        ' "0" at index 3.
        anObject229(0) = "164"
        anObject229(1) = "9.5"
        anObject229(2) = "True"
        ' This row pairs "True" at index 2 with "0" at index 3, and rows such as plan 41 pair
        ' "False" with "5". Index 3 cannot be inferred from index 2; each must be read on its own.
        anObject229(3) = "0"
        anObject229(4) = "A"

        Dim anObject231(4) As String
        anObject231(0) = "165"
        anObject231(1) = "9.5"
        anObject231(2) = "False"
        anObject231(3) = "5"
        anObject231(4) = "A"

        Dim anObject233(4) As String
        anObject233(0) = "166"
        anObject233(1) = "9.5"
        anObject233(2) = "False"
        anObject233(3) = "5"
        anObject233(4) = "A"

        Dim anObject235(4) As String
        ' From plan 167 to plan 191 every row holds "False" and "0", except plan 171, which holds
        ' "5", and plan 182, which has no row.
        anObject235(0) = "167"
        anObject235(1) = "9.5"
        anObject235(2) = "False"
        anObject235(3) = "0"
        anObject235(4) = "A"

        Dim anObject237(4) As String
        anObject237(0) = "168"
        anObject237(1) = "9.5"
        anObject237(2) = "False"
        anObject237(3) = "0"
        anObject237(4) = "A"

        Dim anObject239(4) As String
        anObject239(0) = "169"
        anObject239(1) = "9.5"
        anObject239(2) = "False"
        anObject239(3) = "0"
        anObject239(4) = "A"

        Dim anObject241(4) As String
        anObject241(0) = "170"
        anObject241(1) = "9.5"
        anObject241(2) = "False"
        anObject241(3) = "0"
        anObject241(4) = "A"

        Dim anObject243(4) As String
        anObject243(0) = "171"
        anObject243(1) = "9.5"
        anObject243(2) = "False"
        anObject243(3) = "5"
        anObject243(4) = "A"

        Dim anObject245(4) As String
        anObject245(0) = "172"
        anObject245(1) = "9.5"
        anObject245(2) = "False"
        anObject245(3) = "0"
        anObject245(4) = "A"

        Dim anObject247(4) As String
        anObject247(0) = "173"
        anObject247(1) = "9.5"
        anObject247(2) = "False"
        anObject247(3) = "0"
        anObject247(4) = "A"

        Dim anObject249(4) As String
        anObject249(0) = "174"
        anObject249(1) = "9.5"
        anObject249(2) = "False"
        anObject249(3) = "0"
        anObject249(4) = "A"

        Dim anObject251(4) As String
        anObject251(0) = "175"
        anObject251(1) = "9.5"
        anObject251(2) = "False"
        anObject251(3) = "0"
        anObject251(4) = "A"

        Dim anObject253(4) As String
        anObject253(0) = "176"
        anObject253(1) = "9.5"
        anObject253(2) = "False"
        anObject253(3) = "0"
        anObject253(4) = "A"

        Dim anObject255(4) As String
        anObject255(0) = "177"
        anObject255(1) = "9.5"
        anObject255(2) = "False"
        anObject255(3) = "0"
        anObject255(4) = "A"


        ' anObject2551 carries plan 178 and is listed in plan_val after anObject255, which holds
        ' plan 177. Its name breaks the numbering of its neighbours, but only its place in the
        ' list decides where the row ends up.
        Dim anObject2551(4) As String
        anObject2551(0) = "178"
        anObject2551(1) = "9.5"
        anObject2551(2) = "False"
        anObject2551(3) = "0"
        anObject2551(4) = "A"

        Dim anObject257(4) As String
        anObject257(0) = "179"
        anObject257(1) = "9.5"
        anObject257(2) = "False"
        anObject257(3) = "0"
        anObject257(4) = "A"

        Dim anObject259(4) As String
        anObject259(0) = "180"
        anObject259(1) = "9.5"
        anObject259(2) = "False"
        anObject259(3) = "0"
        anObject259(4) = "A"


        Dim anObject261(4) As String
        ' Plan 181 is at index 131, and plan 183 follows it at index 132.
        anObject261(0) = "181"
        anObject261(1) = "9.5"
        anObject261(2) = "False"
        anObject261(3) = "0"
        anObject261(4) = "A"



        ' There is no row for plan 182, and none for 198 further down, so a lookup for either
        ' finds nothing and callers need a not-found path.
        Dim anObject265(4) As String
        anObject265(0) = "183"
        anObject265(1) = "9.5"
        anObject265(2) = "False"
        anObject265(3) = "0"
        anObject265(4) = "A"

        Dim anObject267(4) As String
        anObject267(0) = "184"
        anObject267(1) = "9.5"
        anObject267(2) = "False"
        anObject267(3) = "0"
        anObject267(4) = "A"

        Dim anObject269(4) As String
        anObject269(0) = "185"
        anObject269(1) = "9.5"
        anObject269(2) = "False"
        anObject269(3) = "0"
        anObject269(4) = "A"

        Dim anObject271(4) As String
        anObject271(0) = "186"
        anObject271(1) = "9.5"
        anObject271(2) = "False"
        anObject271(3) = "0"
        anObject271(4) = "A"

        Dim anObject273(4) As String
        anObject273(0) = "187"
        anObject273(1) = "9.5"
        anObject273(2) = "False"
        anObject273(3) = "0"
        anObject273(4) = "A"

        Dim anObject275(4) As String
        anObject275(0) = "188"
        anObject275(1) = "9.5"
        anObject275(2) = "False"
        anObject275(3) = "0"
        anObject275(4) = "A"

        Dim anObject277(4) As String
        anObject277(0) = "189"
        anObject277(1) = "9.5"
        anObject277(2) = "False"
        anObject277(3) = "0"
        anObject277(4) = "A"

        Dim anObject279(4) As String
        anObject279(0) = "190"
        anObject279(1) = "9.5"
        anObject279(2) = "False"
        anObject279(3) = "0"
        anObject279(4) = "A"

        Dim anObject281(4) As String
        anObject281(0) = "191"
        anObject281(1) = "9.5"
        anObject281(2) = "False"
        anObject281(3) = "0"
        anObject281(4) = "A"

        Dim anObject283(4) As String
        ' From plan 183 to plan 199, only plans 192 and 195 hold "5" at index 3, and the rest hold
        ' "0".
        anObject283(0) = "192"
        anObject283(1) = "9.5"
        anObject283(2) = "False"
        anObject283(3) = "5"
        anObject283(4) = "A"

        Dim anObject285(4) As String
        anObject285(0) = "193"
        anObject285(1) = "9.5"
        anObject285(2) = "False"
        anObject285(3) = "0"
        anObject285(4) = "A"

        Dim anObject287(4) As String
        anObject287(0) = "194"
        anObject287(1) = "9.5"
        anObject287(2) = "False"
        anObject287(3) = "0"
        anObject287(4) = "A"

        Dim anObject289(4) As String
        anObject289(0) = "195"
        anObject289(1) = "9.5"
        anObject289(2) = "False"
        anObject289(3) = "5"
        anObject289(4) = "A"

        Dim anObject291(4) As String
        anObject291(0) = "196"
        anObject291(1) = "9.5"
        anObject291(2) = "False"
        anObject291(3) = "0"
        anObject291(4) = "A"

        Dim anObject293(4) As String
        anObject293(0) = "197"
        anObject293(1) = "9.5"
        anObject293(2) = "False"
        anObject293(3) = "0"
        anObject293(4) = "A"

        Dim anObject2931(4) As String
        ' Plan 199 is at index 147 and is the last row with a plan number below 200.
        anObject2931(0) = "199"
        anObject2931(1) = "9.5"
        anObject2931(2) = "False"
        anObject2931(3) = "0"
        anObject2931(4) = "A"


        ' Plan numbers jump from 199 to 801 here. The table lists known plans and is not a
        ' contiguous range of numbers.
        Dim anObject2933(4) As String
        ' From here to the end of the table, index 148 to 165, every row holds "False" and "0".
        anObject2933(0) = "801"
        anObject2933(1) = "9.5"
        anObject2933(2) = "False"
        anObject2933(3) = "0"
        anObject2933(4) = "A"


        Dim anObject2934(4) As String
        ' Plans 801 to 808 sit at indices 148 to 155 with no gaps, so within this run the index
        ' equals the plan number minus 653: 801 - 653 = 148. That arithmetic fails for every other
        ' row; plan 814, for example, is at 159, not 161.
        anObject2934(0) = "802"
        anObject2934(1) = "9.5"
        anObject2934(2) = "False"
        anObject2934(3) = "0"
        anObject2934(4) = "A"

        Dim anObject2935(4) As String
        anObject2935(0) = "803"
        anObject2935(1) = "9.5"
        anObject2935(2) = "False"
        anObject2935(3) = "0"
        anObject2935(4) = "A"


        Dim anObject2936(4) As String
        anObject2936(0) = "804"
        anObject2936(1) = "9.5"
        anObject2936(2) = "False"
        anObject2936(3) = "0"
        anObject2936(4) = "A"

        Dim anObject2937(4) As String
        anObject2937(0) = "805"
        anObject2937(1) = "9.5"
        anObject2937(2) = "False"
        anObject2937(3) = "0"
        anObject2937(4) = "A"


        Dim anObject2938(4) As String
        anObject2938(0) = "806"
        anObject2938(1) = "9.5"
        anObject2938(2) = "False"
        anObject2938(3) = "0"
        anObject2938(4) = "A"


        Dim anObject2939(4) As String
        anObject2939(0) = "807"
        anObject2939(1) = "9.5"
        anObject2939(2) = "False"
        anObject2939(3) = "0"
        anObject2939(4) = "A"

        Dim anObject2940(4) As String
        anObject2940(0) = "808"
        anObject2940(1) = "9.5"
        anObject2940(2) = "False"
        anObject2940(3) = "0"
        anObject2940(4) = "A"

        Dim anObject2941(4) As String
        ' Plans 809 to 813 have no row. After plan 808 at index 155, the table moves to plan 901
        ' at index 156.
        anObject2941(0) = "901"
        anObject2941(1) = "9.5"
        anObject2941(2) = "False"
        anObject2941(3) = "0"
        anObject2941(4) = "A"

        Dim anObject2942(4) As String
        anObject2942(0) = "902"
        anObject2942(1) = "9.5"
        anObject2942(2) = "False"
        anObject2942(3) = "0"
        anObject2942(4) = "A"

        Dim anObject2943(4) As String
        anObject2943(0) = "903"
        anObject2943(1) = "9.5"
        anObject2943(2) = "False"
        anObject2943(3) = "0"
        anObject2943(4) = "A"

        ' The 814 to 821 rows follow the 901 to 903 rows, so a plan's position in plan_val does
        ' not follow its plan number.
        Dim anObject2944(4) As String
        anObject2944(0) = "814"
        anObject2944(1) = "9.5"
        anObject2944(2) = "False"
        anObject2944(3) = "0"
        anObject2944(4) = "A"

        Dim anObject2945(4) As String
        anObject2945(0) = "815"
        anObject2945(1) = "9.5"
        anObject2945(2) = "False"
        anObject2945(3) = "0"
        anObject2945(4) = "A"


        Dim anObject2946(4) As String
        anObject2946(0) = "816"
        anObject2946(1) = "9.5"
        anObject2946(2) = "False"
        anObject2946(3) = "0"
        anObject2946(4) = "A"

        Dim anObject2947(4) As String
        anObject2947(0) = "817"
        anObject2947(1) = "9.5"
        anObject2947(2) = "False"
        anObject2947(3) = "0"
        anObject2947(4) = "A"

        Dim anObject2948(4) As String
        ' Plan 819 has no row, so plan 818 at index 163 is followed by plan 820 at index 164.
        anObject2948(0) = "818"
        anObject2948(1) = "9.5"
        anObject2948(2) = "False"
        anObject2948(3) = "0"
        anObject2948(4) = "A"

        Dim anObject2949(4) As String
        anObject2949(0) = "820"
        anObject2949(1) = "9.5"
        anObject2949(2) = "False"
        anObject2949(3) = "0"
        anObject2949(4) = "A"

        Dim anObject2950(4) As String
        ' Plan 821 is the last row, at index 165. A front-to-back scan for it compares all 166
        ' rows, as does a scan for a plan that has no row at all.
        anObject2950(0) = "821"
        anObject2950(1) = "9.5"
        anObject2950(2) = "False"
        anObject2950(3) = "0"
        anObject2950(4) = "A"

        ' The bound 165 gives 166 slots, and Visual Basic refuses to compile unless the
        ' initializer holds exactly that many rows. Adding or removing a plan row therefore means
        ' changing this bound as well. The rows are not in plan-number order (the 901 to 903 rows
        ' come before 814), so finding a plan takes a full scan, not a binary search.
        plan_val = New String(165)() {anObject5, anObject7, anObject71, anObject9, anObject11, anObject13, anObject15, anObject17, anObject19, anObject21, anObject122, anObject132, anObject23, anObject25, anObject27, anObject29, anObject31, anObject33, anObject35, anObject37, anObject39, anObject41, anObject43, anObject45, anObject47, anObject49, anObject51, anObject53, anObject55, anObject57, anObject59, anObject61, anObject63, anObject65, anObject67, anObject69, anObject73, anObject75, anObject77, anObject79, anObject81, anObject83, anObject85, anObject87, anObject89, anObject91, anObject93, anObject95, anObject97, anObject99, anObject101, anObject103, anObject105, anObject107, anObject109, anObject111, anObject113, anObject115, anObject117, anObject119, anObject121, anObject123, anObject125, anObject127, anObject129, anObject131, anObject133, anObject135, anObject137, anObject139, anObject141, anObject143, anObject145, anObject147, anObject149, anObject151, anObject153, anObject155, anObject157, anObject159, anObject161, anObject163, anObject165, anObject167, anObject169, anObject171, anObject173, anObject175, anObject177, anObject179, anObject181, anObject183, anObject185, anObject187, anObject189, anObject191, anObject193, anObject195, anObject197, anObject199, anObject201, anObject203, anObject205, anObject207, anObject209, anObject211, anObject213, anObject215, anObject217, anObject219, anObject221, anObject223, anObject225, anObject227, anObject229, anObject231, anObject233, anObject235, anObject237, anObject239, anObject241, anObject243, anObject245, anObject247, anObject249, anObject251, anObject253, anObject255, anObject2551, anObject257, anObject259, anObject261, anObject265, anObject267, anObject269, anObject271, anObject273, anObject275, anObject277, anObject279, anObject281, anObject283, anObject285, anObject287, anObject289, anObject291, anObject293, anObject2931, anObject2933, anObject2934, anObject2935, anObject2936, anObject2937, anObject2938, anObject2939, anObject2940, anObject2941, anObject2942, anObject2943, anObject2944, anObject2945, anObject2946, anObject2947, anObject2948, anObject2949, anObject2950}
        ' Visual Basic gives a backslash no escape meaning inside a string literal, so the "\"
        ' near the end is one ordinary character, and the literal ends with a space. Each
        ' character's position depends on those before it, so inserting or removing one shifts
        ' every character after it.
        Common.RepFr2 = "xxxxFGHIJopabcQRSTUVW456789XdefqrstuvwxyzABCDEKLMNO~!,(/=-`@#$%^&*.)_+{}|?><[]\ "

        ' statusType and statusCode are parallel arrays matched by position. For example,
        ' statusCode(2) "21" goes with statusType(2) "In force policy". Both have bound 35, so
        ' each holds 36 entries. Inserting or removing an entry in one without the other shifts
        ' every later pairing.
        statusType = New String(35) {"Cancelled Policy -FP cheque Dishonoured", "Cancelled during cooling off period", _
          "In force policy", _
          "Reduced Paid Up", _
          "Fully Paid Up", _
          "Single Premium", _
          "Lapsed without SV", _
          "Lapsed with GSV", _
          "Surrendered", _
          "Auto Premium Loan", _
          "PWB period in CDA (no premiums required)", _
          "PWB period because of Disability", _
          "Discounted Claim", _
          "Duplicate", _
          "Risk Suspended", _
          "Death Claim reported in lapsed policy", _
          "Death Claim reported where policy is not in lapsed", _
          "Maturity Claim admitted/Expired Term Ass/Exp of Def Period", _
          "Maturity Claim Admitted", _
          "Death Claim Admitted", _
          "Death Claim Admitted", _
          "Death of Child before vesting", _
          "Second Death Claim in Jeevan Sathi", _
          "Death of LA in Ulip (after booking of surrender & before 3 years )", _
          "Policy Surrendered/Discounted", _
          "Death Claim Paid", _
          "Maturity Claim Paid", _
          "Policy Cancelled", _
          "Transferred Out to another DO", _
          "Transferred out to another Branch", _
          "Transferred out to SSS/GSD (same BO)", _
          "Transferred from SSS/GSD ( same BO)", _
          "Sickness Claim in AshaDeep", _
          "Life Assd Married in Jeevan Sukanya", _
          "Surgical Claim in Asha Deep", _
          "Payment of death claim after maturity"}

        ' Codes are strings, so a match needs the exact text. "21" finds its description, but "
        ' 21" or "021" does not. Codes that are not listed, such as "77", "80" and "90", have no
        ' description. "Death Claim Admitted" appears at the positions of both "74" and "75", so
        ' looking up a code by its description returns only the first of the two.
        statusCode = New String(35) {"11", "12", "21", "31", "32", "33", "41", "42", "43", "51", "61", "62", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "78", "79", "81", "82", "83", "84", "85", "86", "87", "88", "89", "91", "92", "93"}

    End Sub

End Class
