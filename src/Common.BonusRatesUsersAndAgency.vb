' Shared helpers that read and write an OLE DB database through the connection string
' strConnAgent. Bonus-rate rows are seeded, shown in a grid and edited, while user, agency and
' agent details are returned as fixed-order string arrays or copied onto NewFormMain2017's
' controls. Each method that touches the database creates, opens and closes its own connection, so
' the only state shared between calls is strConnAgent and the main form. Several Check/Count
' functions reduce a row count to a 0 or 1 flag, and the readers test that flag first to choose
' between database values and built-in defaults. InsertBonusRate must have seeded NewBonusRate
' before loadBonus or UpdateBonus find any rows.
Partial Public Class Common

    ''' <summary>
    ''' Returns 1 if NewImageLocations holds at least one row with imgCode 'IC1', otherwise 0. With
    ''' no declared return type the Integer comes back boxed as Object, which callers compare
    ''' directly.
    ''' </summary>
    Public Shared Function CheckImages()
        Dim imgN As Integer = 0
        Dim conX As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
        Dim cmX As OleDb.OleDbCommand
        If conX.State = ConnectionState.Closed Then
            conX.Open()
        End If
        ' COUNT(*) yields a single row, so the value read below is the match count; 0 stays 0 and
        ' any positive count such as 5 becomes 1.
        cmX = New OleDb.OleDbCommand("select count(*) from NewImageLocations where imgCode='IC1'", conX)
        Dim drx As OleDb.OleDbDataReader = cmX.ExecuteReader
        If drx.Read() Then
            If drx.HasRows Then
                Dim crj As Integer = CInt("" & drx(0))
                If crj = 0 Then
                    imgN = 0
                Else
                    imgN = 1
                End If
            End If
        End If
        drx.Close()
        drx = Nothing
        cmX.Dispose()
        cmX = Nothing
        conX.Close()
        conX.Dispose()
        conX = Nothing
        Return imgN
    End Function

    ''' <summary>
    ''' Overwrites only newrate for the matching bcode, so oldrate keeps its seeded value and
    ''' loadBonus can show both side by side. A bcode that matches no row changes nothing and raises
    ''' no error.
    ''' </summary>
    Public Shared Sub UpdateBonus(ByVal BCode As String, ByVal NewBonus As String)
        Dim CMTd, BQuery As String
        Dim conQ As OleDb.OleDbConnection
        CMTd = ""
        ' OLE DB binds ? placeholders by position, not by name, so the two AddWithValue calls must
        ' stay in this order: rate first, then code.
        BQuery = "update NewBonusRate set newrate=? Where bcode=?"
        conQ = New System.Data.OleDb.OleDbConnection(strConnAgent)
        If conQ.State = ConnectionState.Closed Then
            conQ.Open()
        End If
        Dim cmdX As New OleDb.OleDbCommand(BQuery, conQ)
        ' Nothing arguments are sent as empty strings instead of nulls.
        cmdX.Parameters.AddWithValue("@newrate", If(NewBonus, ""))
        cmdX.Parameters.AddWithValue("@bcode", If(BCode, ""))
        cmdX.ExecuteNonQuery()
        conQ.Close()
        conQ.Dispose()
        conQ = Nothing

    End Sub

    ''' <summary>
    ''' Clears the grid, then adds one row per NewBonusRate record with six cells: code, the three
    ''' substrings cut from it, old rate and new rate. The grid needs at least six columns.
    ''' </summary>
    Public Shared Sub loadBonus(ByRef DV As DataGridView)
        DV.Rows.Clear()
        Dim scount As Integer = 0
        ' Mid is 1-based, so for bcode '0510814' the query gives MTerm '05' (characters 1-2),
        ' HTerm '10' (characters 3-4) and Plan '814' (characters 5-7).
        Dim sQuery As String = "select bcode,Mid(bcode,5,3) As Plan ,Mid(bcode,1,2) As MTerm ,Mid(bcode,3,2) As HTerm ,oldrate,newrate from NewBonusRate"
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)

        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmdx As OleDb.OleDbCommand = New OleDb.OleDbCommand(sQuery, cn)
        Dim drq As OleDb.OleDbDataReader = cmdx.ExecuteReader()
        While drq.Read()
            ' Rows.Clear above leaves the grid empty, so the row just added sits at index scount;
            ' without the clear, the cells would be written into older rows.
            DV.Rows.Add()
            DV.Rows(scount).Cells(0).Value = Null(drq("bcode"))
            DV.Rows(scount).Cells(1).Value = Null(drq("Plan"))
            DV.Rows(scount).Cells(2).Value = Null(drq("MTerm"))
            DV.Rows(scount).Cells(3).Value = Null(drq("HTerm"))
            DV.Rows(scount).Cells(4).Value = Null(drq("oldrate"))
            DV.Rows(scount).Cells(5).Value = Null(drq("newrate"))
            scount += 1
        End While
        cmdx.Dispose()
        cmdx = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing
    End Sub
    ''' <summary>
    ''' Seeds NewBonusRate with 22 fixed codes, each with matching old and new rates. It runs only
    ''' when the table is completely empty, so calling it again does nothing, and a table holding
    ''' just some of the codes is not filled in.
    ''' </summary>
    Public Shared Sub InsertBonusRate()
        If CheckBonusRate() = 0 Then
            Dim sms As String = ""
            ' Each pass picks one INSERT by its index and runs it on a fresh connection, which
            ' gives 22 separate open/execute/close cycles. An insert that fails raises an error
            ' and stops the remaining ones, and rows already inserted stay.
            For i = 1 To 22
                If i = 1 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('0510814','34','34')"
                End If
                If i = 2 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1115814','38','38')"
                End If
                If i = 3 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1620814','42','42')"
                End If
                If i = 4 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2199814','48','48')"
                End If
                If i = 5 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('0510815','37','37')"
                End If
                If i = 6 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1115815','40','40')"
                End If
                If i = 7 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1620815','44','44')"
                End If
                If i = 8 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2157815','48','48')"
                End If
                If i = 9 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('0510817','38','38')"
                End If
                If i = 10 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1115817','40','40')"
                End If
                If i = 11 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1620817','44','44')"
                End If
                If i = 12 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2125817','48','48')"
                End If
                If i = 13 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('0510818','34','34')"
                End If
                If i = 14 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1115818','36','36')"
                End If
                If i = 15 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1620818','38','38')"
                End If
                If i = 16 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2140818','40','40')"
                End If
                If i = 17 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1215820','32','32')"
                End If
                If i = 18 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2020820','39','39')"
                End If
                If i = 19 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2525820','44','44')"
                End If
                If i = 20 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('1215821','32','32')"
                End If
                If i = 21 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2020821','39','39')"
                End If
                If i = 22 Then
                    sms = "insert into NewBonusRate (bcode, oldrate, newrate)values('2525821','44','44')"
                End If
                Dim connQ As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
                If connQ.State = ConnectionState.Closed Then
                    connQ.Open()
                End If
                Dim cmdY As OleDb.OleDbCommand = New OleDb.OleDbCommand(sms, connQ)
                cmdY.ExecuteNonQuery()
                cmdY.Dispose()
                cmdY = Nothing
                connQ.Close()
                connQ.Dispose()
                connQ = Nothing
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns 1 if any NewQuotations row has the given QTCode, otherwise 0. Fill opens and closes
    ''' the still-closed connection on its own, so no explicit Open is needed.
    ''' </summary>
    Public Shared Function CheckQuotations(ByVal Qcode As String)


        Dim sstr As String = "select * from NewQuotations where QTCode=?"
        Dim Dset As New DataSet
        Dim conQ As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sstr, conQ)
        da.SelectCommand.Parameters.AddWithValue("@QTCode", If(Qcode, ""))
        da.Fill(Dset, "MyTable")
        Dim FoundRows As Integer
        FoundRows = Dset.Tables("MyTable").Rows.Count
        ' Clamps the count to a flag: 3 matching rows give 1, none gives 0.
        If FoundRows > 1 Then
            FoundRows = 1
        End If
        Return FoundRows
    End Function
    ''' <summary>
    ''' Returns 1 if NewBonusRate has any row at all, else 0. InsertBonusRate uses this to decide
    ''' whether to seed.
    ''' </summary>
    Public Shared Function CheckBonusRate()

        Dim sstr As String = "select * from NewBonusRate"
        Dim Dset As New DataSet
        Dim conQ As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sstr, conQ)
        da.Fill(Dset, "MyTable")
        Dim FoundRows As Integer
        FoundRows = Dset.Tables("MyTable").Rows.Count
        If FoundRows > 1 Then
            FoundRows = 1
        End If
        Return FoundRows
    End Function
    ''' <summary>
    ''' Same 0/1 flag for a NewPerfectClient row with PCCode 'PC1'; UsersDetails uses it to choose
    ''' database values or defaults.
    ''' </summary>
    Public Shared Function CheckPerfect()

        Dim sstr As String = "select * from NewPerfectClient where PCCode='PC1'"
        Dim Dset As New DataSet
        Dim conQ As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sstr, conQ)
        da.Fill(Dset, "MyTable")
        Dim FoundRows As Integer
        FoundRows = Dset.Tables("MyTable").Rows.Count
        If FoundRows > 1 Then
            FoundRows = 1
        End If
        Return FoundRows
    End Function
    ''' <summary>
    ''' Same 0/1 flag for SLMaster having any row; CheckSLMValues reads the table only when this
    ''' returns 1.
    ''' </summary>
    Public Shared Function CheckSLMASTER()

        Dim sstr As String = "select * from SLMaster"
        Dim Dset As New DataSet
        Dim conQ As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
        Dim da As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(sstr, conQ)
        da.Fill(Dset, "MyTable")
        Dim FoundRows As Integer
        FoundRows = Dset.Tables("MyTable").Rows.Count
        If FoundRows > 1 Then
            FoundRows = 1
        End If
        Return FoundRows
    End Function
    Public Shared Function UserCode() As String

    End Function
    ''' <summary>
    ''' Fills NewFormMain2017's client fields from SLMaster and then derives its user and
    ''' registration codes. The x-prefixed locals set here are not read later in the method.
    ''' </summary>
    Public Shared Sub CheckSLMValues()

        Dim xPCName As String
        Dim xPCAdd As String
        Dim xPCPhon As String
        Dim xPCMob As String
        Dim xPCBranch As String
        Dim xPCDivision As String
        Dim xDOB As String
        Dim xoldLcDate As String
        Dim xPCAgtDoCode As String
        Dim xd() As String = Nothing
        Dim myKey As Microsoft.Win32.RegistryKey
        xPCName = "NULL"
        xPCAdd = "NULL"
        xPCPhon = "NULL"
        xPCMob = "NULL"
        xPCBranch = "NULL"
        xPCDivision = "NULL"
        xDOB = "NULL"
        xoldLcDate = "01/01/2000"
        xPCAgtDoCode = "NULL"
        ' The subkey is opened writable under HKEY_CURRENT_USER. If it is missing, the method goes
        ' straight on to the database part.
        myKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win86", True)
        If myKey Is Nothing Then

        Else
            Dim uzr As String = myKey.GetValue("U")
            ' When the value named U reads "D", CheckOne is unchecked and the method returns
            ' before any SLMaster data is loaded. A missing value gives Nothing, which does not
            ' equal "D".
            If uzr = "D" Then
                NewFormMain2017.CheckOne.Checked = False
                Exit Sub
            End If
        End If
        If CheckSLMASTER() = 1 Then
            Dim sQuery As String
            sQuery = "Select * from  SLMaster"
            Dim conSLM As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
            If conSLM.State = ConnectionState.Closed Then
                conSLM.Open()
            End If
            Dim cmSLM As OleDb.OleDbCommand = New OleDb.OleDbCommand(sQuery, conSLM)
            Dim drSLM As OleDb.OleDbDataReader = cmSLM.ExecuteReader()

            ' Every row overwrites the same text boxes, so with several SLMaster rows the last one
            ' read wins. SL3 and SL5 are not copied, and SL8 fills both DOB and oldLcDate.
            While drSLM.Read()
                NewFormMain2017.PCName.Text = Null(drSLM("SL1"))
                NewFormMain2017.PCAdd.Text = Null(drSLM("SL2"))
                NewFormMain2017.PCMobile.Text = Null(drSLM("SL4"))
                NewFormMain2017.PCBranch.Text = Null(drSLM("SL6"))
                NewFormMain2017.PCDivision.Text = Null(drSLM("SL7"))
                NewFormMain2017.DOB.Text = Null(drSLM("SL8"))
                NewFormMain2017.oldLcDate.Text = Null(drSLM("SL8"))
                NewFormMain2017.PCAgtDoCode.Text = Null(drSLM("SL9"))
            End While
            conSLM.Close()
            ' The order matters here: PCUserCode must be set from DOB and mobile before GetRegCode
            ' reads PCUserCode.Text to build PCRegCode.
            NewFormMain2017.PCUserCode.Text = GetUserCode(NewFormMain2017.DOB.Text, NewFormMain2017.PCMobile.Text)
            NewFormMain2017.PCRegCode.Text = GetRegCode(NewFormMain2017.PCUserCode.Text, NewFormMain2017.DOB.Text, "A")
        End If
    End Sub
    ''' <summary>
    ''' Returns a 15-element array in fixed order, from PCCode at index 0 to PCPassword at index 14.
    ''' Callers index into it, so adding or reordering entries breaks them.
    ''' </summary>
    Public Shared Function UsersDetails() As String()
        Dim usr() As String = Nothing
        If CheckPerfect() = 1 Then
            Dim PCCode, PCName, PCAdd, PCSt, PCMob, PCPhone, PCBranch, PCDivision, PCLicenseDate, PCADCode, PCUserCode, PCRegCode, PCMatchCode, PCDealerCode, PCPassword As String
            PCCode = ""
            PCName = ""
            PCAdd = ""
            PCSt = ""
            PCMob = ""
            PCPhone = ""
            PCBranch = ""
            PCDivision = ""
            PCLicenseDate = ""
            PCADCode = ""
            PCUserCode = ""
            PCRegCode = ""
            PCMatchCode = ""
            PCDealerCode = ""
            PCPassword = ""
            Dim sQuery As String
            sQuery = "Select * from  NewPerfectClient where PCCode='PC1'"
            Dim conN As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
            If conN.State = ConnectionState.Closed Then
                conN.Open()
            End If
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(sQuery, conN)
            Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader()

            ' Only PCCode 'PC1' is selected; if more than one such row exists, the last one read
            ' supplies every field.
            While dr.Read()
                PCCode = Null(dr("PCCode"))
                PCName = Null(dr("PCName"))
                PCAdd = Null(dr("PCAdd"))
                PCSt = Null(dr("PCSt"))
                PCMob = Null(dr("PCMob"))
                PCPhone = Null(dr("PCPhone"))
                PCBranch = Null(dr("PCBranch"))
                PCDivision = Null(dr("PCDivision"))
                PCLicenseDate = Null(dr("PCLicenseDate"))
                PCADCode = Null(dr("PCADCode"))
                PCUserCode = Null(dr("PCUserCode"))
                PCRegCode = Null(dr("PCRegCode"))
                PCMatchCode = Null(dr("PCMatchCode"))
                PCDealerCode = Null(dr("PCDealerCode"))
                PCPassword = Null(dr("PCPassword"))
            End While
            conN.Close()
            usr = {PCCode, PCName, PCAdd, PCSt, PCMob, PCPhone, PCBranch, PCDivision, PCLicenseDate, PCADCode, PCUserCode, PCRegCode, PCMatchCode, PCDealerCode, PCPassword}
        Else
            ' Used when there is no 'PC1' row. Index 8 holds Today, converted to a string with the
            ' current culture's date format because the array is String().
            usr = {"", "Example Software", "", "", "", "", "", "", Today, "", "1234567890123456789012345", "", "", "", ""}
        End If
        Return usr
    End Function

    ''' <summary>
    ''' Returns seven display strings for an agency: name, religion field, address line, street,
    ''' "city,pin", phones and an "Email :-" line. Built-in defaults are used when the code matches
    ''' nothing.
    ''' </summary>
    Public Shared Function GetAgency(ByVal Acode As String) As String()
        Dim Agencies() As String = Nothing
        Dim AgenNames, AgenRel, agencyAdd01, agencyAdd02, agencyAdd03, AgenMob, AgenMail As String
        Dim myConn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strConnAgent)
        Dim ds As System.Data.DataSet = New System.Data.DataSet()
        Dim dt As System.Data.DataTable = New System.Data.DataTable
        Dim sqry1 As String
        Dim FoundRows As Integer
        ' The Access & operator joins fields inside the query: for example city X and pin 123
        ' become "X,123", and the landline and mobile become "landline Mob. mobile".
        sqry1 = "select  AgencyName, AgencyReligion, AgencyAdd01,AgencyStreetCol,AgencyCity&','&AgencyPinCode as Address2, AgencyLandLineNumber&' Mob. '&AgencyMobileNumber as Mobiles, 'Email :-'&AgencyEmailId as Email from AgencyMaster where AgencyCode=?"
        Dim das As New System.Data.OleDb.OleDbDataAdapter(sqry1, myConn)
        das.SelectCommand.Parameters.AddWithValue("@AgencyCode", If(Acode, ""))
        das.Fill(ds, "AgencyDetails")
        dt = ds.Tables("AgencyDetails")
        FoundRows = dt.Rows.Count
        ' Defaults are assigned first so that the array is complete even when no row matches. The
        ' reader below overwrites them only on a match.
        AgenNames = "Example Software Co."
        AgenRel = "M.D. (Sales)"
        agencyAdd01 = "A-1"
        agencyAdd02 = "Sample Colony"
        agencyAdd03 = "Sample City-000000"
        AgenMob = "Mob. 9000000000"
        AgenMail = "Email :- sales@company.example"
        ' Only the first matching row is used, and fields are read by position, so the SELECT
        ' column order must match these indexes.
        If FoundRows > 0 Then
            AgenNames = dt.Rows(0).Item(0).ToString()
            AgenRel = dt.Rows(0).Item(1).ToString()
            agencyAdd01 = dt.Rows(0).Item(2).ToString()
            agencyAdd02 = dt.Rows(0).Item(3).ToString()
            agencyAdd03 = dt.Rows(0).Item(4).ToString()
            AgenMob = dt.Rows(0).Item(5).ToString()
            AgenMail = dt.Rows(0).Item(6).ToString()
        End If

        Agencies = {AgenNames, AgenRel, agencyAdd01, agencyAdd02, agencyAdd03, AgenMob, AgenMail}
        Return Agencies
    End Function
    ''' <summary>
    ''' Returns the SecontSt value from NewSecontString, or "00000000" when the table is empty. With
    ''' several rows, the last one read wins.
    ''' </summary>
    Public Shared Function SecStringCountw() As String

        Dim SecntNum As String = "00000000"
        If SecStringCount() = 1 Then
            Dim sQuery As String
            sQuery = "select * from NewSecontString"
            Dim conN As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
            If conN.State = ConnectionState.Closed Then
                conN.Open()
            End If
            Dim cm As OleDb.OleDbCommand = New OleDb.OleDbCommand(sQuery, conN)
            Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader()

            While dr.Read()
                SecntNum = Null(dr("SecontSt"))
            End While
            cm.Dispose()
            cm = Nothing
            conN.Close()
            conN.Dispose()
            conN = Nothing
        End If
        Return SecntNum
    End Function
    ''' <summary>
    ''' Returns 1 when NewSecontString has any row, else 0, using the same single-row COUNT(*)
    ''' reading as CheckImages.
    ''' </summary>
    Public Shared Function SecStringCount() As Integer
        Dim n As Integer = 0
        Dim cm As OleDb.OleDbCommand
        Dim conXX As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
        If conXX.State = ConnectionState.Closed Then
            conXX.Open()
        End If
        cm = New OleDb.OleDbCommand("select count(*) from NewSecontString", conXX)
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader()
        If dr.Read() Then
            If dr.HasRows Then
                Dim ct As Integer = CInt("" & dr(0))
                If ct = 0 Then
                    n = 0
                Else
                    n = 1
                End If
            End If
        End If
        dr.Close()
        dr = Nothing
        cm.Dispose()
        cm = Nothing
        conXX.Close()
        conXX.Dispose()
        conXX = Nothing
        Return n
    End Function
    ''' <summary>
    ''' Returns 1 if NewAgencyMaster holds any row at all, whatever its ACode; the result is a boxed
    ''' Integer.
    ''' </summary>
    Public Shared Function CheckAgt()

        Dim n As Integer = 0
        Dim cm As OleDb.OleDbCommand
        Dim conXR As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
        If conXR.State = ConnectionState.Closed Then
            conXR.Open()
        End If
        cm = New OleDb.OleDbCommand("select count(*) from NewAgencyMaster", conXR)
        Dim dr As OleDb.OleDbDataReader = cm.ExecuteReader()
        If dr.Read() Then
            If dr.HasRows Then
                Dim ct As Integer = CInt("" & dr(0))
                If ct = 0 Then
                    n = 0
                Else
                    n = 1
                End If
            End If
        End If
        dr.Close()
        dr = Nothing
        cm.Dispose()
        cm = Nothing
        conXR.Close()
        conXR.Dispose()
        conXR = Nothing
        Return n
    End Function
    ''' <summary>
    ''' Returns five strings: name, designation, address, mobile and email. Defaults are kept when
    ''' the table is empty or when no row has the given ACode, because CheckAgt tests only that the
    ''' table has rows.
    ''' </summary>
    Public Shared Function GetAgtDetails(ByVal ACodes As String) As String()
        Dim Aname As String = "Example Software"
        Dim Adesign As String = "M.D."
        Dim Aadd As String = "A-1,Sample Colony, Sample City-000000"
        Dim AMob As String = "+91 9000000000"
        Dim AMail As String = "sales@company.example"
        Dim BXX() As String = Nothing
        If CheckAgt() = 1 Then
            Dim sqry1 As String
            sqry1 = "select * from NewAgencyMaster where ACode=?"
            Dim conY As OleDb.OleDbConnection = New OleDb.OleDbConnection(strConnAgent)
            If conY.State = ConnectionState.Closed Then
                conY.Open()
            End If
            Dim cmdy As OleDb.OleDbCommand = New OleDb.OleDbCommand(sqry1, conY)
            cmdy.Parameters.AddWithValue("@ACode", If(ACodes, ""))
            Dim dr As OleDb.OleDbDataReader = cmdy.ExecuteReader()
            ' With several rows sharing one ACode, the last row read supplies every field.
            While dr.Read()

                Aname = Null(dr("AName"))
                Adesign = Null(dr("ADesign"))
                ' The address is built as AAdd1,AAdd2,AAdd3,APin with no spaces, so empty parts
                ' leave adjacent commas, e.g. "A,,C,123".
                Aadd = Null(dr("AAdd1")) & "," & Null(dr("AAdd2")) & "," & Null(dr("AAdd3")) & "," & Null(dr("APin"))
                AMob = Null(dr("AMob"))
                AMail = Null(dr("AMail"))

            End While
            cmdy.Dispose()
            cmdy = Nothing
            conY.Close()
            conY.Dispose()
            conY = Nothing
        End If
        BXX = {Aname, Adesign, Aadd, AMob, AMail}
        Return BXX
    End Function

End Class
