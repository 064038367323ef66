Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.String
Imports System.IO
Imports System.Data.SQLite

Partial Module Module8
    Partial Friend NotInheritable Class u


        ''' <summary>
        ''' Every field in this class is Shared, so all forms in the process read and write the same
        ''' copy. A value set on one screen stays until some code overwrites it, so a form that
        ''' needs a clean start must reset the fields it uses.
        ''' </summary>
        Public Shared strCompany As String = "Contoso Ltd"

        ''Illustrations 02 - 165 Options added here

        Public Shared InvokedfromPolMaster As Boolean = False 'Variable to be used in Forms-frm04Details and Frm04illusbankfin

        'Variables for Form frmPIdetails.vb (Issuance Details)
        Public Shared Address1 As String = String.Empty
        Public Shared Address2 As String = String.Empty
        Public Shared CityName As String = String.Empty
        Public Shared PinCode As String = String.Empty
        Public Shared MobileNo As String = String.Empty
        Public Shared LandlineNo As String = String.Empty
        Public Shared emailid As String = String.Empty
        Public Shared ChangeAdd_CustomerName As String = String.Empty


        'Variables for module5.vb (Branch Details)
        Public Shared BranchName As String = String.Empty
        Public Shared BranchAddress As String = String.Empty

        'Variables for Module8_1_Forms_Creation.vb
        Public Shared ProsName As String = ""
        Public Shared ProsDOB As String = ""
        Public Shared ProsAge As Int32 = 0
        Public Shared ProsCFrequired As Double = 0

        Public Shared ProsFromAge As Int32 = 0
        Public Shared ProsToAge As Int32 = 0

        ''' <summary>
        ''' Starts at 0 until a term is chosen, so 0 here means no term selected yet.
        ''' </summary>
        Public Shared Plan165TermChosen As Int32 = 0


        'For the variable MinusArray below, finally 100 array size has to be given. But to save processing time, we are initially giving
        'a value of array size 1 only.
        Public Shared MinusArray(0) As Double 'Array to store the unknown numbers to be decreased from PW, so that 100% early retirement benefit comes.
        Public Shared JSMatV(0) As Double 'Array to be used for storing the MatV values till tha maturity year in Jeevan Saral Option
        ''' <summary>
        ''' A single value, kept apart from the JSMatV array above.
        ''' </summary>
        Public Shared NewSystemJSMatV As Double = 0 ' for Storing MatV for New System in Option 02.

        'Variables for xl Form Jeevan Saral(165 Plan) - Plan in Khata Values

        Public Shared xLoginId As String = "" 'Login Id of the Form "Jeevan Saral with Plan in Khata" (165)
        Public Shared xRelationship As String = "" 'Relationship of the Insured in Form 165 and will be exported to the xl Form.
        Public Shared xTitle As String = "" 'Title of the Insured in Form 165 and will be exported to the xl Form.
        Public Shared xName As String = "" 'Name of the Insured Person in Form 165 and will be exported to the xl Form.
        Public Shared xEntryDate As String = "" 'Entry Date of the Insured in Form 165 and will be exported to the xl Form.
        Public Shared xDOB As String = "" 'DOB of the insured in Form 165 and will be exported to the xl Form.
        Public Shared xAge As Int32 = 0 'Age of the insured in Form 165 and will be exported to the xl Form.
        Public Shared xOccpation As String = "" 'Occupation of the insured in Form 165 and will be exported to the xl Form.
        Public Shared xGoal As String = "" 'Financial Goals of the insured in Form 165 and will be exported to the xl Form.
        Public Shared WorkingBegun As Boolean = False 'Boolean Variable stating that working has begun on the Form(165) or not.

        Public Shared xHLVvalue As Double = 0 'HLV Value calculated in Form 165
        Public Shared xIprotectValue As Double = 0 'Required IPortect Value calculated in Form 165
        Public Shared xEprotectValue As Double = 0 'Existing I Protect Value calculated in Form 165
        Public Shared xProtectionYears As Int32 = 0 'Number of Years for Required I Protect value calculated in Form 165
        Public Shared xLBD As Int32 = 0
        Public Shared xMLYprm165 As Double = 0 'Modified Loyality premium calculated in form 165
        Public Shared x165LoyaltyRate As Double = 0 'Loyalty Rate calculated in form 165
        Public Shared Forname As String = ""
        Public Shared ForNameTitle As String = ""
        Public Shared ForRelationship As String = ""
        Public Shared zName As String = "" 'Name of the person to be put in illustrator from xlform Jeevan Saral with plan in Khata
        Public Shared zAge As Int32 = 0 'Age of the person to be put in illustrator from xlform Jeevan Saral with plan in Khata
        Public Shared zRelationship As String = "" 'Relationship of the person to be put in illustrator from xlform Jeevan Saral with plan in Khata
        Public Shared zGoal As String = "" ' Financial Objectives of the person to be put in illustrator from xlform Jeevan Saral with plan in Khata
        Public Shared zFundRequired As Double = 0 ' Fund Required for which the plan is to be shown in illustrator from xlform Jeevan Saral with plan in Khata
        Public Shared zPensionRequired As Double = 0 ' Pension value required for which plan is to be shown in illustrtor from xlform Jeevan Saral with plan in Khata
        Public Shared zPensionType As String = "" ' Pension Type to be shown in illustrtor from xlform Jeevan Saral with plan in Khata
        Public Shared zCoverRequired As Double = 0 ' Cover Required to be shown in illustrator from xlform Jeevan Saral with plan in Khata
        Public Shared zYears As Int32 = 0 'Number of years to enter the intialvalues for illustration formation from xlform Jeevan Saral with plan in Khata

        'Variables for Form Frm10Due
        Public Shared DueReport_Location As Boolean = False
        Public Shared DueReport_Name As Boolean = False
        Public Shared DueReport_Normal As Boolean = False
        Public Shared Agent_Id As Int32 = 0

        Public Shared Report_DOC As Boolean = False
        Public Shared Report_Location As Boolean = False
        Public Shared Report_Name As Boolean = False
        Public Shared Report_Normal As Boolean = False

        'Variables for Form frm22Arogya Parivar Mediraksha Plus

        Public Shared PIHCB As String = "0"
        Public Shared PISurgical As String = "0"
        Public Shared ArogyaTPremium As String = ""
        Public Shared WifeName As String = ""
        Public Shared WifeHCB As String = "0"
        Public Shared WifeSurgical As String = "0"
        Public Shared Child1Name As String = ""
        Public Shared Child1HCB As String = "0"
        Public Shared Child1Surgical As String = "0"
        Public Shared Child2Name As String = ""
        Public Shared Child2HCB As String = "0"
        Public Shared Child2Surgical As String = "0"
        Public Shared FatherName As String = ""
        Public Shared FatherHCB As String = "0"
        Public Shared FatherSurgical As String = "0"
        Public Shared MotherName As String = ""
        Public Shared MotherHCB As String = "0"
        Public Shared MotherSurgical As String = "0"
        Public Shared MotherInLawName As String = ""
        Public Shared MotherInLawHCB As String = "0"
        Public Shared MotherInLawSurgical As String = "0"
        Public Shared FatherInLawName As String = ""
        Public Shared FatherInLawHCB As String = "0"
        Public Shared FatherInLawSurgical As String = "0"
        Public Shared ArogyaNaturalRisk As Double = 0

        Public Shared ArogyaAccidentalRisk As Double = 0


        ' Variables for Form Module3.vb or Family Health History Prosoft

        Public Shared CusCodeForFamHealthHistory As Int32 = 0
        Public Shared NameTitleforHealthHistory As String = ""
        Public Shared NameForHealthHistory As String = ""
        Public Shared FamilyCode As Int32 = 0
        Public Shared Famadd01 As String = ""
        Public Shared Famstreetcol As String = ""
        Public Shared FamCity As String = ""
        Public Shared FamPinCode As String = ""


        'Variables for form Module4.vb i.e.Discharge Summary

        Public Shared SAinPM As Double = 0
        Public Shared DOCddinPM As Int32 = 0
        Public Shared DOCMMinPM As Int32 = 0
        Public Shared DOCYYYYinPM As Int32 = 0
        Public Shared DOBddinPM As Int32 = 0
        Public Shared DOBMMinPM As Int32 = 0
        Public Shared DOBYYYYinPM As Int32 = 0
        Public Shared CustomerName As String = "" 'To store customer name and text passed from the Form of module9 for the purposes of Excel Format on PolicyM.
        Public Shared CustomerPolicyNumber As String = "" 'To store CustomerPolicyNumber and text passed from the Form of module9 for the purposes of Excel Format on PolicyM.
        Public Shared PolTerm As Int32 = 0 'This variable stores the Policy term value of that particular Plan which has been requested for Discharge. This variable is populated through PolicyS
        Public Shared FromPolicyMaster As Boolean = False 'This variable becomes TRUE when form FRM04DET is called from PolicyM
        Public Shared TaxOption As Double = 0 ' This Variable has been used in Form module16

        'Variables for form Jeevan Saral

        Public Shared Disclaimer As String = "Disclaimer: Every attempt has been made to ensure that the information given above is accurate. However, users are advised to validate this with LIC to eliminate any possibility of any loss or damage consequent upon a decision taken on the basis of above data. The bonus and FAB are values which vary from year to year depending on LIC valuation results."


        'Variables for Form Salary Saving i.e. Tax Saving Options

        Public Shared docDD As String = Date.Today.Day
        Public Shared docMM As String = Date.Today.Month
        Public Shared docYYYY As String = Date.Today.Year
        Public Shared forQquoteNo As Int32 = 0
        Public Shared forQnameTitle As String = ""
        Public Shared forQname As String = ""
        Public Shared forQDOB As String = ""
        ''' <summary>
        ''' Ages are kept as Double here but as Int32 elsewhere in this class. Assigning a Double
        ''' age to an Int32 field rounds it instead of dropping the fraction.
        ''' </summary>
        Public Shared forQageNBD As Double = 0
        Public Shared forQageLBD As Double = 0

        'Variables for Form Policy Anniversary Progress

        Public Shared NegativeNetCashValue As Double = 0 ' To be used in Form Policy Anniversary
        Public Shared PositiveNetCashValue As Double = 0 ' To be used in Form Policy Anniversary

        '' Variables for Form Module21.vb i.e. Late Fees Deposite
        Public Shared StatusCode As String = "" 'To be used in Form module21, also it is to be shared to MCSSS Form
        Public Shared CustomerDOB As String = "" 'To be used in Form module21,also it is to be shared to MCSSS Form
        Public Shared ClubAgencyCodeForLapsation As String = "" 'To be used in Form Module21  i.e. Late Fees Deposite
        ''' <summary>
        ''' One-element arrays, index 0 only. Whoever fills these arrays must resize all three
        ''' together so each index describes the same lapsed entry.
        ''' </summary>
        Public Shared LapsedFinYear(0) As String 'To be used in Form Module21  i.e. Late Fees Deposite
        Public Shared LapsedSA(0) As Double 'To be used in Form Module21  i.e. Late Fees Deposite
        Public Shared LapsedLives(0) As Int32 'To be used in Form Module21  i.e. Late Fees Deposite

        '' Variables for Form frm04illusbankfin in Module7 i.e. Picture Post Card
        Public Shared Language As String ' To be used in Form Frm04illusbankfin i.e Picture Post Card
        Public Shared Check_bth As Boolean 'To be used in Form Frm04illusbankfin i.e. Picture Post Card
        Public Shared check_MA As Boolean 'To be used in Form Frm04illusbankfin i.e. Picture Post Card
        Public Shared check_Fest As Boolean  'To be used in Form Frm04illusbankfin i.e. Picture Post Card
        Public Shared txt_msg As String  'To be used in Form Frm04illusbankfin i.e. Picture Post Card
        Public Shared txt_diwali As String  'To be used in Form Frm04illusbankfin i.e. Picture Post Card
        Public Shared txt_holi As String  'To be used in Form Frm04illusbankfin i.e. Picture Post Card
        Public Shared txt_other As String  'To be used in Form Frm04illusbankfin i.e. Picture Post Card

        Public Shared DOBforPBW As String = "" ' To be used in Form module7 i.e. Picture Post Card
        Public Shared AgeforPWB As Int32 = 0 ' To be used in Form module7 i.e. Picture Post Card
        Public Shared rc As Boolean  'To be used in Form module8  and module17 
        Public Shared rf As Boolean  'To be used in Form module8  and module17
        Public Shared cuscode As String = String.Empty 'xl cusrec cusno

        'Variables required in Form Module17,i.e Pension Illustration
        Public Shared xtaxrate As Double = 0 'taxrate as per first head

        'Variables for Form Module18.vb i.e. Bill Print
        Public Shared FinancialYear As String = "" 'To store the Financial Year in terms of Renwalmaster

        'Variables for Form Frm04JeevanSaralInvestmentAmount.vb
        Public Shared JeevanSaralGrowthRate As Double = 0

        ''' <summary>
        ''' These strings start as Nothing, not as empty strings. Code that reads them must allow
        ''' for Nothing.
        ''' </summary>
        Public Shared JAMatproced As String '-valu3 for loop in execution query otima fund amount
        Public Shared MPcomamount As String '--value4
        Public Shared leavebhind As String
        Public Shared JASA As String
        Public Shared JAPT As String
        Public Shared penamount As String
        Public Shared PAnocomm As String
        Public Shared PAcomamount As String
        Public Shared JAP As String
        Public Shared mpp As String
        Public Shared SIT As String
        Public Shared net As String '---value33
        Public Shared JA_PT As String '---value blank
        Public Shared MP_PT As String '---value blank

        Public Shared txtname As String 'change here for name heading.....
        Public Shared PolTerm189 As Int32 = 0 ' This variable store the Policy Term for Plan 189 with Premium Paying by 18 years for the Name 'Gol'. This value is filled in Form 189 (SubForm FRM04PRM189) , Subroutine frm189tabflow. This is used in Form Module21, i.e. Late Fees Deposit


        'Variables for Form Module11.VB i.e. Panchamrit Age Plus

        Public Shared panchamritage As String = ""
        ''' <summary>
        ''' Starts at 1, not 0, unlike the other counters here.
        ''' </summary>
        Public Shared panchamritterm As Int32 = 1 ' Variable declared with the assumption of atleast one in the detailed references box for Panchamrit age plan.

        'Variables for frm10JeevanUtsav165
        Public Shared NRoutgorec As Int32 = 0
        Public Shared freepay As Int32 = 0
        ''' <summary>
        ''' These start as Nothing. Concatenation with &amp; treats Nothing as an empty string, but
        ''' calling a method on one of them before it is set throws.
        ''' </summary>
        Public Shared text2premium As String
        Public Shared planno111 As String
        Public Shared planno121 As String
        Public Shared planno31 As String
        Public Shared planno41 As String
        Public Shared planname11 As String
        Public Shared planname21 As String
        Public Shared planname31 As String
        Public Shared planname41 As String
        Public Shared sumass11 As String
        Public Shared sumass21 As String
        Public Shared sumassured31 As String
        Public Shared sumassured41 As String
        Public Shared premium11 As String
        Public Shared premium21 As String
        Public Shared premium31 As String
        Public Shared premium41 As String
        Public Shared policyterm11 As String
        Public Shared policyterm21 As String
        Public Shared policyterm31 As String
        Public Shared policyterm41 As String
        Public Shared ppt11 As String
        Public Shared ppt21 As String
        Public Shared ppt31 As String
        Public Shared ppt41 As String
        Public Shared matam11 As String
        Public Shared matam21 As String
        Public Shared matam31 As String
        Public Shared matam41 As String
        Public Shared ylyincome11 As String
        Public Shared ylyincome21 As String
        Public Shared ylyincome31 As String
        Public Shared ylyincome41 As String
        Public Shared sumasstotal11 As String
        Public Shared premiumtotal1 As String
        Public Shared totalmatam1 As String
        Public Shared totalsumass21 As String
        Public Shared premiumtotal21 As String
        Public Shared totalmatam21 As String
        Public Shared textpollterm1 As String

        'Variable for Health Plus
        Public Shared HealthPlusminimumpremium As Double = 0

        'Variables for Form Pradhan Mantri Saral Pension Yojna
        Public Shared child_name As String = String.Empty
        Public Shared cash_req As String = String.Empty
        Public Shared fromage As String = String.Empty
        Public Shared toage As String = String.Empty
        Public Shared birthwish As Boolean = False
        Public Shared marriwish As Boolean = False
        Public Shared GS As Boolean = False
        Public Shared RR As Boolean = False
        Public Shared RRPREMIUM As Boolean = False
        Public Shared GS100 As Boolean = False
        Public Shared RR100 As Boolean = False
        Public Shared family_cond As Boolean
        Public Shared policy_cond As Boolean
        Public Shared Agency_cond As Boolean
        Public Shared Gol_Name As String
        Public Shared rep_SA As String
        Public Shared rep_toage As String
        Public Shared rep_fromage As String
        Public Shared Name_txt As String = String.Empty
        Public Shared age_txt As String = String.Empty
        Public Shared title_txt As String = String.Empty
        Public Shared dob_txt As String = String.Empty
        Public Shared txt_sav As String = String.Empty
        Public Shared NormalCoverSA As Double = 0
        Public Shared AccidentCoverSA As Double = 0
        Public Shared RR100Premium As Double = 0


        'Variables for Form Retire And Relax Plan Plus i.e. CSS Plan

        ''New Variables for Retire And Relax Plan plus Joint Life i.e. Plan-89
        Public Shared RetireAndRelaxPlanJointLife_Husband As Boolean = False
        Public Shared RetireAndRelaxPlanJointLife_Wife As Boolean = False

        Public Shared AccidentRiskCoverOnHusbandLive As Double = 0
        Public Shared AccidentRiskCoverOnWifeLive As Double = 0
        Public Shared SAOnHusbandLive As Double = 0
        Public Shared SAOnWifeLive As Double = 0
        Public Shared Female_PolicyTerm As Int32 = 0
        Public Shared Male_PolicyTerm As Int32 = 0
        Public Shared MaturityOnHusbandLive As Double = 0
        Public Shared MaturityOnWifeLive As Double = 0
        Public Shared RetireAndRelaxPlan89 As Boolean = False
        ''' <summary>
        ''' The female joint-life fields start as Nothing, while their counterparts Name_txt,
        ''' age_txt, title_txt and dob_txt start as String.Empty.
        ''' </summary>
        Public Shared Female_Name_txt As String
        Public Shared Female_title_txt As String
        Public Shared Female_dob_txt As String
        Public Shared Female_age_txt As String
        Public Shared NormalRiskCoverOnBothLive As String = String.Empty
        Public Shared AccidentRiskCoverOnBothLive As Double = 0
        Public Shared SAOnBothLive As Double = 0
        Public Shared MaturityOnBothLive As Double = 0

        'Variables for Form Frm04ELSSIllustration

        Public Shared CashReq As String = String.Empty
        Public Shared StartingYear As String = String.Empty
        Public Shared ContinueYear As String = String.Empty


        'Variables for the Form SendbackFromHO02
        Public Shared sentBackFrom02 As Boolean = False

        'Variable for the Form Register(For User Login)
        Public Shared RegBitUlip As Boolean = False

        'Variable used in Form with BmiBuilders
        Public Shared AlreadyFilled As Int32 = 0

        'Variables used in Form Frm04Life with BmiBuilders
        Public Shared IllusDate As String = 0
        Public Shared lastIllustration As Int32 = 0
        ''' <summary>
        ''' Built once, when the class is first used, in day/month/year order with no zero padding.
        ''' For example, 5 March 2024 becomes "5/3/2024", so code that parses it must accept
        ''' one-digit days and months.
        ''' </summary>
        Public Shared BirthDate As String = Now.Day & "/" & Now.Month & "/" & Now.Year
        Public Shared ageCalculatedBit As Boolean = False

        'Variables used in Form Basket.vb
        Public Shared Trollylines As Int32 = 0
        ''' <summary>
        ''' Each basket array starts with one element at index 0. Entries at the same index across
        ''' these arrays describe one plan line, so they must grow and shrink together.
        ''' </summary>
        Public Shared basketplan(0) As String 'For plan
        Public Shared basketSA(0) As String 'For SA
        Public Shared basketPrm(0) As String 'For Premium
        Public Shared basketPolTerm(0) As String 'For PolTerm
        Public Shared basketPPT(0) As String 'For PPT
        Public Shared basketPlanSuperCode(0) As String 'For plan super code
        ''' <summary>
        ''' Running totals over the basket lines. They are not recalculated from the arrays here, so
        ''' they must be updated whenever a line is added or removed.
        ''' </summary>
        Public Shared basketSAtotal As Double = 0 'Total of all SA
        Public Shared basketPRMtotal As Double = 0 'Total of all Premium

        'Variables used in Form Frm04EnhanceLife.vb
        Public Shared ULIP As Boolean = True 'This is the True Value for ULIP policy. If the value is false, then the policy is considered as Traditional Plan

        Public Shared TPR As Double = 0 'This variable stores the Tabular Premium Rate

        'Variable used in Form Frm04JeevanSaral.vb as well as Frm04Details.vb with JeevanSaralGrowthRate Variable

        Public Shared Eage As Int32 = 0
        Public Shared Eprm As Double = 0 ' Modified Premium
        Public Shared Eppt As Int32 = 0 ' Premium Paying Term
        Public Shared Epolterm As Int32 = 0 ' Policy Term
        Public Shared Egrowthrate As Double = 0 ' Growth Rate of the Option
        Public Shared Esa As Double = 0 ' Calculated Sum Assured of the option
        Public Shared EBonusRate As Double = 0 ' Calculated Bonus Rate of the Option
        Public Shared EFAB As Double = 0 ' Calculated FAB of the Option
        Public Shared EMaturityAmount As Double = 0 ' Calculated Maturity Amount
        Public Shared EtestCase As String = "" ' TestCase for the Option

        'Variables for Form Frm04JeevanSaralLast.vb and Frm04Details.vb

        Public Shared JSage As Int32 = 0
        Public Shared JSprm As Double = 0
        Public Shared JSppt As Int32 = 0
        Public Shared JSpolterm As Int32 = 0
        Public Shared JSgrowthrate As Double = 0

        'Variables for Form 04LoyaltyAdditionIllustration and Frm04Details.vb
        Public Shared ForeCastBonusBit As Boolean = False 'This will become True if the user presses Forecast Button
        Public Shared ageEnteredBit As Boolean = False ' This bit will become True if the User has entered the Age

        'Variables for Form Module14Forrecords(Record of Presentation)
        Public Shared FAB As Double = 0
        Public Shared BonusRate As Double = 0
        ''' <summary>
        ''' Starts at 10, not 0. Forms that never set it will work with a rate of 10.
        ''' </summary>
        Public Shared DiscountRate As Double = 10

        'Variables for Saving Data in Renewalmaster and Prospectmaster for new Fields for this purpose
        Public Shared RPdp As Int32 = 0
        Public Shared RPname As String = ""
        Public Shared RPtitle As String = ""
        Public Shared RPage As Int32 = 0
        Public Shared RPsurName As String = ""
        Public Shared RPCusCode As String = "" 'New Variable for Module14 for Database entry

        ' Variables for Form POST DISCHARGE PLANNING(unique srl no)
        Public Shared FinPlanSrlNo As Int32 = 0 'To store the post discharge related transactions in FinPlanMaster 
        Public Shared Intel01GRC As Int32 = 0 'stores the IO1HBArec getrec
        ''' <summary>
        ''' The number -1 is stored as the string "-1". Code that treats it as a row number must
        ''' convert it back before comparing it.
        ''' </summary>
        Public Shared lastRowWritten As String = -1 'stores the IO11HBA lastrow
        ''' <summary>
        ''' -1 is below any zero-based row index, so it cannot be taken for a row that was actually
        ''' written.
        ''' </summary>
        Public Shared lineswritten As Int32 = -1 'stores the row of the details

        'Variables for Records of Presentation(module14forrecords.vb)
        Public Shared jpsLa As Double
        Public Shared letter_code As String
        Public Shared jpsRT As Double
        Public Shared jpsRP As String
        Public Shared jpsi As Double
        Public Shared letter_policy As String
        Public Shared jpsRinst As Double

        'Varaibles for FORM FRM04IRDAILLUS.vb,MODULE13FORRECORDS.vb 
        Public Shared NewDD As Short
        ''' <summary>
        ''' Short fields start at 0 because no value is assigned. A 0 month or day is not a valid
        ''' date part, so a date should not be built from these before they are set.
        ''' </summary>
        Public Shared NewMM As Short
        Public Shared NewYYYY As Short

        'Variables for Form frm04Illusrevbonus i.e.Negative Cash Value
        Public Shared LoanDateMM As Short 'To store last month of the year to toggle the back color of textbox

        'Variables for FORM Due Report
        Public Shared pageno As String
        Public Shared datemm As String
        Public Shared dateyy As String
        Public Shared totpremium As String
        Public Shared totalcommision As String


        ' Variables for the Module Class.vb ie MPP Illusrations
        Public Shared strConnAgent As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Public Shared strWebServer As String
        ''' <summary>
        ''' Holds the same text as strConnAgent, but it is a separate field. Changing one does not
        ''' change the other.
        ''' </summary>
        Public Shared databasename As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Public Shared providername As String = "Microsoft.Jet.OLEDB.4.0"
        Public Shared password As String = ""
        Public Shared username As String = ""
        Public Shared key As Int32 = 129

        'Variables for Form Frm04SearchFamilyCustomer
        Public Shared SearchFamilyCode As String = ""
        Public Shared SearchFamilyName As String = ""
        Public Shared SearchCustomerCode As String = ""
        Public Shared SearchCustomerName As String = ""
        Public Shared FamilyCustomerFlag As Boolean = False

        'Variables for Form Frm04TaxSaving189FuturePremium
        Public Shared strConnXLDB As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Public Shared PresentationSrlNo As Int32 = 0
        Public Shared TaxSavingsRate As Double = 0
        Public Shared MaturityValue191 As Double = 0
        Public Shared ExistingJeevanAnandSA As Double = 0
        Public Shared PremiumBudget As Double = 0
        Public Shared CoverBudget As Double = 0

        'Variables to save data in TaxSavingMaster for Form Frm04TaxSaving189FuturePremium
        Public Shared comQTaxRate As Double = TaxSavingsRate
        Public Shared comQUOTEno As Int32 = 0
        Public Shared comNameTitle As String = ""
        Public Shared comName As String = ""
        Public Shared comAge As Int32 = 0
        Public Shared comPlan As String = ""
        Public Shared comPolTerm As Int32 = 0
        Public Shared comPPT As Int32 = 0
        Public Shared comDPAP As Int32 = 0
        Public Shared comMode As String = ""
        Public Shared comSA As Double = 0
        Public Shared comBasePrmS As Double = 0
        Public Shared comBasePrmY As Double = 0
        Public Shared comBasePrmH As Double = 0
        Public Shared comBasePrmQ As Double = 0
        Public Shared comBasePrmMo As Double = 0
        Public Shared comBasePrmMECSSSS As Double = 0
        Public Shared comTRsa As Double = 0
        Public Shared comTRprmS As Double = 0
        Public Shared comTRprmY As Double = 0
        Public Shared comTRprmH As Double = 0
        Public Shared comTRprmQ As Double = 0
        Public Shared comTRprmMo As Double = 0
        Public Shared comTRprmMECSSSS As Double = 0
        Public Shared comABsa As Double = 0
        Public Shared comABprmS As Double = 0
        Public Shared comABprmY As Double = 0
        Public Shared comABprmH As Double = 0
        Public Shared comABprmQ As Double = 0
        Public Shared comABprmMo As Double = 0
        Public Shared comABprmMECSSSS As Double = 0
        Public Shared comCIRsa As Double = 0
        Public Shared comCIRprmS As Double = 0
        Public Shared comCIRprmY As Double = 0
        Public Shared comCIRprmH As Double = 0
        Public Shared comCIRprmQ As Double = 0
        Public Shared comCIRprmMo As Double = 0
        Public Shared comCIRprmMECSSSS As Double = 0
        Public Shared comPWBsa As Double = 0
        Public Shared comPWBprmS As Double = 0
        Public Shared comPWBprmY As Double = 0
        Public Shared comPWBprmH As Double = 0
        Public Shared comPWBprmQ As Double = 0
        Public Shared comPWBprmMo As Double = 0
        Public Shared comPWBprmMECSSSS As Double = 0
        Public Shared comTotalPrmS As Double = 0
        Public Shared comTotalPrmY As Double = 0
        Public Shared comTotalPrmH As Double = 0
        Public Shared comTotalPrmQ As Double = 0
        Public Shared comTotalPrmMo As Double = 0
        Public Shared comTotalPrmMECSSSS As Double = 0
        Public Shared comInvRate As Double = 0
        Public Shared comLARate179 As Double = 0
        Public Shared comMatAmount As Double = 0
        Public Shared comCashValue As Double = 0
        Public Shared comPensionMode As String = ""
        Public Shared comPensionType As Int32 = 0
        Public Shared comCommutationAmount As Double = 0
        Public Shared comPensionPurchasePrice As Double = 0
        Public Shared comPensionAmountY As Double = 0
        Public Shared comPensionAmountH As Double = 0
        Public Shared comPensionAmountQ As Double = 0
        Public Shared comPensionAmountM As Double = 0
        Public Shared comQW1AgeF As Int32 = 0
        Public Shared comQW1AgeT As Int32 = 0
        Public Shared comQW1Amount As Double = 0
        Public Shared comQW2AgeF As Int32 = 0
        Public Shared comQW2AgeT As Int32 = 0
        Public Shared comQW2Amount As Double = 0
        Public Shared comQW3AgeF As Int32 = 0
        Public Shared comQW3AgeT As Int32 = 0
        Public Shared comQW3Amount As Double = 0
        Public Shared comQGrowthRate As Double = 0
        Public Shared comFMCrate As Double = 0
        ''' <summary>
        ''' The number 0 is stored as the string "0". A check for an empty fund type will not see
        ''' this as empty.
        ''' </summary>
        Public Shared ComFundType As String = 0

        'Variables for FORM FRM04ULIPCRITICAL ILLNESS.vb
        Public Shared planSelected As String = ""
        Public Shared ProspectsAge As Integer = 0
        Public Shared SelectedQuotationNo As Integer = 0

        'Variable for the Module Module5.vb
        Public Shared AYstDD As Int32
        Public Shared AYstMM As Int32
        Public Shared AYstYYYY As Int32
        Public Shared AYEndDD As Int32
        Public Shared AYEndMM As Int32
        Public Shared AYEndYYYY As Int32

        ''Variables for the Module Module3_Prosoft_Functions_Formation.vb
        Public Shared CusFamIndicator As String = "" ' individual/customer or Family indicator from XL DB
        Public Shared FamCode As Int32 = 0 ' Family Cusotmer code to be used in XL DB
        ''' <summary>
        ''' A one-element array at first. IndexValue below is the index used with it, so it must
        ''' stay within the current bounds of this array.
        ''' </summary>
        Public Shared SelectedCustomerCodes(0) As Int32 ' selected Cutomer code passed
        Public Shared IndexValue As Int32 = 0 'Index Number for Selected Customer Codes array
        Public Shared SelectedCusFamCode As Int32 = 0 'Selected CusFamcode from XL DB

        ' for the illustrator SE  
        Public Shared T14(0) As Double ''''''''''Design only for T14 to determine the amount in CI54364.........
        Public Shared T149(0) As Double
        Public Shared T88(0) As Double
        Public Shared T90(0) As Double
        Public Shared T91(0) As Double
        Public Shared T89(0) As Double
        Public Shared T133(0) As Double
        Public Shared T164(0) As Double
        Public Shared T16401(0) As Double
        Public Shared T190R(0) As Double
        Public Shared T190_1(0) As Double
        ''' <summary>
        ''' A two-dimensional array with one element at (0, 0). ReDim Preserve can change only the
        ''' last dimension, so the first dimension must be set when the array is first given its
        ''' real size.
        ''' </summary>
        Public Shared T48(0, 0) As Double 'Pvt UL Pen
        Public Shared T4801(0, 0) As Double 'Pub UL pen
        Public Shared T162R(0, 0) As Double 'Pvt PW
        Public Shared T162_01(0, 0) As Double 'Pub PW 
        Public Shared T167R(0, 0) As Double 'Pvt DI
        Public Shared DAB162(0) As Double 'variable for statement 162 end with SE
        Public Shared T147148(0) As Double
        Public Shared T147148_1(0) As Double
        Public Shared T169R(0) As Double
        Public Shared T169_1(0) As Double
        Public Shared FAB2011(0) As Double
        Public Shared BONRATE(0, 0) As Double
        Public Shared T189(0) As Double
        Public Shared SVEnd(0) As Double
        Public Shared SVF149(0) As Double
        Public Shared T162_1(0) As Double
        Public Shared T167(0) As Double
        Public Shared RetireAndRelexMulti As Boolean = False

        'Variables for saving the New System rates in Sales illustrator.

        Public Shared NewSystemTPRate As Double = 0 ' Stores the New System TP rates
        Public Shared NewSystemDABrate As Double = 0 ' Stores the New System DAB rates
        Public Shared NewSystem147148rate As Double = 0 ' Stores the New System 147_148rates
        Public Shared newsystemFABrate As Double = 0 ' Stores the New System FAB rates
        Public Shared NewSystemBonusRate As Double = 0 ' Stores the New System Bonus rates
        Public Shared NewSystemPensionRate As Double = 0 ' Stores the New System Pension rates
        Public Shared NewSystemSVEndFactor As Double = 0 ' Stores the New System SVENd factor
        Public Shared NewSystemSVfactor149 As Double = 0 ' Stores the New System SVF149 factor
        Public Shared NewSystemTPrate162_1 As Double = 0 ' Stores the New System TPrate162_1 factor
        Public Shared NewSystemTPrate167 As Double = 0 ' Stores the New System TPrate167 factor

        'Variables for inserting into databases
        Public Shared ConFP As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        Private Shared _properCase As String

        ''' <summary>
        ''' The text argument is not used. Every read and write goes to the one shared _properCase
        ''' value.
        ''' </summary>
        Public Shared Property ProperCase(ByVal text As String) As String
            Get
                Return _properCase
            End Get
            Set(ByVal value As String)
                _properCase = value
            End Set
        End Property

        ''' <summary>
        ''' Application.StartupPath has no trailing backslash. Callers add "\" before a file name,
        ''' as the connection strings above do.
        ''' </summary>
        Public Shared Function appPath() As String
            Return Application.StartupPath
        End Function

        ''' <summary>
        ''' Returns whole years between the birth date (dob_dd, dob_mm, dob_yy) and the reference
        ''' date (cdd, cmm, cyy). agetype "C" gives completed years, "S" rounds to the nearer
        ''' birthday, and "X" gives the age next birthday. Any other value, including the same
        ''' letters in lower case, returns 0. No part of either date is checked, so a reference date
        ''' before the birth date gives zero or a negative age.
        ''' </summary>
        Public Shared Function CalculateAge(ByVal dob_dd As Int32, ByVal dob_mm As Int32, ByVal dob_yy As Int32, ByVal cdd As Int32, ByVal cmm As Int32, ByVal cyy As Int32, Optional ByVal agetype As String = "C") As Int32
            Dim age As Int32 = 0
            Dim days, months, years As Int32
            ' Borrowing a day always adds a fixed 30 days, whatever the length of the month.
            ' Because cdd, cmm and cyy are passed ByVal, the changes below stay inside this call.
            If cdd >= dob_dd Then
                days = cdd - dob_dd
            Else
                cdd = cdd + 30
                cmm = cmm - 1
                days = cdd - dob_dd
            End If
            ' After the day borrow cmm can be 0 (reference day in January). That is below every
            ' month 1 to 12, so the year borrow below turns it into 12 and takes a year from cyy.
            If cmm >= dob_mm Then
                months = cmm - dob_mm
            Else
                cmm = cmm + 12
                cyy = cyy - 1
                months = cmm - dob_mm
            End If
            ' Example: born 15/8/1980, reference 10/3/2024. The day borrow gives cdd 40 and cmm 2.
            ' The month borrow gives cmm 14, cyy 2023 and months 6. So years = 2023 - 1980 = 43.
            years = cyy - dob_yy
            ' Six or more whole months past the last birthday round up, so the example above gives
            ' 44. Five months and 29 days stays at 43, because leftover days do not count here.
            If agetype = "S" Then
                If months > 5 Then years = years + 1
                age = years
            End If
            ' One year is always added, even on the birthday itself. Someone born 10/3/1980 is 44
            ' at 10/3/2024 under "C" and 45 under "X".
            If agetype = "X" Then
                years = years + 1
                age = years
            End If
            ' The three tests are exact, case-sensitive string comparisons. At most one of them
            ' can match, so the order of the blocks does not change the result.
            If agetype = "C" Then age = years
            Return age
        End Function
    End Class
End Module
