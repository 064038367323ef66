' Builds the per-member Jeevan Arogya benefit table in a grid, works out modal rider premiums and
' premium with tax, offers small null, range and date helpers, and maintains the Access database
' behind the program. Each database method opens its own OleDb connection from strConnAgent,
' m.strConnAgent or m.strConnXLDB, runs one command and closes it, so no connection is shared
' between calls. The AddField* methods first ask ChackField whether a marker column exists and
' issue ALTER TABLE only when it does not, so calling them again adds nothing twice. ChackField
' reads from the table, so that table must already exist. JeevanArogyaCashFlow takes its premium
' figures from JeevanArogya and works out its benefit amounts from HCB.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Microsoft.Win32
Partial Public Class Common

    ''' <summary>
    ''' Appends one member's block of twelve-cell rows to GV1: year, age, premium, the JeevanArogya
    ''' figures at indexes 5 and 6, a 30/90 cell and six benefit amounts. DOC is read as dd/mm/yyyy.
    ''' IpAGE sets the span for types other than "C". Sex, Natural and Acci only pass through to
    ''' JeevanArogya.
    ''' </summary>
    Public Shared Sub JeevanArogyaCashFlow(ByVal DOC As String, ByVal AGE As Integer, ByVal IpAGE As Integer, ByVal TypesOf As String, ByVal Sex As String, ByVal HCB As Integer, ByVal Natural As String, ByVal Acci As String, ByVal Member As String, ByRef GV1 As DataGridView)

        Dim ArrData() As Double = Nothing : ArrData = JeevanArogya(AGE, TypesOf, Sex, HCB, Natural, Acci)
        Dim AV As Integer
        Dim TOT30 As Integer
        Dim TOT90 As Integer
        Dim TOT180 As Integer
        Dim TTA30 As Integer
        Dim TTP30 As Integer
        Dim TTA90 As Integer
        Dim TTP90 As Integer
        Dim Diss As Integer
        Dim proc As Integer
        Dim RoomRent As Integer
        Dim TTA180 As Integer
        Dim TTP180 As Integer
        Dim OPD As Integer

        ' Assigning the Double product to an Integer rounds it to the nearest whole number, with
        ' halves going to the even neighbour. The result fills the third cell of every year row.
        AV = ArrData(0) * 1.14
        'Plan1
        TOT30 = ArrData(2)
        TOT90 = ArrData(3)
        TOT180 = ArrData(4)
        TTA30 = ArrData(5)
        TTP30 = ArrData(6)
        'Plan2
        Diss = HCB * 0.05
        proc = 5000 * (HCB / 1000)
        RoomRent = 250 * (HCB / 1000)
        OPD = 100 * (HCB / 1000)

        Dim Y As Integer = 0
        Dim fAge As Integer = 0

        Dim nStr As Integer

        ' fAge is the number of policy years shown. Type "C" runs until age 25: AGE 5 gives fAge
        ' 21, which means years 0 to 20 and ages 5 to 25. Other types run for 81 - IpAGE years, so
        ' IpAGE 35 gives 46.
        If TypesOf = "C" Then
            fAge = 25 - AGE + 1
        Else
            fAge = 80 - IpAGE + 1
        End If

        ' Caps the last shown age at 80. AGE 50 with IpAGE 35 gives 46 + 50 = 96 > 80, so fAge
        ' becomes 31 and ages run from 50 to 80. A zero or negative fAge leaves only the caption
        ' row and the blank row.
        If fAge + AGE > 80 Then
            fAge = 80 - AGE + 1
        End If


        ' Takes the policy start year from characters 7 to 10 of DOC, and each row's year is this
        ' value plus Y. CInt throws if those characters are not a number.
        nStr = CInt(Mid(DOC, 7, 4))

        Dim YR As String = ""
        Dim A30 As String = ""
        Dim T180 As String = ""
        Dim A180 As String = ""
        Dim Me90 As String = ""
        Dim T30 As String = ""
        Dim TA30 As String = ""
        Dim Dis As String = ""
        Dim proce As String = ""
        Dim RoomRet As String = ""
        Dim OPDD As String = ""
        Dim Pmf As String = ""


        ' Adds a caption row naming the member in the sixth cell, with the in-law relations spread
        ' over the sixth to eighth cells. A Member value outside these eight adds no caption, but
        ' the year rows still follow.
        Select Case Member

            Case "Principal Insured"
                GV1.Rows.Add("", "", "", "", "", "Self", "", "", "", "", "", "")

            Case "Spouse"
                GV1.Rows.Add("", "", "", "", "", "Spouse", "", "", "", "", "", "")

            Case "Son"
                GV1.Rows.Add("", "", "", "", "", "Son", "", "", "", "", "", "")

            Case "Daughter"
                GV1.Rows.Add("", "", "", "", "", "Daughter", "", "", "", "", "", "")

            Case "Father"
                GV1.Rows.Add("", "", "", "", "", "Father", "", "", "", "", "", "")

            Case "Mother"
                GV1.Rows.Add("", "", "", "", "", "Mother", "", "", "", "", "", "")

            Case "Father-In-Law"
                GV1.Rows.Add("", "", "", "", "", "Father", "In", "Law", "", "", "", "")

            Case "Mother-In-Law"
                GV1.Rows.Add("", "", "", "", "", "Mother", "In", "Law", "", "", "", "")

        End Select
        ' Each member block is one caption row, rows for policy years 0 to 10, one arrow row at
        ' year 11 standing for the skipped years, and the row for year fAge - 1 when that year is
        ' past 10. TA30, Dis, proce, RoomRet, OPDD and Pmf change only while Y < 11, so the last
        ' row shows year-10 amounts next to a later year and age.
        While Y < fAge
            YR = nStr + Y
            A30 = AGE + Y
            ' The premium cell and the two JeevanArogya figures are the same every year. Type "C"
            ' zeroes both figures, and from age 61 onward the second figure is zeroed as well.
            T180 = AV
            A180 = TTA30
            Me90 = TTP30

            If TypesOf = "C" Then
                A180 = 0
                Me90 = 0
            End If

            ' The first year shows "30" and later years show "90". Val(T30) multiplies the proce
            ' and Pmf amounts below, so year 0 uses 30 and every later year uses 90.
            T30 = "30"
            If Y > 0 Then
                T30 = "90"
            End If

            If CDbl(A30) > 60 Then
                Me90 = 0
            End If

            ' Up to Y = 10, each amount grows by 5% of its base per year. With HCB 1000, year 0
            ' gives TA30 1000, Dis 2000, proce 45000, RoomRet 100000, OPDD 15000 and Pmf 30000.
            ' Year 1 gives 1050, 2100, 135000 + 6750 = 141750, 105000, 15750 and 90000 + 4500 =
            ' 94500. The 6750 and 4500 steps are 5% of the 90-multiplied bases.
            If Y < 11 Then
                TA30 = HCB + (HCB * 0.05 * Y)
                Dis = (HCB * 2) + (HCB * 0.1 * Y)
                proce = 1500 * (HCB / 1000) * Val(T30) + 6750 * (HCB / 1000) * Y
                RoomRet = (HCB * 100) + (HCB * 100 * 0.05 * Y)
                OPDD = 15000 * (HCB / 1000) + 750 * (HCB / 1000) * Y
                Pmf = 1000 * (HCB / 1000) * Val(T30) + 4500 * (HCB / 1000) * Y
            End If
            ' Year 0 takes the base amounts without any yearly step, which are the same values the
            ' block above yields at Y = 0.
            If Y < 1 Then
                TA30 = HCB
                Dis = HCB * 2
                proce = 1500 * (HCB / 1000) * Val(T30)
                RoomRet = (HCB * 100)
                OPDD = 15000 * (HCB / 1000)
                Pmf = 1000 * (HCB / 1000) * Val(T30)
            End If

            If Y < 11 Then


                GV1.Rows.Add(YR, A30, T180, A180, Me90, T30, TA30, Dis, proce, RoomRet, OPDD, Pmf)


            End If

            If Y = 11 Then
                GV1.Rows.Add(ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195), ChrW(&H2195))
            End If

            ' Adds the final year once when the span reaches past year 10. With fAge 21 this
            ' happens at Y = 20, after the arrow row at Y = 11.
            If Y = fAge - 1 And Y >= 11 Then
                GV1.Rows.Add(YR, A30, T180, A180, Me90, T30, TA30, Dis, proce, RoomRet, OPDD, Pmf)
            End If

            Y = Y + 1
        End While
        ' Adds a blank row that separates this member's block from the next one added to the same
        ' grid.
        GV1.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "")

    End Sub

    ''' <summary>
    ''' Turns a database value into text: DBNull and Nothing become an empty string, and anything
    ''' else becomes its ToString.
    ''' </summary>
    Public Shared Function Null(ByVal aa As Object) As String
        If IsDBNull(aa) OrElse aa Is Nothing Then Return ""
        Return aa.ToString()
    End Function

    ' Premium plus the plan's tax for the instalment due on FUP (rates in utility.getTax).
    Public Shared Function PremiumWithTax(ByVal Premium As Double, ByVal Plan As Integer, ByVal DOC As String, ByVal FUP As String) As Double
        ' Val reads the leading number from the text the tax routine returns, and text that does
        ' not start with a number yields 0.
        Return Val(utility.getServiceTax(CStr(Plan), DOC, FUP, CStr(Premium)))
    End Function

    ' The late fee is added after the tax on the premium.
    Public Shared Function PremiumWithTax(ByVal Premium As Double, ByVal LateFee As Double, ByVal Plan As Integer, ByVal DOC As String, ByVal FUP As String) As Double
        Return PremiumWithTax(Premium, Plan, DOC, FUP) + LateFee
    End Function

    ' Critical illness rider: {rider SA, yearly, half-yearly, quarterly, ECS monthly}; the rate is per 1000 SA,
    ' keyed by PPT code 100 (regular), 1 (single) or the limited PPT.
    Public Shared Function CIRPremium(ByVal Plan As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal Age As Integer, ByVal SA As Double) As Double()
        Dim PPTCode As Integer = PPT
        ' A PPT equal to the term is looked up as regular premium code 100. Any other PPT, such as
        ' 1 for single premium, goes to the rate table unchanged.
        If PPT = Term Then PPTCode = 100
        Return RiderModes(SA, perfectDBnew.PlanDB.CIR_Rate(Age, Term, PPTCode))
    End Function

    ' Term rider: same layout as CIRPremium, with the plan's own term rider table where it has one.
    Public Shared Function TermRiderPremium(ByVal Plan As Integer, ByVal Term As Integer, ByVal PPT As Integer, ByVal Age As Integer, ByVal SA As Double) As Double()
        Dim Rate As Double
        ' Plans 830, 833, 836, 841, 845, 847 and 848 have their own tables, and 845's table is
        ' keyed without the term. Every other plan uses TR_RateNew.
        Select Case Plan
            Case 830 : Rate = perfectDBnew.PlanDB.TR_Rate830(Age, Term, PPT)
            Case 833 : Rate = perfectDBnew.PlanDB.TR_Rate833(Age, Term, PPT)
            Case 836 : Rate = perfectDBnew.PlanDB.TR_Rate836(Age, Term, PPT)
            Case 841 : Rate = perfectDBnew.PlanDB.TR_Rate841(Age, Term, PPT)
            Case 845 : Rate = perfectDBnew.PlanDB.TR_Rate845(Age, PPT)
            Case 847 : Rate = perfectDBnew.PlanDB.TR_Rate847(Age, Term, PPT)
            Case 848 : Rate = perfectDBnew.PlanDB.TR_Rate848(Age, Term, PPT)
            Case Else : Rate = perfectDBnew.PlanDB.TR_RateNew(Age, Term, PPT)
        End Select
        Return RiderModes(SA, Rate)
    End Function

    ' Modal rider premiums as in Mainpr: yearly less 2 %, half-yearly less 1 %, quarterly and ECS at the rate.
    Private Shared Function RiderModes(ByVal SA As Double, ByVal Rate As Double) As Double()
        ' Yearly divides by 1000, half-yearly by 2000, quarterly by 4000 and ECS by 12000. With SA
        ' 100000 and rate 5, yearly is round(100000 × 4.9 / 1000) = 490, half-yearly is
        ' round(247.5) = 248, quarterly is 125 and ECS is round(41.67) = 42, since Math.Round
        ' sends halves to the even neighbour.
        Return {SA, Math.Round(SA * (Rate - (Rate * 2 / 100)) / 1000), Math.Round(SA * (Rate - (Rate * 1 / 100)) / 2000), Math.Round(SA * Rate / 4000), Math.Round(SA * Rate / 12000)}
    End Function

    ' Jeevan Arogya (904) figures for one member: 0 premium, 1 premium (second mode), 2-6 the benefits shown per member.
    ' The plan's rate table is not in the source, so every figure is 0.
    Public Shared Function JeevanArogya(ByVal AGE As Integer, ByVal TypesOf As String, ByVal Sex As String, ByVal HCB As Integer, ByVal Natural As String, ByVal Acci As String) As Double()
        ' The seven elements cover indexes 0 to 6, of which JeevanArogyaCashFlow reads 0 and 2 to
        ' 6.
        Return New Double(6) {}
    End Function

    ' Saves a copy of the PDF the viewer shows under a name the user picks.
    Public Shared Sub SAVEPDF(ByVal PDFViewer As AxAcroPDFLib.AxAcroPDF, ByVal FileName As String)
        Dim save As New SaveFileDialog
        save.Title = "Save PDF File As"
        save.DefaultExt = "pdf"
        save.FileName = FileName
        save.Filter = "Pdf Files|*.pdf"
        save.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        save.OverwritePrompt = True
        ' The dialog has already asked before replacing an existing file, so the copy overwrites
        ' without a second check. PDFViewer.src is the path of the file being shown, and
        ' cancelling copies nothing.
        If save.ShowDialog = DialogResult.OK Then
            System.IO.File.Copy(PDFViewer.src, save.FileName, True)
            MsgBox("File Has Been Successfully Saved...", MsgBoxStyle.Information, SV)
        End If
        save.Dispose()
    End Sub

    ' The annuity option number (01 to 10, as in the annuity type list of NewSinglePlan) as two lines of text.
    Public Shared Function RetAnnuityOp(ByVal AnnuityNo As Object) As String()
        ' Val accepts the number as text or as a number, so "1", "01" and 1 all select option 01.
        ' Any other value, text included, gives two empty lines, and only the joint-life options
        ' fill the second line.
        Select Case Val(AnnuityNo)
            Case 1 : Return {"01. Life Annuity", ""}
            Case 2 : Return {"02. For 5 Years Certain and Life thereafter", ""}
            Case 3 : Return {"03. For 10 Years Certain and Life thereafter", ""}
            Case 4 : Return {"04. For 15 Years Certain and Life thereafter", ""}
            Case 5 : Return {"05. For 20 Years Certain and Life thereafter", ""}
            Case 6 : Return {"06. Life Annuity with return of Purchase Price", ""}
            Case 7 : Return {"07. Life Annuity increasing @ 3% per year", ""}
            Case 8 : Return {"08. Jt. Life Last Survivor with 50% for Spouse", "after death of annuitant"}
            Case 9 : Return {"09. Jt. Life Last Survivor with 100% for Spouse", "after death of annuitant"}
            Case 10 : Return {"10. Jt. Life Last Survivor with 100% for Spouse after death of annuitant", "With Return of Purchase Price on death of last survivor."}
        End Select
        Return {"", ""}
    End Function

    ''' <summary>
    ''' Works like Null for a String argument: Nothing becomes an empty string, and any other string
    ''' comes back as it is.
    ''' </summary>
    Public Shared Function Null2(ByVal aa As String)

        Dim VV As String = ""
        If Not IsDBNull(aa) AndAlso aa IsNot Nothing Then
            VV = aa.ToString()
        Else

        End If
        Return VV
    End Function

    ''' <summary>
    ''' Returns True when currentDate lies between fromDate and toDate, with both ends included. All
    ''' three must pass CheckDate, and "NO" or "00/00/0000" as the current date is rejected before
    ''' any parsing.
    ''' </summary>
    Public Shared Function FromToDate(ByVal fromDate As String, ByVal toDate As String, ByVal currentDate As String) As Boolean
        If CheckDate(fromDate) = False Then
            Return False
        End If
        If CheckDate(toDate) = False Then
            Return False
        End If
        If CheckDate(currentDate) = False Then
            Return False
        End If
        If currentDate = "NO" Or currentDate = "00/00/0000" Then
            Return False
        End If

        ' Each date is built from dd/mm/yyyy positions: year from characters 7 to 10, month from 4
        ' to 5 and day from 1 to 2. Under On Error Resume Next, a day or month out of range skips
        ' that assignment, which leaves the variable at DateTime's minimum value, and the
        ' comparison still runs.
        On Error Resume Next
        Dim dtFrm As DateTime = New DateTime(Mid(fromDate, 7, 4), Mid(fromDate, 4, 2), Mid(fromDate, 1, 2))
        Dim dtTo As DateTime = New DateTime(Mid(toDate, 7, 4), Mid(toDate, 4, 2), Mid(toDate, 1, 2))
        Dim [cDate] As DateTime = New DateTime(Mid(currentDate, 7, 4), Mid(currentDate, 4, 2), Mid(currentDate, 1, 2))
        If [cDate] >= dtFrm And [cDate] <= dtTo Then Return True Else Return False
    End Function

    ''' <summary>
    ''' This is an inclusive range test, so FromTo(1, 10, 10) is True. If FromVal exceeds ToVal, no
    ''' value matches.
    ''' </summary>
    Public Shared Function FromTo(ByVal FromVal As Integer, ByVal ToVal As Integer, ByVal MyVal As Integer) As Boolean
        If MyVal >= FromVal And MyVal <= ToVal Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function ChackTable(ByVal tblName As String) As Boolean
        Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
        OleCon.Open()
        Dim dt As DataTable
        ' The Tables restriction array has four slots: catalog, schema, table name and table type.
        ' Only the name is set, so an entry of any table type with that name counts.
        Dim restrictions(3) As String
        restrictions(2) = tblName
        dt = OleCon.GetSchema("Tables", restrictions)
        ' The function's own name holds the result, which is returned after the connection is
        ' closed.
        If dt.Rows.Count = 0 Then
            ChackTable = False
        Else
            ChackTable = True
        End If
        dt.Dispose()
        OleCon.Close()
        OleCon.Dispose()


        Return ChackTable


    End Function

    Public Shared Function ChackField(ByVal tblName As String, ByVal fieldName As String)
        Dim res As Boolean
        Dim dataAdapter As OleDbDataAdapter
        Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
        OleCon.Open()
        Dim dt As New DataTable
        ' TOP 1 keeps the read small, and Fill still builds the full column list from an empty
        ' table, which is all IndexOf needs. A missing table makes Fill throw rather than return
        ' False.
        Dim sql As String = "Select TOP 1 * from " + tblName
        dataAdapter = New OleDbDataAdapter(sql, OleCon)
        dataAdapter.Fill(dt)
        Dim theCOlName As String = fieldName 'Column name
        Dim colIndex As Integer = dt.Columns.IndexOf(theCOlName)
        If colIndex = -1 Then 'If Column is not present return -1
            res = False
        Else
            res = True
        End If
        dt.Dispose()
        OleCon.Close()
        OleCon.Dispose()

        Return res
    End Function

    Public Shared Sub DeleteTable(ByVal tableName As String)
        Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
        ' Throws if the table does not exist; ChackTable can tell beforehand whether it does.
        Dim cmd As New OleDbCommand("DROP TABLE " + tableName, OleCon)
        OleCon.Open()
        cmd.ExecuteNonQuery()
        OleCon.Close()
    End Sub

    Public Shared Sub CompactRepairDataBase()
        'CompactRepair


        Dim dbEng As Object
        Dim classGuid As New Guid("CD7791B9-43FD-42C5-AE42-8DD2811F0419")

        dbEng = Activator.CreateInstance(Type.GetTypeFromCLSID(classGuid))
        ' The password option is appended to the file path so that it lands inside the Data Source
        ' part of each connection string below.
        Dim FileSourceName As String = System.Windows.Forms.Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Dim FileDestinationName As String = System.Windows.Forms.Application.StartupPath & "\PerfectNDB123.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        Dim blah As Object = CreateObject("JRO.JetEngine")

        ' Writes a compacted copy to PerfectNDB123.mdb with engine type 5, and the original file
        ' stays untouched until the swap below.
        Call blah.CompactDatabase("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FileSourceName & ";Jet OLEDB:Engine Type=5", "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & FileDestinationName & ";Jet OLEDB:Engine Type=5")
        ' The original is deleted before the copy is renamed, because RenameFile cannot replace an
        ' existing file. If the original is already gone, the compacted copy keeps its temporary
        ' name.
        If IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\PerfectNDB.mdb") = True Then

            System.IO.File.Delete(System.Windows.Forms.Application.StartupPath & "\PerfectNDB.mdb")

            My.Computer.FileSystem.RenameFile(System.Windows.Forms.Application.StartupPath & "\PerfectNDB123.mdb", "PerfectNDB.mdb")

        Else
        End If

    End Sub

    Public Shared Sub DeleteField(ByVal tableName As String, ByVal fieldName As String)
        Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
        ' Throws if the column is absent; ChackField can tell beforehand whether it exists.
        Dim cmd As New OleDbCommand("ALTER TABLE " + tableName + " DROP COLUMN " + fieldName, OleCon)
        OleCon.Open()
        cmd.ExecuteNonQuery()
        OleCon.Close()
    End Sub

    Public Shared Sub AddField(ByVal tableName As String)
        Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
        ' Adds soldavik2 and soldavik3 without any check, so the command fails if either column is
        ' already there.
        Dim cmd As New OleDbCommand("ALTER TABLE " + tableName + " ADD COLUMN soldavik2 Text(20),soldavik3 Text(20)", OleCon)
        OleCon.Open()
        cmd.ExecuteNonQuery()
        OleCon.Close()
    End Sub

    Public Shared Sub AddFieldPolicyMaster()
        ' NewVastedbonus stands for all eight columns that are added together. The single ALTER
        ' fails if some of them exist while NewVastedbonus does not.
        If ChackField("NewPolicyMaster", "NewVastedbonus") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE NewPolicyMaster ADD COLUMN NewDefermentPeriod INTEGER, NewStatusCode TEXT(100), NewVastedbonus INTEGER, NewSurrenderValue INTEGER, NewSurrenderFactor INTEGER, NewLoanValue INTEGER, NewMaturityValue INTEGER, NewCalcDate TEXT(100)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub
    Public Shared Sub AddFieldPolicyMasterNew()
        ' Uses the same check-then-add pattern for the single FUPupdateDate column.
        If ChackField("NewPolicyMaster", "FUPupdateDate") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE NewPolicyMaster ADD COLUMN FUPupdateDate TEXT(100)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub
    Public Shared Sub AddFieldAgencyMaster()
        ' Each step checks its own column first, so the whole sequence can be repeated. The sixth
        ' step adds FullAddress to NewPolicyMaster rather than to AgencyMaster.
        AddFieldAgencyMaster1()
        AddFieldAgencyMaster2()
        AddFieldAgencyMaster3()
        AddFieldAgencyMaster4()
        AddFieldAgencyMaster5()
        AddFieldAgencyMaster6()
        AddFieldAgencyMaster7()
    End Sub

    Public Shared Sub AddFieldAgencyMaster7()
        If ChackField("AgencyMaster", "idamId") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE AgencyMaster ADD COLUMN idamId TEXT(255)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub

    Public Shared Sub AddFieldAgencyMaster1()
        If ChackField("AgencyMaster", "mpin") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE AgencyMaster ADD COLUMN mpin TEXT(255)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub

    Public Shared Sub AddFieldAgencyMaster2()
        If ChackField("AgencyMaster", "ukeynew") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            ' LONGTEXT gives a memo column with no 255-character limit, unlike the TEXT(255)
            ' columns beside it.
            Dim cmd As New OleDbCommand("ALTER TABLE AgencyMaster ADD COLUMN ukeynew LONGTEXT", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub
    Public Shared Sub AddFieldAgencyMaster3()
        If ChackField("AgencyMaster", "deviceid") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE AgencyMaster ADD COLUMN deviceid TEXT(255)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub
    Public Shared Sub AddFieldAgencyMaster4()
        If ChackField("AgencyMaster", "mobmpin") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE AgencyMaster ADD COLUMN mobmpin TEXT(255)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub
    Public Shared Sub AddFieldAgencyMaster5()
        If ChackField("AgencyMaster", "agtdob") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE AgencyMaster ADD COLUMN agtdob TEXT(255)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub

    Public Shared Sub AddFieldAgencyMaster6()
        If ChackField("NewPolicyMaster", "FullAddress") Then
            Exit Sub
        Else

            Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
            Dim cmd As New OleDbCommand("ALTER TABLE NewPolicyMaster ADD COLUMN FullAddress TEXT(255)", OleCon)
            OleCon.Open()
            cmd.ExecuteNonQuery()
            OleCon.Close()
        End If
    End Sub

    Public Shared Sub AddTable(ByVal tableString As String)
        Dim OleCon As New OleDb.OleDbConnection(strConnAgent)
        ' Runs whatever DDL text it is given, such as a CREATE TABLE statement, against the
        ' strConnAgent database.
        Dim cmd As New OleDbCommand(tableString, OleCon)
        OleCon.Open()
        cmd.ExecuteNonQuery()
        OleCon.Close()
    End Sub

    Public Shared Sub DateChangeSystemFormate()
        ' CreateSubKey opens the key if it exists or creates it if not. Both the short and the
        ' long format are set to dd/MM/yyyy for the current user.
        Registry.CurrentUser.CreateSubKey("Control Panel\International").SetValue("sShortDate", "dd/MM/yyyy")
        Registry.CurrentUser.CreateSubKey("Control Panel\International").SetValue("sLongDate", "dd/MM/yyyy")
        ' Where no date format is read from the registry (Mono), the program's own culture takes it.
        Dim c As Globalization.CultureInfo = CType(Globalization.CultureInfo.CurrentCulture.Clone(), Globalization.CultureInfo)
        c.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        c.DateTimeFormat.LongDatePattern = "dd/MM/yyyy"
        Globalization.CultureInfo.DefaultThreadCurrentCulture = c
        Threading.Thread.CurrentThread.CurrentCulture = c

    End Sub

    Public Shared Sub DeleteQuotation(ByVal QTCode As String)
        ' Deletes through m.strConnXLDB, while InsertQuotation writes through m.strConnAgent.
        Dim OleCon As New OleDb.OleDbConnection(m.strConnXLDB)
        If OleCon.State = ConnectionState.Closed Then OleCon.Open()
        Dim cmd As New OleDbCommand("delete from NewQuotations where QTCode=?", OleCon)
        ' OleDb binds ? placeholders by position, so the parameter name is ignored. A Nothing code
        ' is sent as an empty string.
        cmd.Parameters.AddWithValue("@QTCode", If(QTCode, ""))
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        OleCon.Close()
        OleCon.Dispose()
    End Sub

    Public Shared Sub InsertQuotation(ByVal detalis As String())
        Dim sql As String = ""

        ' There are thirty-six columns and thirty-six placeholders. detalis must hold at least 36
        ' values in this column order, from index 0 QTCode to index 35 Loyalty, or the loop below
        ' throws. Every value is sent as text, and Nothing is sent as an empty string.
        sql = "insert into NewQuotations (QTCode, QPID, Plan, CAge, Term, PPT, DOC, SO, SA, YlyBPrem, AccSA, DABYes, Tax, Mode, Bonus, BonusYes, Yly, Hly, Qly, ECS, Sgl, Dly, RBonus, RFAB, CTitle, CName, DAge, PenNo, PenMaturty, PenMode, CDOB, DDOB, AgtCode, PlanName, Mobile, Loyalty)values("
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?,"
        sql = sql + "?)"
        Dim OleCon As New OleDb.OleDbConnection(m.strConnAgent)
        If OleCon.State = ConnectionState.Closed Then OleCon.Open()
        Dim cmd As New OleDbCommand(sql, OleCon)
        For idx As Integer = 0 To 35
            cmd.Parameters.AddWithValue("?", If(detalis(idx), ""))
        Next
        cmd.ExecuteNonQuery()
        cmd.Dispose() : cmd = Nothing
        OleCon.Close()
        OleCon.Dispose() : OleCon = Nothing
    End Sub

    Public Shared Sub InsertImage()
        ' Adds the default image row IC1 only when CheckImages returns 0. The row uses Logo1.jpg
        ' for img2 and Logo2.jpg for the other nine columns.
        If CheckImages() = 0 Then
            Dim sql As String = ""

            sql = "insert into NewImageLocations (imgCode, img1, img2, img3, img4, img5, img6, img7, img8, img9, img10)values("
            sql = sql + "'" + "IC1" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo1.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "',"
            sql = sql + "'" + "Logo2.jpg" + "')"
            Dim OleCon As New OleDb.OleDbConnection(m.strConnAgent)
            If OleCon.State = ConnectionState.Closed Then OleCon.Open()
            Dim cmd As New OleDbCommand(sql, OleCon)
            cmd.ExecuteNonQuery()
            cmd.Dispose() : cmd = Nothing
            OleCon.Close()
            OleCon.Dispose() : OleCon = Nothing
        End If
    End Sub

End Class
