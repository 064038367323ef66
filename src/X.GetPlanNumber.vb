' Translates a fixed set of name strings into numeric code strings through one shared function
' that keeps no state, so it needs no instance and no particular call order. The function runs a
' long series of independent If blocks. Each block compares the whole input to one literal and, on
' a match, overwrites a single local result, so when a literal appears in more than one block the
' last matching block decides the answer. The series runs twice: the second pass repeats the first
' pass's literals with the same codes, and in its tail gives apostrophe-free spellings of the
' names that carry an apostrophe. Input that matches no literal comes back as the empty string.
Partial Public Class X
    ''' <summary>
    ''' Returns the code as a string, so callers that need a number must parse it, and an empty
    ''' return means nothing matched. The argument must not be Nothing: the first comparison calls
    ''' Equals on it, which raises a NullReferenceException before any block can assign a result.
    ''' </summary>
    Public Shared Function GetPlanNumber(Plan As String) As String
        ' Starts empty so that input matching no literal falls through every block and is returned
        ' as "". That includes an empty string or whitespace, since every literal contains
        ' letters. A matching block replaces this value outright and never appends to it.
        Dim PlanNo As String = ""
        ' String.Equals with one string argument compares ordinally, so a match must be exact in
        ' case, inner spacing and trailing spaces. The input is not trimmed or normalised
        ' anywhere. There is no Else and no early Return, so every later block still runs after
        ' this one matches.
        If Plan.Equals("The Whole Life Policy") Then
            PlanNo = "2"
        End If
        ' This literal and the plain one above differ only by their suffix, and exact matching
        ' keeps them apart: the unsuffixed input gives "2" here and never "5". In the same way, a
        ' suffixed input never matches the shorter literal.
        If Plan.Equals("The Whole Life Policy - Limited Payment") Then
            PlanNo = "5"
        End If
        If Plan.Equals("The Whole Life Policy - Single Premium") Then
            PlanNo = "7"
        End If
        ' The same literal is tested again in the next block, which assigns "14". Both blocks run,
        ' and the later assignment overwrites this one, so a call with this name returns "14"
        ' rather than "11".
        If Plan.Equals("The Endowment Assurance Policy") Then
            PlanNo = "11"
        End If
        ' Runs after the repeated pair above, so it matches only its own exact literal and cannot
        ' alter the result the pair produced.
        If Plan.Equals("The Endowment Assurance Policy") Then
            PlanNo = "14"
        End If
        If Plan.Equals("Joint Life Endowment Assurance Policy") Then
            PlanNo = "17"
        End If
        If Plan.Equals("The Double Endowment Policy") Then
            PlanNo = "18"
        End If
        If Plan.Equals("The Convertible Whole Life Policy") Then
            PlanNo = "27"
        End If
        ' This literal ends with a space, so the input must end with that space to match. The
        ' identical literal is tested just below with "48", and that later assignment wins, so a
        ' matching call returns "48".
        If Plan.Equals("The Endowment Assurance Policy - Limited Payment ") Then
            PlanNo = "47"
        End If
        If Plan.Equals("The Endowment Assurance Policy - Limited Payment ") Then
            PlanNo = "48"
        End If
        ' The trailing space inside this literal is part of the match, so input without it falls
        ' through here. The related literal later in the pass, which maps to "41", has no trailing
        ' space.
        If Plan.Equals("CDA Endowment Vesting At 18 ") Then
            PlanNo = "50"
        End If
        If Plan.Equals("The Convertible Term Assurance Policy") Then
            PlanNo = "58"
        End If
        ' These three literals differ only in the year count, so each count selects its own code.
        ' A count not listed in any block falls through to the empty default.
        If Plan.Equals("The Money Back Policy - 12 Years") Then
            PlanNo = "73"
        End If
        If Plan.Equals("The Money Back Policy - 15 Years") Then
            PlanNo = "74"
        End If
        If Plan.Equals("The Money Back Policy - 20 Years") Then
            PlanNo = "75"
        End If
        If Plan.Equals("Jeevan Mitra (Double Cover Endowment Plan)") Then
            PlanNo = "88"
        End If
        If Plan.Equals("Jeevan Saathi (Double Cover Joint Life Plan)") Then
            PlanNo = "89"
        End If
        If Plan.Equals("Marriage Endowment/Educational Annuity Plan") Then
            PlanNo = "90"
        End If
        If Plan.Equals("New Jana Raksha Plan") Then
            PlanNo = "91"
        End If
        ' This literal differs by one word from a later literal mapped to "821" that ends the same
        ' way. Because matching is exact, each wording keeps its own code and neither overwrites
        ' the other.
        If Plan.Equals("New Money Back Policy - 25 Years") Then
            PlanNo = "93"
        End If
        If Plan.Equals("Bima Sandesh") Then
            PlanNo = "94"
        End If
        If Plan.Equals("Jeevan Kishore") Then
            PlanNo = "102"
        End If
        If Plan.Equals("Jeevan Chhaya") Then
            PlanNo = "103"
        End If
        If Plan.Equals("Jeevan Griha (Triple Cover Plan)") Then
            PlanNo = "105"
        End If
        If Plan.Equals("Jeevan Surabhi - 15 Years") Then
            PlanNo = "106"
        End If
        If Plan.Equals("Jeevan Surabhi - 20 Years") Then
            PlanNo = "107"
        End If
        If Plan.Equals("Jeevan Surabhi - 25 Years") Then
            PlanNo = "108"
        End If
        If Plan.Equals("Jeevan Sukanya") Then
            PlanNo = "109"
        End If
        If Plan.Equals("Asha Deep - I") Then
            PlanNo = "110"
        End If
        If Plan.Equals("Bima Kiran") Then
            PlanNo = "111"
        End If
        If Plan.Equals("Jeevan Shree") Then
            PlanNo = "112"
        End If
        If Plan.Equals("Jeevan Aadhar") Then
            PlanNo = "114"
        End If
        If Plan.Equals("Asha Deep - II") Then
            PlanNo = "121"
        End If
        If Plan.Equals("Jeevan Suraksha") Then
            PlanNo = "122"
        End If
        If Plan.Equals("Jeevan Sanchay - 12 Years") Then
            PlanNo = "123"
        End If
        If Plan.Equals("Jeevan Sanchay - 15 Years") Then
            PlanNo = "124"
        End If
        If Plan.Equals("Jeevan Sanchay - 20 Years") Then
            PlanNo = "125"
        End If
        If Plan.Equals("Jeevan Sneha") Then
            PlanNo = "128"
        End If
        If Plan.Equals("Jeevan Asha - I") Then
            PlanNo = "129"
        End If
        If Plan.Equals("Jeevan Asha - II") Then
            PlanNo = "131"
        End If
        If Plan.Equals("Bima Nivesh") Then
            PlanNo = "132"
        End If
        If Plan.Equals("Jeevan Mitra (Triple Cover Endowment Plan)") Then
            PlanNo = "133"
        End If
        If Plan.Equals("Bal Vidya") Then
            PlanNo = "135"
        End If
        If Plan.Equals("Bima Plus") Then
            PlanNo = "140"
        End If
        ' The unsuffixed name just above and the year-suffixed names here and below are separate
        ' literals. Input carrying a year suffix never matches the bare name, so each input
        ' returns only the code of its own exact form.
        If Plan.Equals("Bima Nivesh 2001") Then
            PlanNo = "141"
        End If
        If Plan.Equals("Bima Nivesh (Triple Cover Plan)") Then
            PlanNo = "143"
        End If
        If Plan.Equals("New Jeevan Dhara") Then
            PlanNo = "145"
        End If
        If Plan.Equals("New Jeevan Suraksha - I") Then
            PlanNo = "147"
        End If
        If Plan.Equals("Jeevan Anand") Then
            PlanNo = "149"
        End If
        If Plan.Equals("New Bima Kiran") Then
            PlanNo = "150"
        End If
        If Plan.Equals("New Jeevan Shree") Then
            PlanNo = "151"
        End If
        If Plan.Equals("Jeevan Rekha") Then
            PlanNo = "152"
        End If
        If Plan.Equals("Anmol Jeevan") Then
            PlanNo = "153"
        End If
        If Plan.Equals("Jeevan Samridhi - 12 Years") Then
            PlanNo = "154"
        End If
        If Plan.Equals("Jeevan Samridhi - 15 Years") Then
            PlanNo = "155"
        End If
        If Plan.Equals("Jeevan Samridhi - 20 Years") Then
            PlanNo = "156"
        End If
        If Plan.Equals("Bima Nivesh 2002") Then
            PlanNo = "158"
        End If
        If Plan.Equals("Komal Jeevan") Then
            PlanNo = "159"
        End If
        If Plan.Equals("Jeevan Bharati") Then
            PlanNo = "160"
        End If
        ' This literal differs by one letter from a later literal that maps to "828". The two
        ' strings can never both equal one input, so each spelling returns its own code.
        If Plan.Equals("Varishtha Pension Bima Yogana") Then
            PlanNo = "161"
        End If
        ' A roman-numeral suffix makes this a different literal from the unsuffixed name mapped to
        ' "112", so the two inputs never collide.
        If Plan.Equals("Jeevan Shree - I") Then
            PlanNo = "162"
        End If
        If Plan.Equals("Anmol Jeevan - I") Then
            PlanNo = "164"
        End If
        If Plan.Equals("Jeevan Saral") Then
            PlanNo = "165"
        End If
        If Plan.Equals("Bima Nivesh 2004") Then
            PlanNo = "166"
        End If
        If Plan.Equals("Jeevan Pramukh") Then
            PlanNo = "167"
        End If
        If Plan.Equals("Jeevan Anuraag") Then
            PlanNo = "168"
        End If
        If Plan.Equals("Jeevan Nidhi") Then
            PlanNo = "169"
        End If
        If Plan.Equals("Jeevan Seltavex - III") Then
            PlanNo = "170"
        End If
        If Plan.Equals("Bima Nivesh 2005") Then
            PlanNo = "171"
        End If
        If Plan.Equals("Future Plus") Then
            PlanNo = "172"
        End If
        If Plan.Equals("Jeevan Plus") Then
            PlanNo = "173"
        End If
        If Plan.Equals("Bima Gold") Then
            PlanNo = "174"
        End If
        If Plan.Equals("Bima Bachat") Then
            PlanNo = "175"
        End If
        ' The same literal is tested again further down and set to "190". Trace for this input:
        ' the first pass assigns "177" and then "190", and the second pass assigns "177" and "190"
        ' again in the same order, so the call returns "190".
        If Plan.Equals("Amulya Jeevan") Then
            PlanNo = "177"
        End If
        If Plan.Equals("Jeevan Tarang") Then
            PlanNo = "178"
        End If
        If Plan.Equals("New Bima Gold") Then
            PlanNo = "179"
        End If
        ' The literal has two spaces between its words, so a single-spaced input with no suffix
        ' matches nothing and returns "". The single-spaced form appears only in the suffixed
        ' literal mapped to "193".
        If Plan.Equals("Money  Plus") Then
            PlanNo = "180"
        End If
        If Plan.Equals("Market Plus") Then
            PlanNo = "181"
        End If
        If Plan.Equals("Jeevan Seltavex - V") Then
            PlanNo = "183"
        End If
        ' The trailing space belongs to the literal, so the same words without it return "".
        If Plan.Equals("Child Career ") Then
            PlanNo = "184"
        End If
        If Plan.Equals("Child Future") Then
            PlanNo = "185"
        End If
        If Plan.Equals("Jeevan Amrit") Then
            PlanNo = "186"
        End If
        If Plan.Equals("Fortune Plus") Then
            PlanNo = "187"
        End If
        If Plan.Equals("Profit Plus") Then
            PlanNo = "188"
        End If
        ' Two spaces follow the first word, so only input with that exact double space selects
        ' "189". With a single space, no block matches and the result stays "".
        If Plan.Equals("Jeevan  Seltavex - VI") Then
            PlanNo = "189"
        End If
        ' This is the later of the two blocks for this literal. Because it runs after the "177"
        ' block, its "190" is the value the function keeps for this input.
        If Plan.Equals("Amulya Jeevan") Then
            PlanNo = "190"
        End If
        If Plan.Equals("Market Plus - I") Then
            PlanNo = "191"
        End If
        If Plan.Equals("Jeevan Bharati - I") Then
            PlanNo = "192"
        End If
        If Plan.Equals("Money Plus - I") Then
            PlanNo = "193"
        End If
        If Plan.Equals("Child Fortune Plus") Then
            PlanNo = "194"
        End If
        If Plan.Equals("Jeevan Aastha") Then
            PlanNo = "195"
        End If
        If Plan.Equals("Jeevan Varsha") Then
            PlanNo = "196"
        End If
        If Plan.Equals("Jeevan Nischay") Then
            PlanNo = "199"
        End If
        If Plan.Equals("Wealth Plus") Then
            PlanNo = "801"
        End If
        If Plan.Equals("Endowment Plus") Then
            PlanNo = "802"
        End If
        If Plan.Equals("Pension Plus") Then
            PlanNo = "803"
        End If
        If Plan.Equals("Samridhi Plus") Then
            PlanNo = "804"
        End If
        ' Here and in the next block the roman-numeral suffix is joined by a bare hyphen, while
        ' most suffixed literals in the list use a spaced " - ". Input must use this exact hyphen
        ' form to match.
        If Plan.Equals("Bima Account-I") Then
            PlanNo = "805"
        End If
        If Plan.Equals("Bima Account-II") Then
            PlanNo = "806"
        End If
        If Plan.Equals("Jeevan Ankur") Then
            PlanNo = "807"
        End If
        If Plan.Equals("Jeevan Vriddhi") Then
            PlanNo = "808"
        End If
        If Plan.Equals("Jeevan Vaibhav") Then
            PlanNo = "809"
        End If
        If Plan.Equals("Jeevan Sugam") Then
            PlanNo = "813"
        End If
        If Plan.Equals("New Endowment Plan") Then
            PlanNo = "814"
        End If
        If Plan.Equals("New Jeevan Anand") Then
            PlanNo = "815"
        End If
        If Plan.Equals("New Bima Bachat") Then
            PlanNo = "816"
        End If
        If Plan.Equals("Single Premium Endowment Plan") Then
            PlanNo = "817"
        End If
        If Plan.Equals("New Jeevan Nidhi") Then
            PlanNo = "818"
        End If
        If Plan.Equals("New Money Back Plan - 20 Years") Then
            PlanNo = "820"
        End If
        If Plan.Equals("New Money Back Plan - 25 Years") Then
            PlanNo = "821"
        End If
        ' The hyphen here has no spaces, whereas the related literal mapped to "164" uses " - I".
        ' Input spacing therefore decides which of the two, if either, matches.
        If Plan.Equals("Anmol Jeevan-II") Then
            PlanNo = "822"
        End If
        If Plan.Equals("Amulya Jeevan-II") Then
            PlanNo = "823"
        End If
        If Plan.Equals("Jeevan Shagun") Then
            PlanNo = "826"
        End If
        If Plan.Equals("Jeevan Rakshak") Then
            PlanNo = "827"
        End If
        If Plan.Equals("Limited Premium Endownment Plan") Then
            PlanNo = "830"
        End If
        If Plan.Equals("Jeevan Lakshya") Then
            PlanNo = "833"
        End If
        ' The literal is all capitals, and Equals is case-sensitive, so only an all-capitals input
        ' selects "834". A mixed-case spelling of the same words matches no block in either pass.
        If Plan.Equals("JEEVAN TARUN") Then
            PlanNo = "834"
        End If
        If Plan.Equals("New Endowment Plus") Then
            PlanNo = "835"
        End If
        If Plan.Equals("Pradhan Mantri Vaya Vandana Yojana") Then
            PlanNo = "842"
        End If
        If Plan.Equals("Aadhaar Stambh") Then
            PlanNo = "843"
        End If
        If Plan.Equals("Aadhaar Shila") Then
            PlanNo = "844"
        End If
        If Plan.Equals("Jeevan Shanti") Then
            PlanNo = "850"
        End If
        If Plan.Equals("Health Plus") Then
            PlanNo = "901"
        End If
        If Plan.Equals("Health Protection Plus") Then
            PlanNo = "902"
        End If
        ' This literal is tested in two consecutive blocks. The second assigns "904" after this
        ' one assigns "903", so the function returns "904" for it.
        If Plan.Equals("Jeevan Arogya") Then
            PlanNo = "903"
        End If
        If Plan.Equals("Jeevan Arogya") Then
            PlanNo = "904"
        End If

        ' From here the first pass adds further names, several written with an apostrophe. Those
        ' match only when the input has the apostrophe exactly where the literal does. Their
        ' apostrophe-free spellings are recognised only in the tail of the second pass.
        If Plan.Equals("Children's Money Back") Then
            PlanNo = "113"
        End If
        If Plan.Equals("New Children's Money Back Plan") Then
            PlanNo = "832"
        End If
        If Plan.Equals("LIC's Jeevan Labh") Then
            PlanNo = "836"
        End If
        If Plan.Equals("LIC's Jeevan Shikhar") Then
            PlanNo = "837"
        End If
        ' This possessive uses an uppercase S, unlike its neighbours, so input with a lowercase s
        ' after the apostrophe does not match here. The apostrophe-free copy in the second pass
        ' keeps the uppercase S.
        If Plan.Equals("LIC'S Bima Diamond") Then
            PlanNo = "841"
        End If
        If Plan.Equals("LIC's Jeevan Umang") Then
            PlanNo = "845"
        End If
        If Plan.Equals("LIC's Jeevan Utkarsh") Then
            PlanNo = "846"
        End If
        If Plan.Equals("LIC's Bima Shree") Then
            PlanNo = "848"
        End If
        If Plan.Equals("LIC's NAVJEEVAN") Then
            PlanNo = "853"
        End If
        If Plan.Equals("LIC's Cancer Cover") Then
            PlanNo = "905"
        End If
        ' There is no space before the opening parenthesis, and the word inside is lowercase.
        ' Input spaced or capitalised differently returns "".
        If Plan.Equals("LIC's New Money Back Plan(20 years)") Then
            PlanNo = "920"
        End If
        If Plan.Equals("LIC's New Money Back Plan(25 years)") Then
            PlanNo = "921"
        End If
        If Plan.Equals("LIC's New Children's Money Back Plan") Then
            PlanNo = "932"
        End If
        If Plan.Equals("LIC's New Jeevan Labh Plan") Then
            PlanNo = "936"
        End If
        ' The codes from here on are not in ascending order. Block order matters only when a
        ' literal repeats, so a new literal that appears in no other block can go anywhere without
        ' changing any existing result.
        If Plan.Equals("Anticipated Endowment") Then
            PlanNo = "25"
        End If
        If Plan.Equals("The Children's Anticipated Policy Vesting 18 Years") Then
            PlanNo = "80"
        End If
        If Plan.Equals("Jeevan Saathi Plus") Then
            PlanNo = "197"
        End If
        If Plan.Equals("Jeevan Amar") Then
            PlanNo = "855"
        End If
        If Plan.Equals("Anticipated Endowment Assurance Plan") Then
            PlanNo = "26"
        End If
        ' Runs like every other block. It can only overwrite the result when the whole input
        ' equals this literal, and no other block uses this literal.
        If Plan.Equals("Two-Year Temporary Assurance Policy") Then
            PlanNo = "43"
        End If
        If Plan.Equals("Capital Redemption") Then
            PlanNo = "51"
        End If
        If Plan.Equals("Bhavishya Jeevan (Special Endowment Plan)") Then
            PlanNo = "95"
        End If
        If Plan.Equals("Jeevan Dhara") Then
            PlanNo = "96"
        End If
        If Plan.Equals("Jeevan Griha (Double Cover Plan)") Then
            PlanNo = "104"
        End If
        If Plan.Equals("Jeevan Sanchay - 25 Years") Then
            PlanNo = "126"
        End If
        If Plan.Equals("Jeevan Vishwas") Then
            PlanNo = "136"
        End If
        If Plan.Equals("Jeevan Samridhi - 25 Years") Then
            PlanNo = "157"
        End If
        ' This literal differs by one letter from the one mapped to "161" earlier, so neither
        ' block can overwrite the other's result.
        If Plan.Equals("Varishtha Pension Bima Yojana") Then
            PlanNo = "828"
        End If
        If Plan.Equals("Jeevan Sangam") Then
            PlanNo = "831"
        End If
        If Plan.Equals("LIC's New Endowment Plan") Then
            PlanNo = "914"
        End If
        If Plan.Equals("LIC's Aadhaar Stambh Plan") Then
            PlanNo = "943"
        End If
        If Plan.Equals("LIC's Jeevan Umang Plan") Then
            PlanNo = "945"
        End If
        ' This literal has no trailing space, unlike its counterpart mapped to "50", so each of
        ' the pair needs its exact spelling to match.
        If Plan.Equals("CDA Endowment Vesting At 21") Then
            PlanNo = "41"
        End If
        If Plan.Equals("LIC's Jeevan Tarun Plan") Then
            PlanNo = "934"
        End If
        If Plan.Equals("LIC's New Jeevan Anand Plan") Then
            PlanNo = "915"
        End If
        If Plan.Equals("LIC's Single Premium Endowment Plan") Then
            PlanNo = "917"
        End If
        If Plan.Equals("LIC's New Bima Bachat") Then
            PlanNo = "916"
        End If
        If Plan.Equals("LIC's New Endowment Plus") Then
            PlanNo = "935"
        End If
        If Plan.Equals("LIC's Jeevan Lakshya Plan") Then
            PlanNo = "933"
        End If


        ' The second pass begins here. It repeats the first pass's literals with the same codes,
        ' so for any name already matched above it reassigns the value that name already holds.
        ' The name mapped to "11" and then "14" goes 11, 14, 11, 14 across both passes and still
        ' returns "14". If a code is changed in the first pass only, this later copy overwrites
        ' it.
        If Plan.Equals("The Whole Life Policy") Then
            PlanNo = "2"
        End If
        If Plan.Equals("The Whole Life Policy - Limited Payment") Then
            PlanNo = "5"
        End If
        If Plan.Equals("The Whole Life Policy - Single Premium") Then
            PlanNo = "7"
        End If
        ' This is the second-pass copy of the repeated pair. The later "14" block again runs last
        ' for this literal, so the answer stays "14".
        If Plan.Equals("The Endowment Assurance Policy") Then
            PlanNo = "11"
        End If
        If Plan.Equals("The Endowment Assurance Policy") Then
            PlanNo = "14"
        End If
        If Plan.Equals("Joint Life Endowment Assurance Policy") Then
            PlanNo = "17"
        End If
        If Plan.Equals("The Double Endowment Policy") Then
            PlanNo = "18"
        End If
        If Plan.Equals("The Convertible Whole Life Policy") Then
            PlanNo = "27"
        End If
        ' Both copies of this trailing-space literal run again, ending on "48" exactly as in the
        ' first pass.
        If Plan.Equals("The Endowment Assurance Policy - Limited Payment ") Then
            PlanNo = "47"
        End If
        If Plan.Equals("The Endowment Assurance Policy - Limited Payment ") Then
            PlanNo = "48"
        End If
        If Plan.Equals("CDA Endowment Vesting At 18 ") Then
            PlanNo = "50"
        End If
        If Plan.Equals("The Convertible Term Assurance Policy") Then
            PlanNo = "58"
        End If
        If Plan.Equals("The Money Back Policy - 12 Years") Then
            PlanNo = "73"
        End If
        If Plan.Equals("The Money Back Policy - 15 Years") Then
            PlanNo = "74"
        End If
        If Plan.Equals("The Money Back Policy - 20 Years") Then
            PlanNo = "75"
        End If
        If Plan.Equals("Jeevan Mitra (Double Cover Endowment Plan)") Then
            PlanNo = "88"
        End If
        If Plan.Equals("Jeevan Saathi (Double Cover Joint Life Plan)") Then
            PlanNo = "89"
        End If
        If Plan.Equals("Marriage Endowment/Educational Annuity Plan") Then
            PlanNo = "90"
        End If
        If Plan.Equals("New Jana Raksha Plan") Then
            PlanNo = "91"
        End If
        If Plan.Equals("New Money Back Policy - 25 Years") Then
            PlanNo = "93"
        End If
        If Plan.Equals("Bima Sandesh") Then
            PlanNo = "94"
        End If
        If Plan.Equals("Jeevan Kishore") Then
            PlanNo = "102"
        End If
        If Plan.Equals("Jeevan Chhaya") Then
            PlanNo = "103"
        End If
        If Plan.Equals("Jeevan Griha (Triple Cover Plan)") Then
            PlanNo = "105"
        End If
        If Plan.Equals("Jeevan Surabhi - 15 Years") Then
            PlanNo = "106"
        End If
        If Plan.Equals("Jeevan Surabhi - 20 Years") Then
            PlanNo = "107"
        End If
        If Plan.Equals("Jeevan Surabhi - 25 Years") Then
            PlanNo = "108"
        End If
        If Plan.Equals("Jeevan Sukanya") Then
            PlanNo = "109"
        End If
        If Plan.Equals("Asha Deep - I") Then
            PlanNo = "110"
        End If
        If Plan.Equals("Bima Kiran") Then
            PlanNo = "111"
        End If
        If Plan.Equals("Jeevan Shree") Then
            PlanNo = "112"
        End If
        If Plan.Equals("Jeevan Aadhar") Then
            PlanNo = "114"
        End If
        If Plan.Equals("Asha Deep - II") Then
            PlanNo = "121"
        End If
        If Plan.Equals("Jeevan Suraksha") Then
            PlanNo = "122"
        End If
        If Plan.Equals("Jeevan Sanchay - 12 Years") Then
            PlanNo = "123"
        End If
        If Plan.Equals("Jeevan Sanchay - 15 Years") Then
            PlanNo = "124"
        End If
        If Plan.Equals("Jeevan Sanchay - 20 Years") Then
            PlanNo = "125"
        End If
        If Plan.Equals("Jeevan Sneha") Then
            PlanNo = "128"
        End If
        If Plan.Equals("Jeevan Asha - I") Then
            PlanNo = "129"
        End If
        If Plan.Equals("Jeevan Asha - II") Then
            PlanNo = "131"
        End If
        If Plan.Equals("Bima Nivesh") Then
            PlanNo = "132"
        End If
        If Plan.Equals("Jeevan Mitra (Triple Cover Endowment Plan)") Then
            PlanNo = "133"
        End If
        If Plan.Equals("Bal Vidya") Then
            PlanNo = "135"
        End If
        If Plan.Equals("Bima Plus") Then
            PlanNo = "140"
        End If
        If Plan.Equals("Bima Nivesh 2001") Then
            PlanNo = "141"
        End If
        If Plan.Equals("Bima Nivesh (Triple Cover Plan)") Then
            PlanNo = "143"
        End If
        If Plan.Equals("New Jeevan Dhara") Then
            PlanNo = "145"
        End If
        If Plan.Equals("New Jeevan Suraksha - I") Then
            PlanNo = "147"
        End If
        If Plan.Equals("Jeevan Anand") Then
            PlanNo = "149"
        End If
        If Plan.Equals("New Bima Kiran") Then
            PlanNo = "150"
        End If
        If Plan.Equals("New Jeevan Shree") Then
            PlanNo = "151"
        End If
        If Plan.Equals("Jeevan Rekha") Then
            PlanNo = "152"
        End If
        If Plan.Equals("Anmol Jeevan") Then
            PlanNo = "153"
        End If
        If Plan.Equals("Jeevan Samridhi - 12 Years") Then
            PlanNo = "154"
        End If
        If Plan.Equals("Jeevan Samridhi - 15 Years") Then
            PlanNo = "155"
        End If
        If Plan.Equals("Jeevan Samridhi - 20 Years") Then
            PlanNo = "156"
        End If
        If Plan.Equals("Bima Nivesh 2002") Then
            PlanNo = "158"
        End If
        If Plan.Equals("Komal Jeevan") Then
            PlanNo = "159"
        End If
        If Plan.Equals("Jeevan Bharati") Then
            PlanNo = "160"
        End If
        ' This reassigns "161" for the one-letter-different spelling. The other spelling is
        ' handled separately near the end of the tail and keeps "828".
        If Plan.Equals("Varishtha Pension Bima Yogana") Then
            PlanNo = "161"
        End If
        If Plan.Equals("Jeevan Shree - I") Then
            PlanNo = "162"
        End If
        If Plan.Equals("Anmol Jeevan - I") Then
            PlanNo = "164"
        End If
        If Plan.Equals("Jeevan Saral") Then
            PlanNo = "165"
        End If
        If Plan.Equals("Bima Nivesh 2004") Then
            PlanNo = "166"
        End If
        If Plan.Equals("Jeevan Pramukh") Then
            PlanNo = "167"
        End If
        If Plan.Equals("Jeevan Anuraag") Then
            PlanNo = "168"
        End If
        If Plan.Equals("Jeevan Nidhi") Then
            PlanNo = "169"
        End If
        If Plan.Equals("Jeevan Seltavex - III") Then
            PlanNo = "170"
        End If
        If Plan.Equals("Bima Nivesh 2005") Then
            PlanNo = "171"
        End If
        If Plan.Equals("Future Plus") Then
            PlanNo = "172"
        End If
        If Plan.Equals("Jeevan Plus") Then
            PlanNo = "173"
        End If
        If Plan.Equals("Bima Gold") Then
            PlanNo = "174"
        End If
        If Plan.Equals("Bima Bachat") Then
            PlanNo = "175"
        End If
        If Plan.Equals("Amulya Jeevan") Then
            PlanNo = "177"
        End If
        If Plan.Equals("Jeevan Tarang") Then
            PlanNo = "178"
        End If
        If Plan.Equals("New Bima Gold") Then
            PlanNo = "179"
        End If
        If Plan.Equals("Money  Plus") Then
            PlanNo = "180"
        End If
        If Plan.Equals("Market Plus") Then
            PlanNo = "181"
        End If
        If Plan.Equals("Jeevan Seltavex - V") Then
            PlanNo = "183"
        End If
        If Plan.Equals("Child Career ") Then
            PlanNo = "184"
        End If
        If Plan.Equals("Child Future") Then
            PlanNo = "185"
        End If
        If Plan.Equals("Jeevan Amrit") Then
            PlanNo = "186"
        End If
        If Plan.Equals("Fortune Plus") Then
            PlanNo = "187"
        End If
        If Plan.Equals("Profit Plus") Then
            PlanNo = "188"
        End If
        If Plan.Equals("Jeevan  Seltavex - VI") Then
            PlanNo = "189"
        End If
        ' This is the last block for this literal across the whole function, which is why "190" is
        ' the value returned for it.
        If Plan.Equals("Amulya Jeevan") Then
            PlanNo = "190"
        End If
        If Plan.Equals("Market Plus - I") Then
            PlanNo = "191"
        End If
        If Plan.Equals("Jeevan Bharati - I") Then
            PlanNo = "192"
        End If
        If Plan.Equals("Money Plus - I") Then
            PlanNo = "193"
        End If
        If Plan.Equals("Child Fortune Plus") Then
            PlanNo = "194"
        End If
        If Plan.Equals("Jeevan Aastha") Then
            PlanNo = "195"
        End If
        If Plan.Equals("Jeevan Varsha") Then
            PlanNo = "196"
        End If
        If Plan.Equals("Jeevan Nischay") Then
            PlanNo = "199"
        End If
        If Plan.Equals("Wealth Plus") Then
            PlanNo = "801"
        End If
        If Plan.Equals("Endowment Plus") Then
            PlanNo = "802"
        End If
        If Plan.Equals("Pension Plus") Then
            PlanNo = "803"
        End If
        If Plan.Equals("Samridhi Plus") Then
            PlanNo = "804"
        End If
        If Plan.Equals("Bima Account-I") Then
            PlanNo = "805"
        End If
        If Plan.Equals("Bima Account-II") Then
            PlanNo = "806"
        End If
        If Plan.Equals("Jeevan Ankur") Then
            PlanNo = "807"
        End If
        If Plan.Equals("Jeevan Vriddhi") Then
            PlanNo = "808"
        End If
        If Plan.Equals("Jeevan Vaibhav") Then
            PlanNo = "809"
        End If
        If Plan.Equals("Jeevan Sugam") Then
            PlanNo = "813"
        End If
        If Plan.Equals("New Endowment Plan") Then
            PlanNo = "814"
        End If
        If Plan.Equals("New Jeevan Anand") Then
            PlanNo = "815"
        End If
        If Plan.Equals("New Bima Bachat") Then
            PlanNo = "816"
        End If
        If Plan.Equals("Single Premium Endowment Plan") Then
            PlanNo = "817"
        End If
        If Plan.Equals("New Jeevan Nidhi") Then
            PlanNo = "818"
        End If
        If Plan.Equals("New Money Back Plan - 20 Years") Then
            PlanNo = "820"
        End If
        If Plan.Equals("New Money Back Plan - 25 Years") Then
            PlanNo = "821"
        End If
        If Plan.Equals("Anmol Jeevan-II") Then
            PlanNo = "822"
        End If
        If Plan.Equals("Amulya Jeevan-II") Then
            PlanNo = "823"
        End If
        If Plan.Equals("Jeevan Shagun") Then
            PlanNo = "826"
        End If
        If Plan.Equals("Jeevan Rakshak") Then
            PlanNo = "827"
        End If
        If Plan.Equals("Limited Premium Endownment Plan") Then
            PlanNo = "830"
        End If
        If Plan.Equals("Jeevan Lakshya") Then
            PlanNo = "833"
        End If
        If Plan.Equals("JEEVAN TARUN") Then
            PlanNo = "834"
        End If
        If Plan.Equals("New Endowment Plus") Then
            PlanNo = "835"
        End If
        If Plan.Equals("Pradhan Mantri Vaya Vandana Yojana") Then
            PlanNo = "842"
        End If
        If Plan.Equals("Aadhaar Stambh") Then
            PlanNo = "843"
        End If
        If Plan.Equals("Aadhaar Shila") Then
            PlanNo = "844"
        End If
        If Plan.Equals("Jeevan Shanti") Then
            PlanNo = "850"
        End If
        If Plan.Equals("Health Plus") Then
            PlanNo = "901"
        End If
        If Plan.Equals("Health Protection Plus") Then
            PlanNo = "902"
        End If
        ' As in the first pass, "903" is set here and overwritten by the next block, so the result
        ' is "904".
        If Plan.Equals("Jeevan Arogya") Then
            PlanNo = "903"
        End If
        If Plan.Equals("Jeevan Arogya") Then
            PlanNo = "904"
        End If

        ' From here the second pass departs from the first. Each name that carried an apostrophe
        ' in the first pass's tail appears with the apostrophe removed and the same code, so both
        ' spellings return the same value. Literals that had no apostrophe are repeated unchanged.
        If Plan.Equals("Childrens Money Back") Then
            PlanNo = "113"
        End If
        If Plan.Equals("New Childrens Money Back Plan") Then
            PlanNo = "832"
        End If
        If Plan.Equals("LICs Jeevan Labh") Then
            PlanNo = "836"
        End If
        If Plan.Equals("LICs Jeevan Shikhar") Then
            PlanNo = "837"
        End If
        ' The uppercase S is kept here after the apostrophe is dropped, so an apostrophe-free
        ' input with a lowercase s still returns "".
        If Plan.Equals("LICS Bima Diamond") Then
            PlanNo = "841"
        End If
        If Plan.Equals("LICs Jeevan Umang") Then
            PlanNo = "845"
        End If
        If Plan.Equals("LICs Jeevan Utkarsh") Then
            PlanNo = "846"
        End If
        If Plan.Equals("LICs Bima Shree") Then
            PlanNo = "848"
        End If
        If Plan.Equals("LICs NAVJEEVAN") Then
            PlanNo = "853"
        End If
        If Plan.Equals("LICs Cancer Cover") Then
            PlanNo = "905"
        End If
        ' As in the apostrophe form, there is no space before the parenthesis and the word inside
        ' is lowercase, so only that exact layout matches.
        If Plan.Equals("LICs New Money Back Plan(20 years)") Then
            PlanNo = "920"
        End If
        If Plan.Equals("LICs New Money Back Plan(25 years)") Then
            PlanNo = "921"
        End If
        If Plan.Equals("LICs New Childrens Money Back Plan") Then
            PlanNo = "932"
        End If
        If Plan.Equals("LICs New Jeevan Labh Plan") Then
            PlanNo = "936"
        End If
        ' From here to the end, literals without an apostrophe are repeated as they were, and
        ' reassign the codes already set in the first pass.
        If Plan.Equals("Anticipated Endowment") Then
            PlanNo = "25"
        End If
        If Plan.Equals("The Childrens Anticipated Policy Vesting 18 Years") Then
            PlanNo = "80"
        End If
        If Plan.Equals("Jeevan Saathi Plus") Then
            PlanNo = "197"
        End If
        If Plan.Equals("Jeevan Amar") Then
            PlanNo = "855"
        End If
        If Plan.Equals("Anticipated Endowment Assurance Plan") Then
            PlanNo = "26"
        End If
        If Plan.Equals("Two-Year Temporary Assurance Policy") Then
            PlanNo = "43"
        End If
        If Plan.Equals("Capital Redemption") Then
            PlanNo = "51"
        End If
        If Plan.Equals("Bhavishya Jeevan (Special Endowment Plan)") Then
            PlanNo = "95"
        End If
        If Plan.Equals("Jeevan Dhara") Then
            PlanNo = "96"
        End If
        If Plan.Equals("Jeevan Griha (Double Cover Plan)") Then
            PlanNo = "104"
        End If
        If Plan.Equals("Jeevan Sanchay - 25 Years") Then
            PlanNo = "126"
        End If
        If Plan.Equals("Jeevan Vishwas") Then
            PlanNo = "136"
        End If
        If Plan.Equals("Jeevan Samridhi - 25 Years") Then
            PlanNo = "157"
        End If
        ' This is the second-pass copy of the one-letter-different spelling. It restores "828"
        ' only for an exact match, so it never affects the "161" spelling.
        If Plan.Equals("Varishtha Pension Bima Yojana") Then
            PlanNo = "828"
        End If
        If Plan.Equals("Jeevan Sangam") Then
            PlanNo = "831"
        End If
        If Plan.Equals("LICs New Endowment Plan") Then
            PlanNo = "914"
        End If
        If Plan.Equals("LICs Aadhaar Stambh Plan") Then
            PlanNo = "943"
        End If
        If Plan.Equals("LICs Jeevan Umang Plan") Then
            PlanNo = "945"
        End If
        If Plan.Equals("CDA Endowment Vesting At 21") Then
            PlanNo = "41"
        End If
        If Plan.Equals("LICs Jeevan Tarun Plan") Then
            PlanNo = "934"
        End If
        If Plan.Equals("LICs New Jeevan Anand Plan") Then
            PlanNo = "915"
        End If
        If Plan.Equals("LICs Single Premium Endowment Plan") Then
            PlanNo = "917"
        End If
        If Plan.Equals("LICs New Bima Bachat") Then
            PlanNo = "916"
        End If
        If Plan.Equals("LICs New Endowment Plus") Then
            PlanNo = "935"
        End If
        ' This is the final block, so whatever the result holds after it is returned. A block
        ' added below it would override any earlier match on the same literal.
        If Plan.Equals("LICs Jeevan Lakshya Plan") Then
            PlanNo = "933"
        End If

        ' Returns the last assignment made across both passes, or "" when no literal matched. For
        ' example, a name from the list with an extra trailing space returns "" unless its literal
        ' itself ends with a space.
        Return PlanNo
    End Function
End Class
