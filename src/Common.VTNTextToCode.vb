' Translates between the text labels of fixed picklists and short numeric code strings. The VTN
' functions take a label and return its code, and the NTV functions take a code and return its
' label. Each function tests its input against a fixed list of literals with VB's = operator,
' keeps the last match, and returns an empty string when nothing matches. The functions share no
' state, read only their argument and may be called in any order. Comparison follows VB's string
' rules, so case sensitivity depends on the project's Option Compare setting.
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Net.Mail
Imports System.Management


Partial Public Class Common

    '1. RelationVTN
    Public Shared Function RelationVTN(ByRef CB As String) As String
        ' The result starts empty, so a label missing from the list below, such as "Cousin", comes
        ' back as "" rather than a code.
        Dim returnstring As String = ""
        ' VB's = treats Nothing as equal to "", so a Nothing argument also gets "0". Here "0"
        ' stands for the blank choice.
        If CB = "" Then returnstring = "0"
        ' The tests are separate If lines with no ElseIf, so all of them run and the last match
        ' wins. The labels are distinct, so at most one assignment happens. A repeated label added
        ' lower down would silently override an earlier code.
        If CB = "Father" Then returnstring = "1"
        If CB = "Mother" Then returnstring = "2"
        If CB = "Spouse" Then returnstring = "3"
        If CB = "Wife" Then returnstring = "4"
        If CB = "Husband" Then returnstring = "5"
        If CB = "Son" Then returnstring = "6"
        If CB = "Daughter" Then returnstring = "7"
        If CB = "Brother" Then returnstring = "8"
        If CB = "Sister" Then returnstring = "9"
        If CB = "Son in law" Then returnstring = "10"
        If CB = "Daughter in law" Then returnstring = "11"
        If CB = "Grandson" Then returnstring = "12"
        If CB = "Granddaughter" Then returnstring = "13"
        If CB = "Grandfather" Then returnstring = "14"
        If CB = "Grandmother" Then returnstring = "15"
        If CB = "Nephew" Then returnstring = "16"
        ' A match needs the spelling exactly as written here, so a caller must pass "Neice" to get
        ' "17".
        If CB = "Neice" Then returnstring = "17"
        If CB = "Uncle" Then returnstring = "18"
        If CB = "Aunt" Then returnstring = "19"
        If CB = "Sister in law" Then returnstring = "20"
        If CB = "Brother in law" Then returnstring = "21"
        If CB = "Father in law" Then returnstring = "22"
        If CB = "Mother in law" Then returnstring = "23"
        If CB = "Other" Then returnstring = "24"
        ' The code comes back as a String, for example "12" for "Grandson", so callers needing a
        ' number must convert it. CB is ByRef but never assigned, so the caller's variable is left
        ' unchanged.
        Return returnstring
    End Function

    '2. FamilyVTN
    Public Shared Function FamilyVTN(ByRef CB As String) As String
        ' Uses the same label-to-code table as RelationVTN but as a separate copy, so changing a
        ' code in one function does not change the other.
        Dim returnstring As String = ""
        ' As in RelationVTN, both "" and Nothing give "0", and any unknown label gives "".
        If CB = "" Then returnstring = "0"
        If CB = "Father" Then returnstring = "1"
        If CB = "Mother" Then returnstring = "2"
        If CB = "Spouse" Then returnstring = "3"
        If CB = "Wife" Then returnstring = "4"
        If CB = "Husband" Then returnstring = "5"
        If CB = "Son" Then returnstring = "6"
        If CB = "Daughter" Then returnstring = "7"
        If CB = "Brother" Then returnstring = "8"
        If CB = "Sister" Then returnstring = "9"
        If CB = "Son in law" Then returnstring = "10"
        If CB = "Daughter in law" Then returnstring = "11"
        If CB = "Grandson" Then returnstring = "12"
        If CB = "Granddaughter" Then returnstring = "13"
        If CB = "Grandfather" Then returnstring = "14"
        If CB = "Grandmother" Then returnstring = "15"
        If CB = "Nephew" Then returnstring = "16"
        If CB = "Neice" Then returnstring = "17"
        If CB = "Uncle" Then returnstring = "18"
        If CB = "Aunt" Then returnstring = "19"
        If CB = "Sister in law" Then returnstring = "20"
        If CB = "Brother in law" Then returnstring = "21"
        If CB = "Father in law" Then returnstring = "22"
        If CB = "Mother in law" Then returnstring = "23"
        If CB = "Other" Then returnstring = "24"
        Return returnstring
    End Function

    '3. LivingVTN
    Public Shared Function LivingVTN(ByRef CB As String) As String
        ' Three outcomes: "0" for blank, "1" for "Living", "2" for "Dead", and "" for anything
        ' else.
        Dim returnstring As String = ""
        If CB = "" Then returnstring = "0"
        If CB = "Living" Then returnstring = "1"
        If CB = "Dead" Then returnstring = "2"
        Return returnstring
    End Function

    '4. HealthVTN
    Public Shared Function HealthVTN(ByRef CB As String) As String
        Dim returnstring As String = ""
        ' Blank input maps to "0" here, which keeps it apart from an unrecognised label, which
        ' gets "".
        If CB = "" Then returnstring = "0"
        ' The labels are upper case, so under binary comparison "Good" does not match and returns
        ' "".
        If CB = "GOOD" Then returnstring = "1"
        If CB = "NOT GOOD" Then returnstring = "2"
        Return returnstring
    End Function

    '5. CauseofdeathVTN
    Public Shared Function CauseofdeathVTN(ByRef CB As String) As String
        Dim returnstring As String = ""
        ' "Other" gets the lower code "1" and "Natural" gets "2", so the codes do not follow the
        ' order a reader might expect.
        If CB = "" Then returnstring = "0"
        If CB = "Other" Then returnstring = "1"
        If CB = "Natural" Then returnstring = "2"
        Return returnstring
    End Function

    '6. OccupationVTN
    Public Shared Function OccupationVTN(ByRef CB As String) As String
        ' Unlike RelationVTN there is no blank case, so "" returns "" and the codes start at "1".
        Dim returnstring As String = ""
        If CB = "Commercial Institution" Then returnstring = "1"
        If CB = "Employed Professionals" Then returnstring = "2"
        If CB = "Govt./Semi.Govt/Reputed firms with NMS" Then returnstring = "3"
        If CB = "Housewife" Then returnstring = "4"
        If CB = "Major Student" Then returnstring = "5"
        If CB = "Married with Social stat" Then returnstring = "6"
        If CB = "Office Goers without Tax" Then returnstring = "7"
        If CB = "Self Employed Professional" Then returnstring = "8"
        If CB = "Self Employed with Tax" Then returnstring = "9"
        If CB = "Self Employed(Not Paying Tax)" Then returnstring = "10"
        If CB = "Student / Childern" Then returnstring = "11"
        ' This literal ends with a space, so "Tax Payer and Unearned Income" without that trailing
        ' space returns "" instead of "12".
        If CB = "Tax Payer and Unearned Income " Then returnstring = "12"
        If CB = "Widow Service Compensation" Then returnstring = "13"
        If CB = "Widow with Family Pension" Then returnstring = "14"
        Return returnstring
    End Function

    '7. NatureOfDutiesVTN
    Public Shared Function NatureOfDutiesVTN(ByRef CB As String) As String
        ' The codes start at "0" for "Accountant", so "0" is a real occupation here rather than
        ' the blank value it is elsewhere. Both empty and unknown input give "".
        Dim returnstring As String = ""
        ' The labels run alphabetically and are numbered in that order. Each code is a literal, so
        ' adding a label with the next free number, "64", leaves every existing code unchanged.
        If CB = "Accountant" Then returnstring = "0"
        If CB = "Administrative" Then returnstring = "1"
        If CB = "Advertising" Then returnstring = "2"
        If CB = "Agriculture/Farming" Then returnstring = "3"
        If CB = "Air Hostess" Then returnstring = "4"
        If CB = "Airline Employee" Then returnstring = "5"
        If CB = "Architect" Then returnstring = "6"
        If CB = "Banking Services" Then returnstring = "7"
        If CB = "Beauty,Health & Fitness Professional" Then returnstring = "8"
        If CB = "Business" Then returnstring = "9"
        If CB = "Chartered Accountant" Then returnstring = "10"
        If CB = "Civil Engineer" Then returnstring = "11"
        If CB = "Civil Services (IAS/IFS/IPS/IRS/etc.)" Then returnstring = "12"
        If CB = "Clerical" Then returnstring = "13"
        If CB = "Commercial Pilot" Then returnstring = "14"
        If CB = "Company Secretary" Then returnstring = "15"
        If CB = "Computer Engineer" Then returnstring = "16"
        If CB = "Consultant" Then returnstring = "17"
        If CB = "Cost Accountant" Then returnstring = "18"
        If CB = "Defence Services" Then returnstring = "19"
        If CB = "Doctor" Then returnstring = "20"
        If CB = "Engineer" Then returnstring = "21"
        If CB = "Event Management" Then returnstring = "22"
        If CB = "Executive" Then returnstring = "23"
        If CB = "Fashion Designer" Then returnstring = "24"
        If CB = "Finance" Then returnstring = "25"
        If CB = "Govt. Service" Then returnstring = "26"
        If CB = "Hotel & Restaurant Professional" Then returnstring = "27"
        If CB = "Industrialist" Then returnstring = "28"
        If CB = "Insurance" Then returnstring = "29"
        If CB = "Interior Designer" Then returnstring = "30"
        If CB = "IT/Telecommunications" Then returnstring = "31"
        If CB = "Lawyer" Then returnstring = "32"
        If CB = "Liaison" Then returnstring = "33"
        If CB = "Management" Then returnstring = "34"
        If CB = "Mechanical Engineer" Then returnstring = "35"
        If CB = "Media" Then returnstring = "36"
        If CB = "Medical Assistant" Then returnstring = "37"
        If CB = "Medical Profession" Then returnstring = "38"
        If CB = "Medical Transcription" Then returnstring = "39"
        If CB = "Merchant Navy" Then returnstring = "40"
        If CB = "Non-Employed" Then returnstring = "41"
        If CB = "Nurse" Then returnstring = "42"
        If CB = "Pharmacist" Then returnstring = "43"
        If CB = "Physiotherapist" Then returnstring = "44"
        If CB = "Private Service" Then returnstring = "45"
        If CB = "Professor" Then returnstring = "46"
        If CB = "Project Engineer" Then returnstring = "47"
        If CB = "Public Relations" Then returnstring = "48"
        If CB = "Real Estate" Then returnstring = "49"
        If CB = "Research Scholar/PhD" Then returnstring = "50"
        If CB = "Retired" Then returnstring = "51"
        If CB = "Sales/Marketing" Then returnstring = "52"
        If CB = "Scientist" Then returnstring = "53"
        If CB = "Self Employed" Then returnstring = "54"
        If CB = "Social Services" Then returnstring = "55"
        If CB = "Software Professional" Then returnstring = "56"
        If CB = "Stock Broker" Then returnstring = "57"
        If CB = "Student" Then returnstring = "58"
        If CB = "Teacher" Then returnstring = "59"
        If CB = "Technician" Then returnstring = "60"
        If CB = "Travel & Tourism Professional" Then returnstring = "61"
        If CB = "Writer/Author" Then returnstring = "62"
        ' This list uses "Others" in the plural, so passing "Other" as in the other functions
        ' returns "".
        If CB = "Others" Then returnstring = "63"
        Return returnstring
    End Function

    '8. GenderVTN
    Public Shared Function GenderVTN(ByRef CB As String) As String
        ' Same two labels and codes as SexVTN. There is no blank case, so "" gives "".
        Dim returnstring As String = ""
        If CB = "Male" Then returnstring = "1"
        If CB = "Female" Then returnstring = "2"
        Return returnstring
    End Function

    '9. TitalVTN
    Public Shared Function TitalVTN(ByRef CB As String) As String
        ' The honorifics include their trailing period where written, so "Mr" without the dot
        ' returns "" while "Miss" and "Master" have none.
        Dim returnstring As String = ""
        If CB = "Mr." Then returnstring = "1"
        If CB = "Mrs." Then returnstring = "2"
        If CB = "Miss" Then returnstring = "3"
        If CB = "Master" Then returnstring = "4"
        If CB = "Dr." Then returnstring = "5"
        If CB = "Col." Then returnstring = "6"
        If CB = "Adv." Then returnstring = "7"
        Return returnstring
    End Function

    '10. MaritalVTN
    Public Shared Function MaritalVTN(ByRef CB As String) As String
        ' Only two states are coded. Any other text, such as "Widow", returns "".
        Dim returnstring As String = ""
        If CB = "Unmarried" Then returnstring = "1"
        If CB = "Married" Then returnstring = "2"
        Return returnstring
    End Function

    '11. ReligionVTN
    Public Shared Function ReligionVTN(ByRef CB As String) As String
        ' "Other" is "8" here but "24" in RelationVTN, so a code's meaning depends on which
        ' function produced it.
        Dim returnstring As String = ""
        If CB = "Hindu" Then returnstring = "1"
        If CB = "Muslim" Then returnstring = "2"
        If CB = "Sikh" Then returnstring = "3"
        ' Matches only the spelling "Christan" as written.
        If CB = "Christan" Then returnstring = "4"
        If CB = "Jain" Then returnstring = "5"
        If CB = "Buddhist" Then returnstring = "6"
        If CB = "Parsi" Then returnstring = "7"
        If CB = "Other" Then returnstring = "8"
        Return returnstring
    End Function

    '12.SexVTN
    Public Shared Function SexVTN(ByRef CB As String) As String
        ' Same table as GenderVTN. The two are kept as separate copies.
        Dim returnstring As String = ""
        If CB = "Male" Then returnstring = "1"
        If CB = "Female" Then returnstring = "2"
        Return returnstring
    End Function

    'Age Proof
    Public Shared Function AgeProofNTV(ByRef CB As String) As String
        ' This reverses the direction and turns a code string into a label. The comparison is
        ' between strings, not numbers, so "01" or " 1" does not match "1" and returns "".
        Dim returnstring As String = ""
        If CB = "1" Then returnstring = "Age Not Admitted"
        If CB = "2" Then returnstring = "Age Proof Not Required"
        If CB = "3" Then returnstring = "Baptism"
        If CB = "4" Then returnstring = "College Certificate"
        If CB = "5" Then returnstring = "Defence ID Card"
        If CB = "6" Then returnstring = "Domicile"
        If CB = "7" Then returnstring = "Driving License"
        If CB = "8" Then returnstring = "Elder's Declaration"
        If CB = "9" Then returnstring = "Employer Certificate"
        If CB = "10" Then returnstring = "ESI Certificate"
        If CB = "11" Then returnstring = "Horoscope"
        If CB = "12" Then returnstring = "Hospital Certificate"
        If CB = "13" Then returnstring = "Municipal Certificate"
        If CB = "14" Then returnstring = "Muslim Marriage Certificate"
        If CB = "15" Then returnstring = "PAN"
        If CB = "16" Then returnstring = "Panchayat Certificate"
        If CB = "17" Then returnstring = "Passport"
        If CB = "18" Then returnstring = "Previous Policy"
        If CB = "19" Then returnstring = "School Certificate"
        If CB = "20" Then returnstring = "Self Declaration Stamped"
        If CB = "21" Then returnstring = "Self Declaration Unstamped"
        If CB = "22" Then returnstring = "Service In Age - Years"
        If CB = "23" Then returnstring = "Voter Card"
        ' An unknown code such as "24" or "0" returns "", the same as an empty input, so callers
        ' cannot tell the two apart from the result.
        Return returnstring
    End Function

    'Education
    Public Shared Function EducationNTV(ByRef CB As String) As String
        Dim returnstring As String = ""
        ' Codes "1" to "10" follow the alphabetical order of the labels, so the number says
        ' nothing about level of education.
        If CB = "1" Then returnstring = "9th Std/Non SSC"
        If CB = "2" Then returnstring = "Graduate/Post Graduate"
        If CB = "3" Then returnstring = "HSC(XIIth Std)"
        If CB = "4" Then returnstring = "Illiterate"
        If CB = "5" Then returnstring = "Literate upto 8th Std."
        If CB = "6" Then returnstring = "LLB"
        If CB = "7" Then returnstring = "MBA"
        ' Returns the text exactly as written here, "MMBS", for code "8".
        If CB = "8" Then returnstring = "MMBS"
        If CB = "9" Then returnstring = "Professional"
        If CB = "10" Then returnstring = "SSC(Xth Std)"
        Return returnstring
    End Function

    'Nationality
    Public Shared Function NationalityNTV(ByRef CB As String) As String
        ' Only four codes are defined. Anything outside "1" to "4" yields "".
        Dim returnstring As String = ""
        ' The labels come back in upper case, for example "4" gives "SRI LANKA".
        If CB = "1" Then returnstring = "INDIAN"
        If CB = "2" Then returnstring = "MAURITIUS"
        If CB = "3" Then returnstring = "NEPAL"
        If CB = "4" Then returnstring = "SRI LANKA"
        Return returnstring
    End Function

End Class
