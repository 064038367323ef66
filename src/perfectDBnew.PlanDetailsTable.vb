' Builds PlanDB's in-memory table of plans as a jagged String array, filled once by the shared
' constructor so every later read of PlanDetails sees all rows. Each row describes one plan with
' 15 text fields in a fixed column order. Every field, numeric or not, is stored as a String, so
' callers parse values themselves and must cope with empty fields. Rows are addressed by position
' rather than by code, so finding a plan by its code means scanning the rows. Nothing in this file
' reads from or writes to a database.
Imports System.Data.SQLite
Imports System.Runtime.InteropServices

Partial Module perfectDBnew

    Partial Class PlanDB

        ''' <summary>
        ''' Shared constructor: the runtime runs it once, before the first use of any Shared member
        ''' of PlanDB, even when several threads reach the class at once. The whole plan table is built
        ''' in memory here, and nothing else runs in this Sub.
        ''' </summary>
        Shared Sub New()
            ' New String(121)() {} gives an upper bound, not a length. It makes 122 row slots,
            ' indices 0 to 121, and each is Nothing until it is assigned below. The assignments
            ' that follow fill every index exactly once, so no slot is left Nothing. Adding a row
            ' means raising this bound as well. Assigning PlanDetails(122) while the bound is
            ' still 121 throws IndexOutOfRangeException inside the shared constructor. That
            ' surfaces as a TypeInitializationException and leaves PlanDB unusable for the rest of
            ' the process.
            PlanDetails = New String(121)() {}
            ' Each row is New String(14), which is 15 fields at indices 0 to 14. Index 0 is the
            ' plan code as bare digits and index 1 is display text that begins with a code. Index
            ' 2 is a one-letter class, indices 3 to 10 hold numeric text, and index 11 is a
            ' comma-separated list of single letters. Index 12 is slash-separated day/month/year
            ' text or empty, index 13 is numeric text, and index 14 is a small integer flag. Code
            ' that reads a field by index depends on this order holding in every row.
            PlanDetails(0) = New String(14) {"861", "861-LIC's Bachat Plus", "E", "100000", "999999999", "10", "25", _
                "1", "0", "70", "80", _
                "Y,H,Q,M,S", "15/03/2021", "25000", "1"}
            ' Index 11 is one string, not a list. String.Split(","c) on "Y,H,Q,M" here yields four
            ' items. Across the table the count ranges from the single "G" of PlanDetails(2) to
            ' six letters, as in PlanDetails(38). Callers must therefore not assume a fixed number
            ' of entries.
            PlanDetails(1) = New String(14) {"860", "860-LIC's Bima Jyoti", "E", "100000", "999999999", "15", "20", _
                "1", "0", "60", "75", _
                "Y,H,Q,M", "22/02/2021", "5000", "1"}
            ' Several numeric fields in this row are "0" rather than empty. Parsing them succeeds
            ' and returns zero, so a zero value reaches the caller. PlanDetails(56) and
            ' PlanDetails(88) differ: their corresponding fields are empty strings, which
            ' Integer.Parse rejects with a FormatException.
            PlanDetails(2) = New String(14) {"189", "189-Jeevan Seltavex VI", "E", "0", "999999999", "0", "0", _
                "35", "30", "85", "85", _
                "G", "15/05/2012", "1", "0"}
            ' Rows are not ordered by code. The 860s and 900s come first, then 905, then older
            ' codes such as 185, 184 and 102, and the codes below 200 are interleaved further
            ' down. A binary search over index 0 would give wrong answers on this layout. A linear
            ' scan comparing index 0 is what the table supports.
            PlanDetails(3) = New String(14) {"914", "914-New Endowment", "E", "100000", "999999999", "12", "35", _
                "1", "8", "55", "75", _
                "Y,H,Q,M", "01/01/2014", "5000", "1"}
            PlanDetails(4) = New String(14) {"915", "915-New Jeevan Anand", "E", "100000", "999999999", "15", "35", _
                "9", "18", "50", "75", _
                "Y,H,Q,S", "07/01/2014", "5000", "1"}
            ' Index 2 uses more than one letter across the table, here "S" against the "E" of the
            ' rows above. Index 11 can also be the single letter "G". Filters on either field
            ' compare against exact strings.
            PlanDetails(5) = New String(14) {"916", "916-New Bima Bachat", "S", "35000", "999999999", "9", "15", _
                "6", "15", "50", "75", _
                "G", "07/01/2014", "5000", "1"}
            PlanDetails(6) = New String(14) {"917", "917-Single Premium Endowment", "E", "50000", "999999999", "10", "25", _
                "35", "0", "65", "75", _
                "G", "01/01/2014", "5000", "1"}
            PlanDetails(7) = New String(14) {"918", "918-New Jeevan Nidhi", "E", "100000", "999999999", "5", "35", _
                "25", "20", "60", "65", _
                "Y,H,Q,S,G", "24/01/2014", "5000", "0"}
            ' In this row index 5 equals index 6 (20 and 20). PlanDetails(79), for comparison, has
            ' 1 and 1. Any range built from this pair can therefore collapse to a single value.
            PlanDetails(8) = New String(14) {"920", "920-New Money Back Plan-20", "M", "100000", "999999999", "20", "20", _
                "20", "13", "50", "70", _
                "Y,H,Q,M,S", "06/01/2014", "5000", "1"}
            PlanDetails(9) = New String(14) {"921", "921-New Money Back Plan-25", "M", "100000", "999999999", "25", "25", _
                "0", "13", "45", "70", _
                "Y,H,Q,M,S", "06/01/2014", "5000", "1"}
            ' Index 4 here is a finite 2400000, whereas most rows use the nine-digit 999999999.
            ' Code comparing against index 4 gets a real ceiling only for the rows that carry a
            ' smaller number.
            PlanDetails(10) = New String(14) {"922", "922-Anmol Jeevan - II", "T", "600000", "2400000", "5", "25", _
                "35", "18", "55", "65", _
                "Y,H", "03/02/2014", "100000", "1"}
            PlanDetails(11) = New String(14) {"923", "923-Amulya Jeevan - II", "T", "2500000", "999999999", "5", "35", _
                "35", "18", "60", "70", _
                "Y,H", "03/02/2014", "100000", "0"}
            PlanDetails(12) = New String(14) {"926", "926-Jeevan Shagun", "E", "60000", "999999999", "12", "12", _
                "20", "8", "45", "57", _
                "G", "01/09/2014", "1", "0"}
            PlanDetails(13) = New String(14) {"927", "927-Jeevan Rakshak", "E", "75000", "200000", "10", "20", _
                "0", "8", "55", "70", _
                "Y,H,Q,S", "19/08/2014", "1", "0"}
            PlanDetails(14) = New String(14) {"930", "930-Limited Premium Endowment", "E", "300000", "999999999", "12", "21", _
                "1", "18", "62", "54", _
                "Y,H,Q,S", "09/12/2014", "10000", "0"}
            PlanDetails(15) = New String(14) {"931", "931-Jeevan Sangam", "S", "75000", "999999999", "12", "12", _
                "18", "6", "50", "62", _
                "G", "04/03/2015", "10000", "0"}
            PlanDetails(16) = New String(14) {"932", "932-New Children Money Back", "C", "100000", "999999999", "13", "25", _
                "8", "0", "12", "25", _
                "Y,H,Q,S", "04/03/2015", "10000", "1"}
            PlanDetails(17) = New String(14) {"933", "933-Jeevan Lakshya", "E", "100000", "999999999", "13", "25", _
                "1", "18", "50", "65", _
                "Y,H,Q,S", "12/03/2015", "10000", "1"}
            PlanDetails(18) = New String(14) {"934", "934-Jeevan Tarun", "C", "75000", "999999999", "23", "25", _
                "23", "0", "12", "33", _
                "Y,H,Q,S", "18/05/2015", "10000", "1"}
            ' From this row on, several rows hold the ten-digit "9999999999" in index 4, including
            ' PlanDetails(19) to (22) and (28) to (30). That value is above Int32.MaxValue
            ' (2147483647), so Integer.Parse throws OverflowException on it. Long.Parse or
            ' Decimal.Parse hold it without error.
            PlanDetails(19) = New String(14) {"935", "935-New Endowment Plus", "E", "3000", "9999999999", "10", "20", _
                "20", "0", "50", "60", _
                "Y,H,Q,S", "17/08/2015", "1000", "0"}
            PlanDetails(20) = New String(14) {"936", "936-Jeevan Labh", "E", "200000", "9999999999", "16", "25", _
                "20", "8", "59", "75", _
                "Y,H,Q,S", "04/01/2016", "10000", "1"}
            PlanDetails(21) = New String(14) {"937", "937-Jeevan Shikhar", "E", "100000", "9999999999", "15", "15", _
                "16", "6", "45", "60", _
                "G", "11/01/2016", "20000", "0"}
            PlanDetails(22) = New String(14) {"938", "938-Jeevan Pragati", "E", "150000", "9999999999", "12", "20", _
                "1", "12", "45", "65", _
                "Y,H,Q,S", "03/02/2016", "10000", "0"}
            PlanDetails(23) = New String(14) {"941", "941-Bima Diamond", "E", "100000", "500000", "16", "24", _
                "20", "14", "50", "66", _
                "Y,H,Q,S", "15/09/2016", "20000", "0"}
            PlanDetails(24) = New String(14) {"943", "943-Aadhaar Stambh", "E", "75000", "300000", "10", "20", _
                "10", "8", "55", "65", _
                "Y,H,Q,S", "24/04/2017", "5000", "1"}
            PlanDetails(25) = New String(14) {"944", "944-Aadhaar Shila", "E", "75000", "300000", "10", "20", _
                "10", "8", "55", "65", _
                "Y,H,Q,S", "24/04/2017", "5000", "1"}
            PlanDetails(26) = New String(14) {"945", "945-Jeevan Umang", "E", "200000", "999999000", "45", "100", _
                "10", "0", "55", "85", _
                "Y,H,Q,S", "16/05/2017", "25000", "1"}
            PlanDetails(27) = New String(14) {"946", "946-Jeevan Utkarsh", "E", "75000", "999999000", "12", "12", _
                "15", "6", "47", "59", _
                "G", "05/09/2017", "5000", "0"}
            PlanDetails(28) = New String(14) {"947", "947-Jeevan Shiromani", "E", "10000000", "9999999999", "14", "20", _
                "10", "18", "55", "69", _
                "Y,H,Q,S", "19/12/2017", "500000", "1"}
            PlanDetails(29) = New String(14) {"948", "948-Bima Shree", "E", "1000000", "9999999999", "14", "20", _
                "10", "8", "55", "69", _
                "Y,H,Q,S", "16/03/2018", "100000", "1"}
            PlanDetails(30) = New String(14) {"953", "953-Nav Jeevan", "E", "1000000", "9999999999", "10", "18", _
                "10", "0", "65", "75", _
                "Y,H,Q,S", "16/03/2019", "20000", "0"}
            PlanDetails(31) = New String(14) {"905", "905-LIC's Cancer Cover", "E", "1000000", "5000000", "10", "30", _
                "1", "20", "65", "75", _
                "Y,H,Q,S", "14/11/2017", "100000", "1"}
            ' Index 12 is an empty string here, as it is in a number of other rows. A date parse
            ' of this field must handle empty input. The non-empty entries put the day first: a
            ' first part above 12 appears in several rows, so a month-first culture would reject
            ' or swap them.
            PlanDetails(32) = New String(14) {"185", "185-Child Future", "C", "100000", "10000000", "11", "27", _
                "6", "0", "12", "0", _
                "Y,H,Q,S", "", "5000", "0"}
            PlanDetails(33) = New String(14) {"184", "184-Child Career", "C", "100000", "10000000", "11", "27", _
                "35", "0", "12", "0", _
                "Y,H,Q,S", "", "5000", "0"}
            PlanDetails(34) = New String(14) {"102", "102-Jeevan Kishore", "C", "50000", "5000000", "15", "45", _
                "18", "0", "12", "45", _
                "Y,H,Q,S,G", "20/04/2004", "1", "0"}
            PlanDetails(35) = New String(14) {"159", "159-Komal Jeevan", "C", "100000", "2500000", "18", "18", _
                "60", "0", "10", "10", _
                "Y,H,Q,S,G", "20/04/2004", "25000", "0"}
            ' Index 0 drops the leading zero that index 1 shows ("41" against "041-"). Matching a
            ' code against the name prefix therefore needs padding. "41".PadLeft(3, "0"c) gives
            ' "041", which then matches. The same applies to "50", "14", "2", "5", "8" and the
            ' other short codes.
            PlanDetails(36) = New String(14) {"41", "041-Children Def. End. Assurance", "C", "50000", "999999999", "13", "50", _
                "60", "0", "17", "17", _
                "Y,H,Q", "20/04/2004", "5000", "0"}
            PlanDetails(37) = New String(14) {"50", "050-Children Def. End. Assurance", "C", "50000", "999999999", "11", "50", _
                "0", "0", "14", "14", _
                "Y,H,Q", "20/04/2004", "5000", "0"}
            ' "Y,H,Q,M,S,G" is the longest index-11 list in the table. Splitting it yields six
            ' items, and no row yields more.
            PlanDetails(38) = New String(14) {"168", "168-Jeevan Anurag", "E", "50000", "999999999", "5", "25", _
                "0", "20", "60", "70", _
                "Y,H,Q,M,S,G", "17/02/2006", "5000", "0"}
            PlanDetails(39) = New String(14) {"167", "167-Jeevan Pramukh", "E", "1000000", "999999999", "5", "25", _
                "5", "18", "65", "65", _
                "Y,H,Q,M", "17/02/2006", "100000", "0"}
            PlanDetails(40) = New String(14) {"186", "186-Jeevan Amrit", "E", "100000", "999999999", "10", "30", _
                "55", "12", "60", "70", _
                "Y,H", "14/06/2007", "100000", "0"}
            PlanDetails(41) = New String(14) {"14", "014-Endowment Assurance", "E", "50000", "999999999", "5", "55", _
                "50", "12", "65", "75", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(42) = New String(14) {"48", "048-Endowment With Ltd. Payment", "E", "50000", "999999999", "5", "50", _
                "30", "12", "65", "60", _
                "Y,H,Q,M,S,G", "20/04/2004", "5000", "0"}
            PlanDetails(43) = New String(14) {"88", "088-Jeevan Mitra Double Cover", "E", "50000", "999999999", "15", "30", _
                "30", "18", "50", "70", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(44) = New String(14) {"89", "089-Joint Life Plan", "E", "50000", "999999999", "15", "30", _
                "25", "18", "50", "50", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(45) = New String(14) {"90", "090-Marriage Endow. / Edu. Annuity", "E", "50000", "999999999", "5", "25", _
                "30", "18", "60", "70", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(46) = New String(14) {"91", "091-New Jan Raksha", "E", "50000", "1000000", "12", "30", _
                "25", "18", "50", "70", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(47) = New String(14) {"103", "103-Jeevan Chhaya", "E", "50000", "999999999", "18", "25", _
                "25", "18", "47", "65", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(48) = New String(14) {"162", "162-Jeevan Shree-I", "E", "500000", "999999999", "5", "25", _
                "35", "18", "65", "65", _
                "Y,H,Q,S,G", "20/04/2004", "100000", "0"}
            PlanDetails(49) = New String(14) {"165", "165-Jeevan Saral", "E", "50000", "999999999", "10", "35", _
                "30", "12", "60", "70", _
                "Y,H,Q,M", "20/04/2004", "1", "0"}
            PlanDetails(50) = New String(14) {"133", "133-Jeevan Mitra Triple Cover", "E", "50000", "999999999", "15", "30", _
                "40", "18", "50", "70", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(51) = New String(14) {"136", "136-Jeevan Vishwas", "E", "50000", "999999999", "10", "40", _
                "57", "20", "65", "65", _
                "Y,H,Q,G", "20/04/2004", "25000", "0"}
            PlanDetails(52) = New String(14) {"149", "149-Jeevan Anand", "E", "100000", "999999999", "5", "57", _
                "1", "18", "65", "75", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(53) = New String(14) {"802", "802-Endowment Plus", "E", "5000", "999999999", "10", "20", _
                "25", "7", "60", "75", _
                "Y,H,Q,S,G", "", "1", "0"}
            PlanDetails(54) = New String(14) {"807", "807-Jeevan Ankur", "E", "100000", "999999999", "8", "25", _
                "35", "18", "50", "60", _
                "Y,H,Q,S,G", "24/03/2006", "5000", "0"}
            PlanDetails(55) = New String(14) {"812", "812-New Jeevan Nidhi", "E", "100000", "999999999", "5", "35", _
                "20", "20", "60", "65", _
                "Y,H,Q,M,S", "", "5000", "0"}
            ' Indices 3 and 4 are both empty strings here, while the neighbouring rows carry
            ' numbers. Numeric comparisons on this row have to test for empty text before parsing.
            PlanDetails(56) = New String(14) {"811", "811-Flexi Plus", "E", "", "", "10", "20", _
                "25", "18", "50", "60", _
                "Y,H,Q,M", "01/01/2013", "1", "0"}
            ' This row's index 11 is "Y,H,M", which skips Q and S. The letters present differ per
            ' row, so a check for one letter has to test membership in the split list. It cannot
            ' rely on a letter's position.
            PlanDetails(57) = New String(14) {"902", "902-Health Protection Plus", "H", "250", "1500", "47", "65", _
                "1", "18", "55", "75", _
                "Y,H,M", "", "1", "0"}
            PlanDetails(58) = New String(14) {"903", "903-Jeevan Arogya", "H", "250", "1500", "47", "65", _
                "", "18", "65", "75", _
                "Y,H,Q,S", "", "1", "0"}
            PlanDetails(59) = New String(14) {"179", "179-New Bima Gold", "M", "50000", "999999999", "12", "20", _
                "15", "14", "57", "75", _
                "Y,H,Q,M,S", "11/09/2006", "5000", "0"}
            PlanDetails(60) = New String(14) {"192", "192-Jeevan Bharti-I", "M", "50000", "2500000", "15", "20", _
                "20", "18", "55", "75", _
                "Y", "17/07/2006", "5000", "0"}
            PlanDetails(61) = New String(14) {"75", "075-Money Back Plan", "M", "50000", "999999999", "20", "20", _
                "25", "13", "50", "50", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(62) = New String(14) {"93", "093-Money Back Plan", "M", "50000", "999999999", "25", "25", _
                "12", "13", "45", "45", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(63) = New String(14) {"106", "106-Jeevan Surabhi-15 Years", "M", "50000", "999999999", "15", "15", _
                "15", "14", "55", "55", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(64) = New String(14) {"107", "107-Jeevan Surabhi-20 Years", "M", "50000", "999999999", "20", "20", _
                "18", "14", "50", "50", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(65) = New String(14) {"108", "108-Jeevan Surabhi-25 Years", "M", "50000", "999999999", "25", "25", _
                "15", "14", "45", "45", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(66) = New String(14) {"169", "169-Jeevan Nidhi", "P", "50000", "999999999", "5", "35", _
                "1", "18", "65", "65", _
                "Y,H,Q,M,S,G", "17/07/2006", "1", "0"}
            ' Indices 3 to 6 of this row hold zeros, including index 4, which most rows set high.
            ' A range check built from indices 3 and 4 here admits only zero.
            PlanDetails(67) = New String(14) {"810", "810-Jeevan Seltavex VI", "P", "0", "0", "0", "0", _
                "1", "30", "85", "85", _
                "G", "06/12/2012", "1", "0"}
            PlanDetails(68) = New String(14) {"171", "171-Bima Nivesh 2005", "S", "25000", "999999999", "5", "10", _
                "9", "13", "70", "70", _
                "G", "17/02/2006", "5000", "0"}
            PlanDetails(69) = New String(14) {"175", "175-Bima Bachat", "S", "20000", "999999999", "9", "15", _
                "1", "15", "66", "75", _
                "G", "17/02/2006", "5000", "0"}
            ' This is the only row whose index 13 is "0"; every other row has 1 or more. Code that
            ' divides or steps by index 13 meets zero only here.
            PlanDetails(70) = New String(14) {"913", "913-Jeevan Sugam", "S", "60000", "999999999", "10", "10", _
                "24", "8", "45", "45", _
                "G", "", "0", "0"}
            PlanDetails(71) = New String(14) {"43", "043-Temporary Assurance", "T", "300000", "10000000", "6", "24", _
                "0", "18", "60", "60", _
                "G", "20/04/2004", "50000", "0"}
            PlanDetails(72) = New String(14) {"190", "190-Amulya Jeevan-I", "T", "2500000", "999999999", "5", "35", _
                "25", "18", "60", "65", _
                "Y,H,G", "18/03/2006", "100000", "0"}
            PlanDetails(73) = New String(14) {"164", "164-Anmol Jeevan-I", "T", "500000", "2400000", "5", "25", _
                "1", "18", "55", "65", _
                "Y,H,Q,M,S,G", "20/04/2004", "100000", "0"}
            PlanDetails(74) = New String(14) {"805", "805-Bima Account-1", "V", "5000", "999999999", "10", "20", _
                "1", "11", "50", "75", _
                "Y,H,Q,S", "", "1", "0"}
            PlanDetails(75) = New String(14) {"806", "806-Bima Account-2", "V", "5000", "999999999", "10", "20", _
                "20", "8", "60", "75", _
                "Y,H,Q,S", "", "1", "0"}
            PlanDetails(76) = New String(14) {"178", "178-Jeevan Tarang", "W", "100000", "999999999", "10", "20", _
                "0", "0", "60", "70", _
                "Y,H,Q,M,S,G", "24/03/2006", "5000", "0"}
            PlanDetails(77) = New String(14) {"2", "002-Whole Life Plan", "W", "50000", "999999999", "0", "0", _
                "55", "15", "60", "60", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(78) = New String(14) {"5", "005-Whole Life Plan (Ltd. Pay)", "W", "50000", "999999999", "5", "80", _
                "1", "12", "60", "60", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            PlanDetails(79) = New String(14) {"8", "008-Whole Life Plan(Single Pay)", "W", "50000", "999999999", "1", "1", _
                "35", "12", "60", "60", _
                "G", "20/04/2004", "5000", "0"}
            PlanDetails(80) = New String(14) {"114", "114-Jeevan Aadhar", "W", "50000", "999999999", "10", "35", _
                "10", "22", "65", "65", _
                "Y,H,Q,M,S", "20/04/2004", "5000", "0"}
            ' Index 2 appears as both lowercase "x" and uppercase "X" in the rows below. An exact,
            ' case-sensitive comparison against "X" skips this row. Treating the two as one class
            ' requires a comparison such as String.Equals with StringComparison.OrdinalIgnoreCase.
            PlanDetails(81) = New String(14) {"166", "166-Bima Nivesh 2004", "x", "50000", "999999999", "5", "10", _
                "0", "13", "70", "70", _
                "G", "", "1", "0"}
            PlanDetails(82) = New String(14) {"174", "174-Bima Gold", "x", "50000", "999999999", "12", "20", _
                "0", "14", "63", "63", _
                "Y,Q,M,S", "17/02/2006", "5000", "0"}
            PlanDetails(83) = New String(14) {"176", "176-Jeevan Seltavex-IV", "X", "50000", "999999999", "0", "0", _
                "0", "40", "79", "79", _
                "G", "18/03/2006", "1", "0"}
            PlanDetails(84) = New String(14) {"177", "177-Amulya Jeevan", "x", "2500000", "99999999", "5", "35", _
                "100", "18", "60", "65", _
                "Y,H,G", "18/03/2006", "5000", "0"}
            ' Index 11 here lists its letters as "H,Y,G", in a different order from the "Y,H,…"
            ' used elsewhere. Reading the first split item as a fixed letter gives different
            ' answers per row, whereas a membership test does not.
            PlanDetails(85) = New String(14) {"172", "172-Future Plus", "X", "0", "999999999", "1", "100", _
                "0", "1", "100", "100", _
                "H,Y,G", "", "5000", "0"}
            PlanDetails(86) = New String(14) {"170", "170-Jeevan Seltavex-III", "X", "50000", "999999999", "0", "0", _
                "100", "40", "79", "79", _
                "G", "17/02/2006", "1", "0"}
            ' Indices 10, 11 and 12 are empty in this row. String.Split on an empty string returns
            ' an array with one empty element, not zero elements. A loop over the split result
            ' therefore still runs once and sees "".
            PlanDetails(87) = New String(14) {"181", "181-Market Plus", "X", "5000", "999999999", "1", "100", _
                "1", "18", "70", "", _
                "", "", "1", "0"}
            ' Indices 3 to 6 are all empty in this row, so any parse of those four fields fails
            ' here. The earlier indices 0 to 2 and the later ones are populated.
            PlanDetails(88) = New String(14) {"194", "194-Child Fortune Plus", "X", "", "", "", "", _
                "1", "0", "10", "75", _
                "Y,H,Q,S,G", "", "1", "0"}
            PlanDetails(89) = New String(14) {"195", "195-Jeevan Aastha", "X", "150000", "999999999", "5", "10", _
                "1", "13", "60", "70", _
                "G", "17/07/2006", "1", "0"}
            PlanDetails(90) = New String(14) {"193", "193-Money Plus-I", "X", "5000", "999999999", "5", "30", _
                "", "0", "65", "75", _
                "Y,H,Q,M", "", "1", "0"}
            PlanDetails(91) = New String(14) {"191", "191-Market Plus-I", "X", "", "", "5", "61", _
                "1", "18", "75", "", _
                "Y,H,Q,M,S,G", "", "1", "0"}
            PlanDetails(92) = New String(14) {"188", "188-Profit Plus", "X", "5000", "999999999", "10", "20", _
                "5", "0", "65", "75", _
                "Y,H,Q,S,G", "", "1", "0"}
            PlanDetails(93) = New String(14) {"187", "187-Fortune Plus", "X", "5000", "999999999", "5", "20", _
                "1", "12", "60", "65", _
                "", "", "1", "0"}
            ' Index 0 here is "999", but index 1 repeats the exact text of PlanDetails(2) and
            ' starts with "189-". Index 1 is therefore not unique across rows, and its prefix need
            ' not equal index 0. Only a lookup on index 0 tells these two rows apart. This is also
            ' the only row whose index 14 is neither "0" nor "1".
            PlanDetails(94) = New String(14) {"999", "189-Jeevan Seltavex VI", "X", "50000", "999999999", "5", "20", _
                "1", "40", "79", "75", _
                "Y,H,Q,M", "", "1", "4"}
            PlanDetails(95) = New String(14) {"901", "901-Health Plus", "X", "250", "2500", "47", "65", _
                "0", "18", "55", "75", _
                "Y,H,M", "", "1", "0"}
            PlanDetails(96) = New String(14) {"27", "027-Whole Life Convertible", "X", "50000", "999999999", "0", "0", _
                "1", "12", "45", "45", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(97) = New String(14) {"52", "052-Mortagage Redemption Plan", "X", "50000", "999999999", "1", "1", _
                "10", "1", "1", "1", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(98) = New String(14) {"95", "095-Bhavishya Jeevan", "x", "50000", "999999999", "15", "25", _
                "20", "12", "50", "50", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(99) = New String(14) {"153", "153-Anmol Jeevan", "x", "50000", "999999999", "10", "20", _
                "12", "18", "50", "65", _
                "Y,H,Q,M,S,G", "20/04/2004", "1", "0"}
            PlanDetails(100) = New String(14) {"154", "154-Jeevan Samriddhi-12", "X", "50000", "999999999", "12", "12", _
                "15", "14", "58", "58", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(101) = New String(14) {"155", "155-Jeevan Samriddhi-15", "X", "50000", "999999999", "15", "15", _
                "20", "13", "55", "55", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(102) = New String(14) {"156", "156-Jeevan Samriddhi-20", "X", "50000", "999999999", "20", "20", _
                "25", "13", "50", "50", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(103) = New String(14) {"157", "157-Jeevan Samriddhi-25", "X", "50000", "999999999", "25", "25", _
                "1", "13", "45", "45", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            ' Indices 9 and 10 reach three digits here (150), higher than in other rows, while
            ' indices 5 and 6 are both 1. Code sizing or validating these columns must allow
            ' values above two digits.
            PlanDetails(104) = New String(14) {"161", "161-Varishtha Pension Bima Yojana", "X", "50000", "999999999", "1", "1", _
                "20", "55", "150", "150", _
                "Y,H,Q,M", "20/04/2004", "1", "0"}
            PlanDetails(105) = New String(14) {"160", "160-Jeevan Bharati", "X", "50000", "25000000", "15", "20", _
                "99", "18", "50", "50", _
                "Y", "20/04/2004", "1", "0"}
            PlanDetails(106) = New String(14) {"163", "163-Jeevan Seltavex-II", "X", "50000", "999999999", "5", "99", _
                "10", "40", "79", "79", _
                "G", "20/04/2004", "1", "0"}
            PlanDetails(107) = New String(14) {"140", "140-Bima Plus", "X", "50000", "1000000", "10", "10", _
                "60", "12", "55", "1", _
                "Y,H,G", "20/04/2004", "1", "0"}
            PlanDetails(108) = New String(14) {"101", "101-Children_Plan", "X", "50000", "999999999", "13", "50", _
                "20", "0", "17", "17", _
                "Y,H,Q", "20/04/2004", "1", "0"}
            PlanDetails(109) = New String(14) {"109", "109-Jeevan Sukanya", "X", "50000", "999999999", "20", "20", _
                "25", "1", "12", "12", _
                "Y,H,Q", "20/04/2004", "5000", "0"}
            PlanDetails(110) = New String(14) {"121", "121-Asha Deep-II", "X", "50000", "999999999", "15", "25", _
                "25", "18", "50", "50", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(111) = New String(14) {"131", "131-Jeevan Asha-II", "X", "50000", "999999999", "15", "25", _
                "10", "18", "50", "50", _
                "Y,H,Q,M,S", "20/04/2004", "1", "0"}
            PlanDetails(112) = New String(14) {"143", "143-Bima Nivesh Triple Cover", "X", "50000", "999999999", "10", "10", _
                "0", "18", "50", "50", _
                "G", "20/04/2004", "1", "0"}
            PlanDetails(113) = New String(14) {"146", "146-New Jeevan Seltavex", "X", "50000", "999999999", "0", "0", _
                "35", "40", "79", "79", _
                "Y,H,Q,M", "20/04/2004", "1", "0"}
            ' The name in index 1 uses en dash characters (–), not the ASCII hyphen (-). Splitting
            ' it on "-" returns the whole string unchanged, and a StartsWith("147-") check fails.
            ' Index 0 still holds "147".
            PlanDetails(114) = New String(14) {"147", "147–New Jeevan Suraksha–1", "X", "2500", "999999999", "2", "35", _
                "35", "18", "70", "70", _
                "Y,H,Q,M,G", "20/04/2004", "1", "0"}
            ' This name also uses en dashes, so it needs the same handling as PlanDetails(114)
            ' when the code is taken from index 1.
            PlanDetails(115) = New String(14) {"148", "148–New Jeevan Dhara–1", "X", "2500", "999999999", "2", "35", _
                "30", "18", "65", "70", _
                "Y,H,Q,M,G", "20/04/2004", "1", "0"}
            PlanDetails(116) = New String(14) {"150", "150-New Bima Kiran", "x", "100000", "1000000", "10", "30", _
                "25", "18", "45", "45", _
                "Y,H,Q", "20/04/2004", "1", "0"}
            PlanDetails(117) = New String(14) {"152", "152-Jeevan Rekha", "x", "200000", "999999999", "0", "25", _
                "9", "13", "65", "65", _
                "Y,H,Q,M,S,G", "20/04/2004", "1", "0"}
            PlanDetails(118) = New String(14) {"196", "196-Jeevan Varsha", "x", "50000", "999999999", "9", "12", _
                "10", "15", "66", "65", _
                "Y,H,Q,S", "20/04/2004", "1", "0"}
            PlanDetails(119) = New String(14) {"197", "197-Jeevan Sathi Plus", "X", "250", "999999999", "10", "20", _
                "1", "18", "55", "70", _
                "Y,H,Q,S,G", "", "1", "0"}
            PlanDetails(120) = New String(14) {"199", "199-Jeevan Nischay", "X", "10000", "1000000", "5", "10", _
                "3", "18", "50", "60", _
                "G", "17/07/2006", "1", "0"}
            ' Index 121 equals the upper bound given when the outer array was created, so this row
            ' fills the final slot. After this assignment, all 122 rows are non-Nothing and each
            ' has exactly 15 fields, some of which are empty strings.
            PlanDetails(121) = New String(14) {"801", "801-Wealth Plus", "X", "50000", "999999999", "8", "8", _
                "10", "10", "65", "75", _
                "Y,H,Q,S,G", "", "1", "0"}
        End Sub

    End Class


End Module
