' Keeps the program's shared state in public module fields and copies values between its forms and
' a Jet database. Forms set fields such as CSRNO, PSRNo1, PSRNo2 and AgeExtraRate, and the
' transfer routines here read them back, so those fields must be set before the routine that uses
' them runs. DoDataTransfertoBDI and TransferBDIamttoForm3 form a round trip: Mainpr's policy
' details go to BDI, and BDI's computed amount comes back into Mainpr.
' transferdatatoform3forcalculator reloads one saved input row into Mainpr by its three keys, and
' filldgv1 lists every customer record in Form2x's grid. Database access goes through OLE DB
' connection strings built once from the program's folder.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Management

Partial Module Module1
End Module

Partial Module m
    Public jeevanArogyapremium As String = ""
    Public jeevanAkshayaName As String = ""
    Public plan165mat As String = 0

    Public jeevanAkshaya As String = "N"
    Public jeevanA As String = "N"
    Public C1 As String = ""
    Public C2 As String = ""
    Public C3 As String = ""
    Public PlanC As String = ""
    Public SCType As String = ""

    ''' <summary>
    ''' The Sgl fields hold even their numeric values as strings, and each starts with placeholder
    ''' text until something assigns it.
    ''' </summary>
    Public Sglplan As String = "091"
    Public SglTitel As String = "Null"
    Public Sglname As String = "Null"
    Public SglSA As String = "00000"
    Public SglAge As String = "00"
    Public SglMode As String = "Y/H/Q"
    Public SglPrem As String = "000"
    Public SglPPT As String = "00"
    Public SglPName As String = "JEEVAN AJAY"
    Public typepage As Integer = 0
    Public Covertype As String = ""

    Public strCompany As String = "Sample Company"

    Public Cnewname As String 'for storing dropdown1 text


    'date :29/03/2012
    'for saving value of log in page and if seen value only for 166/169.IN addnonmoney back plans form 1
    Public IRRinInputToPresentation As String = ""
    Public PlansSeenDR As Integer
    Public PlanCodeinInputToPresentation As String = ""
    Public ShowMoneyBackPlansPlansOnly As Boolean = False

    'social security column added. so that main balnk columnsno don't increase. no addition to plans in social security
    'because they are defined as last cases i.e after that they do not exist in variable
    Public ParivarPlanBit As Boolean = False
    Public ParivarHeadCSRno As Integer = 0

    'for Sukanya Samriddhi Scheme
    Public Plan149ACCsa As Double = 0

    'for saving in balcd address by lanonmin
    Public ParentNameWhenLAMinor As String = ""
    '30/08/2015
    Public jsmatv() As Double = New Double() {}
    Public NewSystemJSMatV As Double = 0
    ''' <summary>
    ''' These strings are built when the module is first used, from Application.StartupPath, so the
    ''' .mdb files must sit in the executable's folder; the Jet 4.0 provider loads only in a 32-bit
    ''' process.
    ''' </summary>
    Public strConnXLDB1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectPlans.mdb;" _
   & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"


    'in new data transfer plan db to xldb
    Public strConnXLDB As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;" _
   & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    ''' <summary>
    ''' Same text as strConnXLDB, so both strings open the same database file.
    ''' </summary>
    Public strConnAgent As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;" _
    & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    ''' <summary>
    ''' Holds only the data source and password part, without the Provider= key; providername holds
    ''' that part separately, so the two must be joined to make a full connection string.
    ''' </summary>
    Public databasename As String = Application.StartupPath & "\PerfectNDB.mdb;" _
     & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    Public providername As String = "Microsoft.Jet.OLEDB.4.0"
    Public password As String = ""
    Public username As String = ""
    Public password1 As String = ""
    Public username1 As String = ""

    '14/04/2013
    Public key As Integer = 2
    Public SavedSex As String = ""
    'for saving row on top while changing the customer but not cancelling it
    Public PSRNo1 As String = ""
    Public PSRNo2 As String = ""
    ''' <summary>
    ''' CSRNO, PSRNo1 and PSRNo2 together pick one row of inputtopresentation in
    ''' transferdatatoform3forcalculator, so all three must be set before it is called.
    ''' </summary>
    Public CSRNO As Integer = 0
    'for saving the selection of new logo for jeevan anand with or wen writing in to word. 04-05-2013
    Public NewJeevanNidhiBit As Boolean = False
    'on 07/06/2013 MultiBit to use multi type of presentation
    Public MultiBit As String = ""
    Public NameForCombo As String = ""
    'for using the combination of presentation type and number both for future 30-06-2013
    Public PresentationNumberforCOMBO As Integer = 0
    '06/07/2013
    Public TaxSlabSaved As Double = 0
    'For Todays Drafing and Old Drafing and NewALL report
    Public TodayOldAll As String = ""
    Public PlansInThePresentation As Integer = 0
    'for IRR calculation for Endowment type plans
    Public PlanCodeInThePresentation As String = ""

    Public AssumedBonusRate As Double = 0
    Public AssumedFAB As Double = 0
    Public AssumedLA As Double = 0
    Public ActualIRR As String = ""
    Public PlanInTheCashFlow As String = ""
    Public NameTitle As String = ""
    Public Name As String = ""
    Public DOB As String = ""
    ''' <summary>
    ''' These three arrays each start with one element, "0" or 0, so index 0 exists before anything
    ''' else is stored.
    ''' </summary>
    Public xxPSRNO1() As String = {"0"}
    Public xxPSRNO2() As String = {"0"}
    Public xxCSRNO() As Integer = {0}
    '07/03/2014
    Public PFP As Integer = 0
    Public wfage802 As Integer = 0
    Public wtage802 As Integer = 0
    Public w1ageF As Integer = 0
    Public w1ageT As Integer = 0
    Public w1amount As Double = 0
    Public w2ageF As Integer = 0
    Public w2ageT As Integer = 0
    Public w2amount As Double = 0
    Public w3ageF As Integer = 0
    Public w3ageT As Integer = 0
    Public w3amount As Double = 0
    '08/03/2014
    Public PItermSA As Double = 0
    Public PIaccSA As Double = 0
    Public PItermPrmY As Double = 0
    Public PIaccPrmY As Double = 0
    Public SPOUSEtermSA As Double = 0
    Public SPOUSEaccSA As Double = 0
    Public SPOUSEtermPrmY As Double = 0
    Public SPOUSEaccPrmY As Double = 0
    Public DesignnameTitle As String = ""
    Public DesignName As String = ""
    Public DesignAddress As String = ""
    Public CashReq As Double = 0
    Public PIage As Integer = 0
    Public PInametitle As String = ""
    Public PIname As String = ""
    Public PIdob As String = ""
    Public PtotPrm As Double = 0
    ''' <summary>
    ''' The HCB and Surgical values for each person are strings that default to "0" rather than
    ''' empty, so Val reads them as zero when they were never set.
    ''' </summary>
    Public PIHCB As String = "0"
    Public PISurgical As String = "0"
    Public ArogyaTPremium As String = ""
    Public WifeName As String = ""
    Public WifeHCB As String = "0"
    Public WifeSurgical As String = "0"
    Public Child1Name As String = ""
    Public Child1HCB As String = "0"
    Public Child1Surgical As String = "0"
    Public Child2Name As String = ""
    Public Child2HCB As String = "0"
    Public Child2Surgical As String = "0"
    Public FatherName As String = ""
    Public FatherHCB As String = "0"
    Public FatherSurgical As String = "0"
    Public MotherName As String = ""
    Public MotherHCB As String = "0"
    Public MotherSurgical As String = "0"
    Public MotherInLawName As String = ""
    Public MotherInLawHCB As String = "0"
    Public MotherInLawSurgical As String = "0"
    Public FatherInLawName As String = ""
    Public FatherInLawHCB As String = "0"
    Public FatherInLawSurgical As String = "0"
    Public ArogyaNaturalRisk As Double = 0
    Public ArogyaAccidentalRisk As Double = 0
    Public Name_txt As String = ""
    Public TopAge As Integer = 0
    Public ParentsIncluded As Boolean = False
    Public ParentsCoveredMoreThan60 As Boolean = False
    Public AnnualPensionForSeltavexAarogya As Double = 0
    Public JeevanSeltavexSPforSeltavexAarogya As Double = 0
    Public agePI As Integer = 0
    Public ARPIage As Integer = 0
    Public ARPIDOB As String = ""
    Public ARPIname As String = ""
    Public txtTPPaidforReport As Double = 0
    Public txtReceiveableForReport As Double = 0
    Public txtIRRforReport As String = ""
    Public PInameForCashFlow As String = ""
    Public AgeExtraRate As Double = 0
    Public mainusercode As String = ""
    ''' <summary>
    ''' docDD, docMM and docYYYY have no initializer, so they stay Nothing until assigned, unlike
    ''' the "" defaults above.
    ''' </summary>
    Public docDD As String
    Public docMM As String
    Public docYYYY As String
    Public TPc As Double

    ''' <summary>
    ''' Returns the folder of the running executable, the same folder the connection strings point
    ''' at.
    ''' </summary>
    Public Function appPath() As String
        Return Application.StartupPath
    End Function

    '29/11/2018
    Public Function DoDataTransfertoBDI()

        ' No return type is declared, so the function returns 0 as an Object and gives callers no
        ' status. Date.Today becomes text in the current culture's short date format, so the date
        ' shown follows the machine's settings.
        BDI.txtDOC.Text = Mainpr.txtDOC.Text
        BDI.txtToday.Text = Date.Today
        ' Each mode letter maps to BDI's label, and the premium comes from row 6 of D1 in a
        ' different column: column 3 for Y, 4 for H, 5 for Q.
        Select Case Mainpr.ComboMode.Text
            Case "Y"
                BDI.ComboMode.Text = "Yly"
                BDI.txtPrmAmount.Text = Mainpr.D1(3, 6).Value
            Case "H"
                BDI.ComboMode.Text = "Hly"
                BDI.txtPrmAmount.Text = Mainpr.D1(4, 6).Value
            Case "Q"
                BDI.ComboMode.Text = "Qly"
                BDI.txtPrmAmount.Text = Mainpr.D1(5, 6).Value
            Case Else
                ' Any other mode starting with M becomes Mly, and anything else, including an
                ' empty box, becomes Single; neither branch sets txtPrmAmount, so BDI keeps
                ' whatever premium it already showed.
                If Mid(Mainpr.ComboMode.Text, 1, 1) = "M" Then BDI.ComboMode.Text = "Mly" Else BDI.ComboMode.Text = "Single"
        End Select
        BDI.txtPlanCode.Text = Mainpr.txtPlanCode.Text
        Return 0
    End Function

    ' Back from BDI to Mainpr: the interest BDI worked out.
    Public Sub TransferBDIamttoForm3()
        ' The text is copied as it is, so an empty or non-numeric amount reaches Mainpr unchanged.
        Mainpr.txtBDI.Text = BDI.txtBDIamount.Text
    End Sub

    ' The age-extra rate worked out for Mainpr's policy goes into its age-extra field.
    Public Sub TransferAgeExtraToForm3()
        ' AgeExtraRate is a Double turned into text with the current culture, so 1.5 appears as
        ' 1.5 or 1,5 depending on the decimal separator.
        Mainpr.txtAgeExtraRate.Text = AgeExtraRate
    End Sub

    ' The customer shown in CustomerMaster goes into Form1's name fields.
    Public Sub TransferNameAndAddresstoForm1()
        ' Only the code, title and name are copied; CustomerMaster's other fields do not reach
        ' Form1.
        Form1.txtCustomerCode.Text = CustomerMaster.txtCustomerCode.Text
        Form1.ComboNameTitle.Text = CustomerMaster.ComboNameTitle.Text
        Form1.txtName.Text = CustomerMaster.txtName.Text
    End Sub

    ' Loads the saved input row CSRNO/PSRNo1/PSRNo2 back into Mainpr (the inputs SaveCot stores), so it can be changed and saved again.
    Public Sub transferdatatoform3forcalculator()
        Dim conn As New OleDbConnection(strConnXLDB)
        conn.Open()
        ' OLE DB matches ? placeholders by position, not by name, so the parameters must be added
        ' in the order csrno, psrno1, psrno2.
        Dim command As New OleDbCommand("select * from inputtopresentation where csrno=? and psrno1=? and psrno2=?", conn)
        command.Parameters.AddWithValue("?", CSRNO)
        ' If() sends an empty string in place of Nothing, so the comparison never receives a null
        ' key.
        command.Parameters.AddWithValue("?", If(PSRNo1, ""))
        command.Parameters.AddWithValue("?", If(PSRNo2, ""))
        Dim myReader As OleDbDataReader = command.ExecuteReader
        ' Only the first matching row is read; when no row matches, Mainpr's fields keep their
        ' current values.
        If myReader.Read() Then
            Mainpr.txtLA01CSRNO.Text = Common.Null(myReader.Item("CSRNo"))
            Mainpr.txtNameTitle1.Text = Common.Null(myReader.Item("NameTitle"))
            Mainpr.txtLA.Text = Common.Null(myReader.Item("Name"))
            Mainpr.txtDOB.Text = Common.Null(myReader.Item("DOB"))
            Mainpr.txtEntryAge.Text = Common.Null(myReader.Item("EntryAge"))
            Mainpr.txtPlanCode.Text = Common.Null(myReader.Item("PlanCode"))
            ' Plans 184 and 185 store the term less the entry age.
            If Val(Mainpr.txtPlanCode.Text) = 184 Or Val(Mainpr.txtPlanCode.Text) = 185 Then
                ' Example: a stored term of 20 with entry age 35 shows 55 in ComboPolTerm.
                Mainpr.ComboPolTerm.Text = Val(Common.Null(myReader.Item("PolicyTerm"))) + Val(Mainpr.txtEntryAge.Text)
            Else
                Mainpr.ComboPolTerm.Text = Common.Null(myReader.Item("PolicyTerm"))
            End If
            Mainpr.ComboPPT.Text = Common.Null(myReader.Item("PremiumTerm"))
            Mainpr.txtSA.Text = Common.Null(myReader.Item("BaseSumAssured"))
            ' Stored mode text HalfYearly is shown as Half-Yearly; other mode texts pass through
            ' unchanged.
            Mainpr.ComboMode.Text = Replace(Common.Null(myReader.Item("Premiummode")), "HalfYearly", "Half-Yearly")
            Mainpr.txtBonusRate.Text = Common.Null(myReader.Item("ProjectedBonusRate"))
            Mainpr.txtFABrate.Text = Common.Null(myReader.Item("ProjectedFAB"))
            Mainpr.txtBDI.Text = Common.Null(myReader.Item("DBInterestAmount"))
            Mainpr.txtAgeExtraRate.Text = Common.Null(myReader.Item("AgeExtraRate"))
            Mainpr.txtLArate.Text = Common.Null(myReader.Item("ProjectedLA"))
            Mainpr.txtSubsPrm.Text = Common.Null(myReader.Item("SubsequentPremium"))
        End If
        myReader.Close()
        conn.Close()
    End Sub

    '22/01/2013
    'filling dgv1 with 2 blank value
    Public Sub filldgv1()

        ' Starting with two rows means row ir always exists before it is written. Each record
        ' fills row ir and then adds a row, so n records leave n+2 rows, and the final decrement
        ' leaves n+1: one blank row after the data, or a single blank row when there are no
        ' customers.
        Form2x.DGV1.RowCount = 2
        Dim ir As Integer = 0
        ' Sorting by family code, then name, keeps each family's members on adjacent rows.
        Dim strSQL As String = "select * from  customernameandaddress order by " _
                                  & " csrfamilycode, csrname"

        Dim conn As New OleDbConnection(strConnXLDB)
        If (conn.State = ConnectionState.Open) Then conn.Close()
        conn.Open()
        Dim command As New OleDbCommand(strSQL, conn)

        Dim myReader As OleDbDataReader = command.ExecuteReader
        Do While myReader.Read()
            ' Columns 0 to 8 are written by index, so the grid needs at least nine columns in this
            ' order; column 6 holds the customer number and column 7 the family code.
            Form2x.DGV1(0, ir).Value = myReader.Item("CSRNameTitle")
            Form2x.DGV1(1, ir).Value = myReader.Item("CSRName")
            ' The date of birth is joined from three fields as day/month/year with no padding; for
            ' example, 5, 3 and 1980 give 5/3/1980.
            Form2x.DGV1(2, ir).Value = myReader.Item("CSRdobDD") & "/" & myReader.Item("CSRdobMM") & "/" & myReader.Item("CSRdobYYYY")
            Form2x.DGV1(3, ir).Value = myReader.Item("CSRMobileno")
            Form2x.DGV1(4, ir).Value = myReader.Item("CSRemailid")
            Form2x.DGV1(5, ir).Value = myReader.Item("CSRadd")
            Form2x.DGV1(6, ir).Value = myReader.Item("CSRno")
            Form2x.DGV1(7, ir).Value = myReader.Item("CSRfamilycode")
            Form2x.DGV1(8, ir).Value = myReader.Item("CSRfamilyRelation")
            ir = ir + 1
            Form2x.DGV1.RowCount = Form2x.DGV1.RowCount + 1
        Loop
        conn.Close()
        ' This removes the spare row added after the last record, keeping one blank row at the
        ' end.
        Form2x.DGV1.RowCount = Form2x.DGV1.RowCount - 1
    End Sub
    'filling when Selection changes
    Public Sub filldvg1SELECT(ByVal Len As Object)

    End Sub
End Module
