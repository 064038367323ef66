' Holds application-wide values in a single class of Public Shared fields, so every form or module
' that refers to q reads and writes the same single copy for the life of the process. The class
' has no methods or constructors, so nothing validates, resets or synchronizes these values. A
' caller must assign a field before another part of the program reads it, and any leftover value
' carries into the next use. Unassigned fields keep the .NET defaults: Nothing for strings, False
' for booleans and zero for numbers.
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Net.Mime.MediaTypeNames
Imports System.Drawing.Imaging
Imports System.MANAGEMENT
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Data.SQLite
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Media

Partial Friend Module Module3

    Partial Friend NotInheritable Class q

        'for Salary Template
        Public Shared Language As System.String
        ''' <summary>
        ''' These three flags start False. Because they are shared, once one screen sets a flag to
        ''' True, it stays True for every later reader until some code sets it back.
        ''' </summary>
        Public Shared Check_bth As System.Boolean
        Public Shared check_MA As System.Boolean
        Public Shared check_Fest As System.Boolean
        Public Shared txt_msg As System.String
        Public Shared txt_diwali As System.String
        Public Shared txt_holi As System.String
        Public Shared txt_other As System.String
        ''' <summary>
        ''' rc and rf are plain shared fields with no accessor, so reads and writes made from
        ''' different threads are not coordinated.
        ''' </summary>
        Public Shared rc As System.Boolean
        Public Shared rf As System.Boolean
        Public Shared JAMatproced As System.String
        ''' <summary>
        ''' Amount-like values here are kept as strings, so any arithmetic needs an explicit
        ''' conversion first. A field that was never set is Nothing rather than a number.
        ''' </summary>
        Public Shared MPcomamount As System.String
        Public Shared leavebhind As System.String
        Public Shared JASA As System.String
        Public Shared JAPT As System.String
        Public Shared penamount As System.String
        Public Shared PAnocomm As System.String
        Public Shared PAcomamount As System.String
        Public Shared JAP As System.String
        Public Shared mpp As System.String
        Public Shared SIT As System.String
        Public Shared net As System.String
        Public Shared JA_PT As System.String
        Public Shared MP_PT As System.String
        Public Shared txtname As System.String
        Public Shared text2premium As System.String
        ''' <summary>
        ''' The plan details come in four parallel sets per attribute, but the suffixes are not
        ''' uniform: planno111 and planno121 sit beside planno31 and planno41, and sumass21 sits
        ''' beside sumassured31. Code that walks these sets must use each name exactly as declared.
        ''' </summary>
        Public Shared planno111 As System.String
        Public Shared planno121 As System.String
        Public Shared planno31 As System.String
        Public Shared planno41 As System.String
        Public Shared planname11 As System.String
        Public Shared planname21 As System.String
        Public Shared planname31 As System.String
        Public Shared planname41 As System.String
        Public Shared sumass11 As System.String
        Public Shared sumass21 As System.String
        Public Shared sumassured31 As System.String
        Public Shared sumassured41 As System.String
        Public Shared premium11 As System.String
        Public Shared premium21 As System.String
        Public Shared premium31 As System.String
        Public Shared premium41 As System.String
        Public Shared policyterm11 As System.String
        Public Shared policyterm21 As System.String
        Public Shared policyterm31 As System.String
        Public Shared policyterm41 As System.String
        Public Shared ppt11 As System.String
        Public Shared ppt21 As System.String
        Public Shared ppt31 As System.String
        Public Shared ppt41 As System.String
        Public Shared matam11 As System.String
        Public Shared matam21 As System.String
        Public Shared matam31 As System.String
        Public Shared matam41 As System.String
        Public Shared ylyincome11 As System.String
        Public Shared ylyincome21 As System.String
        Public Shared ylyincome31 As System.String
        Public Shared ylyincome41 As System.String
        Public Shared sumasstotal11 As System.String
        Public Shared premiumtotal1 As System.String
        Public Shared totalmatam1 As System.String
        Public Shared totalsumass21 As System.String
        Public Shared premiumtotal21 As System.String
        Public Shared totalmatam21 As System.String
        Public Shared textpollterm1 As System.String
        Public Shared family_cond As System.Boolean
        Public Shared policy_cond As System.Boolean
        Public Shared Agency_cond As System.Boolean
        Public Shared Gol_Name As System.String
        Public Shared rep_SA As System.String
        Public Shared rep_toage As System.String
        Public Shared rep_fromage As System.String
        Public Shared Female_Name_txt As System.String
        Public Shared Female_title_txt As System.String
        Public Shared Female_dob_txt As System.String
        Public Shared Female_age_txt As System.String
        ''' <summary>
        ''' The Double fields default to 0.0. Dividing by one that was never set gives Infinity or
        ''' NaN instead of raising an error.
        ''' </summary>
        Public Shared jpsLa As System.Double
        Public Shared letter_code As System.String
        Public Shared jpsRT As System.Double
        Public Shared jpsRP As System.String
        Public Shared jpsi As System.Double
        Public Shared letter_policy As System.String
        Public Shared jpsRinst As System.Double
        ''' <summary>
        ''' Int16 holds only -32768 to 32767. With Visual Basic's default overflow checking,
        ''' assigning 40000 to any of these four fields throws an OverflowException.
        ''' </summary>
        Public Shared NewDD As System.Int16
        Public Shared NewMM As System.Int16
        Public Shared NewYYYY As System.Int16
        Public Shared LoanDateMM As System.Int16
        Public Shared pageno As System.String
        Public Shared datemm As System.String
        Public Shared dateyy As System.String
        Public Shared totpremium As System.String
        Public Shared totalcommision As System.String
        ''' <summary>
        ''' These six fields use Int32, unlike the Int16 set above. A value copied from this group
        ''' into one of those fields narrows on the way and can overflow.
        ''' </summary>
        Public Shared AYstDD As System.Int32
        Public Shared AYstMM As System.Int32
        Public Shared AYstYYYY As System.Int32
        Public Shared AYEndDD As System.Int32
        Public Shared AYEndMM As System.Int32
        Public Shared AYEndYYYY As System.Int32

    End Class

End Module
