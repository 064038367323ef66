' Turns numeric codes, held as strings, into display text for a person's details such as relation,
' health, occupation, title and religion. Each shared function first sets its result to an empty
' string. It then tests the code against each literal in turn with string equality and overwrites
' the result when one matches. Because the literals within a function are all distinct, at most
' one test can fire, and any code outside a table, including one with leading zeros or spaces,
' returns an empty string. The functions share no state, can be called in any order, and none of
' them assigns to its ByRef argument.
Partial Public Class Common

    ''' <summary>
    ''' The tests run in sequence with no early exit, so all 25 comparisons happen on every call.
    ''' Codes run from "0" to "24". Code "0" maps to an empty string, just as an unknown code does,
    ''' so a caller cannot tell the two apart. For example "10" gives "Son in law", while "25" or
    ''' "10 " gives an empty string.
    ''' </summary>
    Public Shared Function RelationNTV(ByRef CB As String) As String
        ' VB's = operator on strings treats Nothing as an empty string, so a Nothing argument
        ' matches no code and this default is returned.
        RelationNTV = ""
        If CB = "0" Then RelationNTV = ""
        If CB = "1" Then RelationNTV = "Father"
        If CB = "2" Then RelationNTV = "Mother"
        If CB = "3" Then RelationNTV = "Spouse"
        If CB = "4" Then RelationNTV = "Wife"
        If CB = "5" Then RelationNTV = "Husband"
        If CB = "6" Then RelationNTV = "Son"
        If CB = "7" Then RelationNTV = "Daughter"
        If CB = "8" Then RelationNTV = "Brother"
        If CB = "9" Then RelationNTV = "Sister"
        If CB = "10" Then RelationNTV = "Son in law"
        If CB = "11" Then RelationNTV = "Daughter in law"
        If CB = "12" Then RelationNTV = "Grandson"
        If CB = "13" Then RelationNTV = "Granddaughter"
        If CB = "14" Then RelationNTV = "Grandfather"
        If CB = "15" Then RelationNTV = "Grandmother"
        If CB = "16" Then RelationNTV = "Nephew"
        If CB = "17" Then RelationNTV = "Neice"
        If CB = "18" Then RelationNTV = "Uncle"
        If CB = "19" Then RelationNTV = "Aunt"
        If CB = "20" Then RelationNTV = "Sister in law"
        If CB = "21" Then RelationNTV = "Brother in law"
        If CB = "22" Then RelationNTV = "Father in law"
        If CB = "23" Then RelationNTV = "Mother in law"
        ' "24" is the catch-all "Other", but a code above it still returns an empty string rather
        ' than "Other".
        If CB = "24" Then RelationNTV = "Other"
    End Function
    ''' <summary>
    ''' This has the same code-to-text table as RelationNTV, entry for entry, so the two return the
    ''' same text for any input, and keeping them matching means editing both.
    ''' </summary>
    Public Shared Function FamilyNTV(ByRef CB As String) As String
        FamilyNTV = ""
        If CB = "0" Then FamilyNTV = ""
        If CB = "1" Then FamilyNTV = "Father"
        If CB = "2" Then FamilyNTV = "Mother"
        If CB = "3" Then FamilyNTV = "Spouse"
        If CB = "4" Then FamilyNTV = "Wife"
        If CB = "5" Then FamilyNTV = "Husband"
        If CB = "6" Then FamilyNTV = "Son"
        If CB = "7" Then FamilyNTV = "Daughter"
        If CB = "8" Then FamilyNTV = "Brother"
        If CB = "9" Then FamilyNTV = "Sister"
        If CB = "10" Then FamilyNTV = "Son in law"
        If CB = "11" Then FamilyNTV = "Daughter in law"
        If CB = "12" Then FamilyNTV = "Grandson"
        If CB = "13" Then FamilyNTV = "Granddaughter"
        If CB = "14" Then FamilyNTV = "Grandfather"
        If CB = "15" Then FamilyNTV = "Grandmother"
        If CB = "16" Then FamilyNTV = "Nephew"
        If CB = "17" Then FamilyNTV = "Neice"
        If CB = "18" Then FamilyNTV = "Uncle"
        If CB = "19" Then FamilyNTV = "Aunt"
        If CB = "20" Then FamilyNTV = "Sister in law"
        If CB = "21" Then FamilyNTV = "Brother in law"
        If CB = "22" Then FamilyNTV = "Father in law"
        If CB = "23" Then FamilyNTV = "Mother in law"
        If CB = "24" Then FamilyNTV = "Other"

    End Function
    ''' <summary>
    ''' Only "1" and "2" produce text; "0" and every other value yield an empty string.
    ''' </summary>
    Public Shared Function LivingNTV(ByRef CB As String) As String
        LivingNTV = ""
        If CB = "0" Then LivingNTV = ""
        If CB = "1" Then LivingNTV = "Living"
        If CB = "2" Then LivingNTV = "Dead"

    End Function
    ''' <summary>
    ''' The results are the upper-case words "GOOD" and "NOT GOOD", unlike the mixed case returned
    ''' by the other tables here.
    ''' </summary>
    Public Shared Function HealthNTV(ByRef CB As String) As String
        HealthNTV = ""
        If CB = "0" Then HealthNTV = ""
        If CB = "1" Then HealthNTV = "GOOD"
        If CB = "2" Then HealthNTV = "NOT GOOD"

    End Function
    ''' <summary>
    ''' Here "1" gives "Other" and "2" gives "Natural"; anything else, "0" included, gives an empty
    ''' string.
    ''' </summary>
    Public Shared Function CauseofdeathNTV(ByRef CB As String) As String
        CauseofdeathNTV = ""
        If CB = "0" Then CauseofdeathNTV = ""
        If CB = "1" Then CauseofdeathNTV = "Other"
        If CB = "2" Then CauseofdeathNTV = "Natural"

    End Function
    ''' <summary>
    ''' There is no "0" entry, so "0" falls through to the empty default like any unknown code.
    ''' Codes "1" to "14" follow the alphabetical order of their text.
    ''' </summary>
    Public Shared Function OccupationNTV(ByRef CB As String) As String
        OccupationNTV = ""
        If CB = "1" Then OccupationNTV = "Commercial Institution"
        If CB = "2" Then OccupationNTV = "Employed Professionals"
        If CB = "3" Then OccupationNTV = "Govt./Semi.Govt/Reputed firms with NMS"
        If CB = "4" Then OccupationNTV = "Housewife"
        If CB = "5" Then OccupationNTV = "Major Student"
        If CB = "6" Then OccupationNTV = "Married with Social stat"
        If CB = "7" Then OccupationNTV = "Office Goers without Tax"
        If CB = "8" Then OccupationNTV = "Self Employed Professional"
        If CB = "9" Then OccupationNTV = "Self Employed with Tax"
        If CB = "10" Then OccupationNTV = "Self Employed(Not Paying Tax)"
        If CB = "11" Then OccupationNTV = "Student / Childern"
        ' The text for this code ends in a space, and it is returned with that space.
        If CB = "12" Then OccupationNTV = "Tax Payer and Unearned Income "
        If CB = "13" Then OccupationNTV = "Widow Service Compensation"
        If CB = "14" Then OccupationNTV = "Widow with Family Pension"

    End Function
    ''' <summary>
    ''' Unlike the other tables, numbering starts at "0", which is a real entry ("Accountant"). An
    ''' empty result here therefore only means the code was outside "0" to "63". The 64 entries are
    ''' alphabetical, so code N is the (N+1)th name; for example "20" gives "Doctor" and "64" gives
    ''' an empty string.
    ''' </summary>
    Public Shared Function NatureOfDutiesNTV(ByRef CB As String) As String
        NatureOfDutiesNTV = ""
        If CB = "0" Then NatureOfDutiesNTV = "Accountant"
        If CB = "1" Then NatureOfDutiesNTV = "Administrative"
        If CB = "2" Then NatureOfDutiesNTV = "Advertising"
        If CB = "3" Then NatureOfDutiesNTV = "Agriculture/Farming"
        If CB = "4" Then NatureOfDutiesNTV = "Air Hostess"
        If CB = "5" Then NatureOfDutiesNTV = "Airline Employee"
        If CB = "6" Then NatureOfDutiesNTV = "Architect"
        If CB = "7" Then NatureOfDutiesNTV = "Banking Services"
        If CB = "8" Then NatureOfDutiesNTV = "Beauty,Health & Fitness Professional"
        If CB = "9" Then NatureOfDutiesNTV = "Business"
        If CB = "10" Then NatureOfDutiesNTV = "Chartered Accountant"
        If CB = "11" Then NatureOfDutiesNTV = "Civil Engineer"
        If CB = "12" Then NatureOfDutiesNTV = "Civil Services (IAS/IFS/IPS/IRS/etc.)"
        If CB = "13" Then NatureOfDutiesNTV = "Clerical"
        If CB = "14" Then NatureOfDutiesNTV = "Commercial Pilot"
        If CB = "15" Then NatureOfDutiesNTV = "Company Secretary"
        If CB = "16" Then NatureOfDutiesNTV = "Computer Engineer"
        If CB = "17" Then NatureOfDutiesNTV = "Consultant"
        If CB = "18" Then NatureOfDutiesNTV = "Cost Accountant"
        If CB = "19" Then NatureOfDutiesNTV = "Defence Services"
        If CB = "20" Then NatureOfDutiesNTV = "Doctor"
        If CB = "21" Then NatureOfDutiesNTV = "Engineer"
        If CB = "22" Then NatureOfDutiesNTV = "Event Management"
        If CB = "23" Then NatureOfDutiesNTV = "Executive"
        If CB = "24" Then NatureOfDutiesNTV = "Fashion Designer"
        If CB = "25" Then NatureOfDutiesNTV = "Finance"
        If CB = "26" Then NatureOfDutiesNTV = "Govt. Service"
        If CB = "27" Then NatureOfDutiesNTV = "Hotel & Restaurant Professional"
        If CB = "28" Then NatureOfDutiesNTV = "Industrialist"
        If CB = "29" Then NatureOfDutiesNTV = "Insurance"
        If CB = "30" Then NatureOfDutiesNTV = "Interior Designer"
        If CB = "31" Then NatureOfDutiesNTV = "IT/Telecommunications"
        If CB = "32" Then NatureOfDutiesNTV = "Lawyer"
        If CB = "33" Then NatureOfDutiesNTV = "Liaison"
        If CB = "34" Then NatureOfDutiesNTV = "Management"
        If CB = "35" Then NatureOfDutiesNTV = "Mechanical Engineer"
        If CB = "36" Then NatureOfDutiesNTV = "Media"
        If CB = "37" Then NatureOfDutiesNTV = "Medical Assistant"
        If CB = "38" Then NatureOfDutiesNTV = "Medical Profession"
        If CB = "39" Then NatureOfDutiesNTV = "Medical Transcription"
        If CB = "40" Then NatureOfDutiesNTV = "Merchant Navy"
        If CB = "41" Then NatureOfDutiesNTV = "Non-Employed"
        If CB = "42" Then NatureOfDutiesNTV = "Nurse"
        If CB = "43" Then NatureOfDutiesNTV = "Pharmacist"
        If CB = "44" Then NatureOfDutiesNTV = "Physiotherapist"
        If CB = "45" Then NatureOfDutiesNTV = "Private Service"
        If CB = "46" Then NatureOfDutiesNTV = "Professor"
        If CB = "47" Then NatureOfDutiesNTV = "Project Engineer"
        If CB = "48" Then NatureOfDutiesNTV = "Public Relations"
        If CB = "49" Then NatureOfDutiesNTV = "Real Estate"
        If CB = "50" Then NatureOfDutiesNTV = "Research Scholar/PhD"
        If CB = "51" Then NatureOfDutiesNTV = "Retired"
        If CB = "52" Then NatureOfDutiesNTV = "Sales/Marketing"
        If CB = "53" Then NatureOfDutiesNTV = "Scientist"
        If CB = "54" Then NatureOfDutiesNTV = "Self Employed"
        If CB = "55" Then NatureOfDutiesNTV = "Social Services"
        If CB = "56" Then NatureOfDutiesNTV = "Software Professional"
        If CB = "57" Then NatureOfDutiesNTV = "Stock Broker"
        If CB = "58" Then NatureOfDutiesNTV = "Student"
        If CB = "59" Then NatureOfDutiesNTV = "Teacher"
        If CB = "60" Then NatureOfDutiesNTV = "Technician"
        If CB = "61" Then NatureOfDutiesNTV = "Travel & Tourism Professional"
        If CB = "62" Then NatureOfDutiesNTV = "Writer/Author"
        If CB = "63" Then NatureOfDutiesNTV = "Others"

    End Function
    ''' <summary>
    ''' This uses the same mapping as SexNTV: "1" to "Male", "2" to "Female", and anything else to
    ''' an empty string.
    ''' </summary>
    Public Shared Function GenderNTV(ByRef CB As String) As String
        GenderNTV = ""
        If CB = "1" Then GenderNTV = "Male"
        If CB = "2" Then GenderNTV = "Female"


    End Function
    ''' <summary>
    ''' Seven titles are coded, "1" to "7". The blank line after "4" skips no code, so "5" gives
    ''' "Dr.". "0" or "8" returns an empty string.
    ''' </summary>
    Public Shared Function TitalNTV(ByRef CB As String) As String
        TitalNTV = ""
        If CB = "1" Then TitalNTV = "Mr."
        If CB = "2" Then TitalNTV = "Mrs."
        If CB = "3" Then TitalNTV = "Miss"
        If CB = "4" Then TitalNTV = "Master"

        If CB = "5" Then TitalNTV = "Dr."
        If CB = "6" Then TitalNTV = "Col."
        If CB = "7" Then TitalNTV = "Adv."

    End Function
    ''' <summary>
    ''' Only two states are coded; any other input, including "0" or "3", gives an empty string.
    ''' </summary>
    Public Shared Function MaritalNTV(ByRef CB As String) As String
        MaritalNTV = ""
        If CB = "1" Then MaritalNTV = "Unmarried"
        If CB = "2" Then MaritalNTV = "Married"

    End Function
    ''' <summary>
    ''' Codes run from "1" to "8", with "8" as the catch-all "Other". An unlisted code returns an
    ''' empty string rather than "Other".
    ''' </summary>
    Public Shared Function ReligionNTV(ByRef CB As String) As String
        ReligionNTV = ""
        If CB = "1" Then ReligionNTV = "Hindu"
        If CB = "2" Then ReligionNTV = "Muslim"
        If CB = "3" Then ReligionNTV = "Sikh"
        If CB = "4" Then ReligionNTV = "Christan"
        If CB = "5" Then ReligionNTV = "Jain"
        If CB = "6" Then ReligionNTV = "Buddhist"
        If CB = "7" Then ReligionNTV = "Parsi"
        If CB = "8" Then ReligionNTV = "Other"

    End Function
    ''' <summary>
    ''' This repeats GenderNTV's table exactly, so both return the same text for every input.
    ''' </summary>
    Public Shared Function SexNTV(ByRef CB As String) As String
        SexNTV = ""
        If CB = "1" Then SexNTV = "Male"
        If CB = "2" Then SexNTV = "Female"

    End Function
End Class
