' Holds one insurance policy at a time in shared fields, filling them from portal JSON responses
' (DataFullNew, DataFull, DataShort) or from values already split out (DataFullDFG), and saves
' them to a local Access database. DataFUPUpdateInDataBase reads those shared fields, so a parser
' must finish filling them before the save runs, and one policy must be saved before the next
' parse starts. The save updates the NewPolicyMaster and NewCustomarMaster rows when the policy
' number already exists, and otherwise inserts a new pair of rows linked by a generated policy
' code. waitplease and APNEW drive a WinForms WebBrowser against the portal by pumping the message
' loop and sending GET or form-POST navigations.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Net.Http
Imports System.Text
Imports PdfSharp
Imports PdfSharp.Pdf
Imports System.Threading.Thread
Imports System.Reflection
Imports System.Management
Imports System.Net.Mail


Partial Public Class X

    Shared _httpClient As HttpClient

    Public Shared otpReference As String = ""

    Public Shared idamId As String = ""

    Public Shared xMPIN As String = ""
    Public Shared xMOB As String = ""
    Public Shared xUK As String = ""
    Public Shared xMat As String = ""
    Public Shared xCurrentFUP As String = ""
    Public Shared xCurrentIndex As Integer = 0
    Public Shared GSVFact As New List(Of String())

    ''' <summary>
    ''' Built once when the class is initialised from Application.StartupPath, so the SQLite file is
    ''' found beside the executable rather than in the working directory.
    ''' </summary>
    Public Shared DBConnection As String = "Data Source=" & Application.StartupPath & "/perfect.db;Version=3;New=True;"
    ''' <summary>
    ''' Every database method in this class opens its own connection from this string. The Jet 4.0
    ''' OLE DB provider is available only to 32-bit processes.
    ''' </summary>
    Public Shared strConnAgent As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    Public Shared accesstoken As String = ""
    Public Shared TP_Option As Integer = 1
    Public Shared AD_DB_845 As Double = 0
    Public Shared AD_DB_SA_845 As Integer = 0
    Public Shared ConvertToPension As String = "NO"


    Public Shared AnnuityOption As String = ""

    Public Shared TB850_Y As Double = 0
    Public Shared TB850_H As Double = 0
    Public Shared TB850_Q As Double = 0
    Public Shared TB850_M As Double = 0

    Public Shared xxPolNo As String = ""
    Public Shared xOTP As String = ""

    Public Shared xxDS As String = "1970-01-01"
    Public Shared xxDE As String = "2030-01-01"
    ''' <summary>
    ''' xpolicyStatus comes from "policyStatus" and xStatus from "statusShortDesc". The update
    ''' writes xpolicyStatus to NewStatusCode, while the insert writes xpolicyStatus to StatusCode
    ''' and xStatus to NewStatusCode.
    ''' </summary>
    Public Shared xpolicyStatus As String = ""
    ''' <summary>
    ''' These x-prefixed fields are process-wide and hold only the policy currently being handled.
    ''' Each parser overwrites them, and the database save reads them back.
    ''' </summary>
    Public Shared xPolicyNumber As String = ""
    Public Shared xPlanName As String = ""
    Public Shared xMode As String = ""
    Public Shared xPremium As String = ""
    Public Shared xDOC As String = ""
    Public Shared xPlanNo As String = ""
    Public Shared xTerm As String = ""
    Public Shared xFUP As String = ""
    Public Shared xSA As String = ""
    Public Shared xAge As String = ""
    Public Shared xPPT As String = ""
    Public Shared xLast As String = ""
    Public Shared xMaturity As String = ""
    Public Shared xStatus As String = ""
    Public Shared xLastPaid As String = ""
    Public Shared xBranchAdd1 As String = ""
    Public Shared xBranchAdd2 As String = ""
    Public Shared xBranchAdd3 As String = ""
    Public Shared xBranchName As String = ""
    Public Shared xBranchCity As String = ""
    Public Shared xBranchCode As String = ""
    Public Shared xDOB As String = ""
    Public Shared xName As String = ""
    Public Shared xSex As String = ""
    Public Shared xMobs As String = ""
    Public Shared xEmail As String = ""
    Public Shared xCusAdd1 As String = ""
    Public Shared xCusAdd2 As String = ""
    Public Shared xCusAdd3 As String = ""
    Public Shared xCusPIN As String = ""
    ''' <summary>
    ''' Every parser in this class sets this to "" before saving, so the "N/A" start value lasts
    ''' only until the first policy is handled.
    ''' </summary>
    Public Shared xNomName As String = "N/A"
    Public Shared xNomAge As String = ""
    Public Shared xNomRel As String = ""
    Public Shared xAgentName As String = ""
    Public Shared xAgentCode As String = ""
    Public Shared xAgentAdd1 As String = ""
    Public Shared xAgentAdd2 As String = ""
    Public Shared xAgentAdd3 As String = ""
    Public Shared xGetStatus As String = ""
    Public Shared xNACH As String = ""

    ''' <summary>
    ''' This pumps the message loop until the page finishes loading. Any error ends the wait
    ''' silently, and so does a browser that has not begun loading after two seconds (one with
    ''' no page engine, as under Mono, stays Uninitialized).
    ''' </summary>
    Public Shared Sub waitplease(ByVal a As WebBrowser)
        ' Any exception inside the wait jumps straight to the label at the end, so the caller
        ' cannot tell a finished page from an aborted wait.
        On Error GoTo L0
        Dim started As Date = Now
        While (a.ReadyState <> WebBrowserReadyState.Complete)
            ' The two-second limit applies only while the browser stays Uninitialized. A browser
            ' stuck in Loading or Interactive keeps this loop running.
            If a.ReadyState = WebBrowserReadyState.Uninitialized AndAlso (Now - started).TotalSeconds > 2 Then Exit While
            ' The loop runs on the UI thread. Without DoEvents the browser could never process its
            ' navigation messages, and ReadyState would never change.
            Application.DoEvents()
        End While
L0:
    End Sub

    Public Shared Sub APNEW(ByVal A As WebBrowser, ByVal Url As String, ByVal Ref As String, ByVal Method As String, ByVal Data As String)
        ' With Resume Next, a failure in the replacements or in Navigate is skipped, and the call
        ' returns with no sign that nothing was sent.
        On Error Resume Next
        ' The portal's host is the PortalUrl setting (PortalBase); the paths stay.
        Url = Url.Replace("https://customer.onlinelic.in", PortalBase())
        Ref = Ref.Replace("https://customer.onlinelic.in", PortalBase())
        ' Only the exact value "G" sends a GET. Any other Method value, including "", posts Data
        ' as a form body.
        If Method = "G" Then
            A.Navigate(Url, "_self", Nothing, "Referer: " & Ref)
        Else
            ' Data is converted to UTF-8 bytes but not URL-encoded here, so the caller must pass
            ' an already encoded body such as "a=1&b=2".
            Dim b As Byte() = System.Text.Encoding.UTF8.GetBytes(Data)
            ' Navigate takes its extra headers as one string, so the two headers are joined with
            ' CR LF.
            A.Navigate(Url, "_self", b, "Content-Type: application/x-www-form-urlencoded" & vbCrLf & "Referer: " & Ref)
        End If
    End Sub

    Public Shared Function ServicesUrl(ByVal U As String) As String
        ' Replace changes every occurrence of "customer" in the string, in the path as well as the
        ' host, so a URL containing the word twice has both occurrences changed.
        U = U.Replace("customer", "services")
        Return U
    End Function

    Public Shared Function NetPrem(ByVal s As String) As String
        Dim ret As String = s
        Try
            ret = Convert.ToString(CInt(Math.Truncate(Math.Round(Convert.ToDouble(s)))))
        Catch ex As Exception

        End Try

        Return ret
    End Function

    ''' <summary>
    ''' This fills the shared fields from values that are already split out. No PortalModeName, DD or REV
    ''' conversion is applied; only the premium is rounded and the maturity passed through CN.
    ''' Fields not supplied are reset so values from the previously handled policy are not saved
    ''' with this one.
    ''' </summary>
    Public Shared Function DataFullDFG(ByVal k_policyNumber As String, k_fullName As String,
        ByVal k_PlanName As String, k_agencyCode As String, k_planNumber As String,
         ByVal k_policyStatus As String, k_firstUnpaid As String,
         ByVal k_doc As String, k_sumAssured As String, k_policyTerm As String, k_paymentMode As String, ByVal k_premiumAmount As String, k_policyPyingTerm As String, k_policyMaturity As String, ByVal DataGridView1 As DataGridView) As String

        Try

            Dim responseText As String = ""
            xPolicyNumber = k_policyNumber
            xPlanName = k_PlanName
            xMode = k_paymentMode
            xPremium = k_premiumAmount
            ' The premium is rounded to a whole number before it is saved.
            xPremium = NetPrem(xPremium)

            xpolicyStatus = k_policyStatus
            xDOC = k_doc
            xPlanNo = k_planNumber
            xTerm = k_policyTerm
            xFUP = k_firstUnpaid
            xSA = k_sumAssured
            xAge = ""
            xPPT = k_policyPyingTerm
            xLast = ""
            xMaturity = k_policyMaturity
            xStatus = k_policyStatus
            xLastPaid = ""
            xBranchAdd1 = ""
            xBranchAdd2 = ""
            xBranchAdd3 = ""
            xBranchName = ""
            xBranchCity = ""
            xBranchCode = ""
            ' The arguments carry no birth date, so this literal is what the update and the insert
            ' write as CusDOB and the policy's DOB.
            xDOB = "00/00/0000"
            xName = k_fullName
            xSex = ""
            xMOB = ""
            xEmail = ""
            xCusAdd1 = ""
            xCusAdd2 = ""
            xCusAdd3 = ""
            xCusPIN = ""
            xNomName = ""
            xNomAge = ""
            xNomRel = ""
            xNomAge = ""
            xNomName = ""
            xNomRel = ""
            xAgentName = ""
            xAgentCode = k_agencyCode
            xAgentAdd1 = ""
            xAgentAdd2 = ""
            xAgentAdd3 = ""

            Try
                ' If Pdfpages.CN throws, the failure is swallowed and xMaturity keeps the value
                ' passed in.
                xMaturity = Pdfpages.CN(xMaturity)

            Catch ex As Exception

            End Try

            ' The save runs before the grid lookup, using the fields just set.
            DataFUPUpdateInDataBase()
            If GetDG(xPolicyNumber, DataGridView1) = False Then
                Try

                    If (DataGridView1.InvokeRequired = True) Then
                        DataGridView1.Invoke(New MethodInvoker(
                                                                      Sub()

                                                                      End Sub))
                    End If
                Catch ex As Exception

                End Try

            Else
                Try

                    If (DataGridView1.InvokeRequired = True) Then
                        DataGridView1.Invoke(New MethodInvoker(
                                                                      Sub()

                                                                      End Sub))
                    End If



                Catch ex As Exception

                End Try

            End If

            ' The result is the policy number and the name joined by two spaces, for example "123
            ' A B". Callers get "" when an exception occurs.
            responseText = xPolicyNumber & "  " & xName
            Return responseText

        Catch ex As Exception
            ' Exceptions from the database save also end up here, as a message box, and the
            ' function then returns "".
            MsgBox(ex.Message)
        End Try
        Return ""
    End Function


    Public Shared Function DataFullNew(responseText As String, ByVal DataGridView1 As DataGridView) As String
        Try
            Dim s As String = responseText

            ' A response without "policyNumber" returns "" before any shared field is touched, so
            ' the previous policy's values stay in place.
            If s.Contains("policyNumber") = False Then
                Return ""
            End If

            ' Keys such as address1 occur in the branch, person and agent blocks. Those values are
            ' therefore looked up in the text taken between each pair of markers, which relies on
            ' the blocks appearing in that order in the response.
            Dim xadd As String = NOPU.stringBetWeen(s, """branch"":", """agencyCode"":")
            Dim xCus As String = NOPU.stringBetWeen(s, """person"":", """branchCode"":")
            Dim xAgent As String = NOPU.stringBetWeen(s, """agent"":", """billingInfo"":")

            xPolicyNumber = GetJsonVal(s, "policyNumber")
            xPlanName = GetJsonVal(s, "planName")
            xMode = GetJsonVal(s, "mode")
            xPremium = GetJsonVal(s, "premium")
            xPremium = NetPrem(xPremium)
            xpolicyStatus = GetJsonVal(s, "policyStatus")
            xDOC = GetJsonVal(s, "commenceDate")
            xPlanNo = GetJsonVal(s, "plan")
            xTerm = GetJsonVal(s, "policyTerm")
            xFUP = GetJsonVal(s, "firstUnpaidPremiumDate")
            xSA = GetJsonVal(s, "sumAssured")
            xAge = GetJsonVal(s, "ageAtEntry")
            xPPT = GetJsonVal(s, "premiumPayingTerm")
            xLast = GetJsonVal(s, "dateOfLastPayment")
            xMaturity = GetJsonVal(s, "dateOfMaturity")
            xStatus = GetJsonVal(s, "statusShortDesc")
            xLastPaid = GetJsonVal(s, "lastAccountDate")
            xBranchAdd1 = GetJsonVal(xadd, "address1")
            xBranchAdd2 = GetJsonVal(xadd, "address2")
            xBranchAdd3 = GetJsonVal(xadd, "address3")
            xBranchName = GetJsonVal(xadd, "branchName")
            xBranchCity = GetJsonVal(xadd, "city")
            ' branchCode is read from the whole response, not from the branch slice.
            xBranchCode = GetJsonVal(s, "branchCode")
            xDOB = GetJsonVal(xCus, "birthDate")
            xName = GetJsonVal(xCus, "fullName")
            xSex = GetJsonVal(xCus, "sex")
            xMOB = GetJsonVal(xCus, "profileMobileNo")
            xEmail = GetJsonVal(xCus, "profileEmail")
            xCusAdd1 = GetJsonVal(xCus, "address1")
            xCusAdd2 = GetJsonVal(xCus, "address2")
            xCusAdd3 = GetJsonVal(xCus, "address3")
            xCusPIN = GetJsonVal(xCus, "pin")
            xNomName = ""
            xNomAge = ""
            xNomRel = ""
            ' Nominee fields are read only when both the name and relation keys are present.
            ' Otherwise they stay "", so an earlier policy's nominee is never saved with this one.
            If s.Contains("nomineeName") AndAlso s.Contains("nomineeRelation") Then
                xNomAge = GetJsonVal(s, "nomineeAge")
                xNomName = GetJsonVal(s, "nomineeName")
                xNomRel = GetJsonVal(s, "nomineeRelation")
            End If
            xAgentName = GetJsonVal(xAgent, "agentName")
            ' Spaces and hyphens are removed from the agency code, so " 12-34 5" becomes "12345".
            xAgentCode = GetJsonVal(xAgent, "agencyCode").Trim().Replace("-", "").Replace(" ", "")
            xAgentAdd1 = GetJsonVal(xAgent, "address1")
            xAgentAdd2 = GetJsonVal(xAgent, "address2")
            xAgentAdd3 = GetJsonVal(xAgent, "address3")
            ' The format conversions run only after all raw values are read. The premium therefore
            ' passes through both NetPrem and DropDecimals.
            xMode = PortalModeName(xMode)
            xPremium = DropDecimals(xPremium)
            xDOC = REV(xDOC)
            xFUP = REV(xFUP)
            xSA = DropDecimals(xSA)
            xPPT = DropDecimals(xPPT)
            xLast = REV(xLast)
            xLastPaid = REV(xLastPaid)
            xDOB = REV(xDOB)
            xMOB = Pdfpages.CN(xMOB)
            xEmail = Pdfpages.CN(xEmail)
            xSex = Sex(xSex)
            xNomRel = xRelation(xNomRel)
            Try
                xMaturity = Pdfpages.CN(xMaturity)

            Catch ex As Exception

            End Try

            ' Unlike DataFull, this variant saves the parsed policy to the database.
            DataFUPUpdateInDataBase()
            If GetDG(xPolicyNumber, DataGridView1) = False Then
                Try

                    If (DataGridView1.InvokeRequired = True) Then
                        DataGridView1.Invoke(New MethodInvoker(
                                                                      Sub()

                                                                      End Sub))
                    End If
                Catch ex As Exception

                End Try

            End If

            ' The return value has the same number-and-name form as DataFullDFG, not the status
            ' message that DataFull returns.
            responseText = xPolicyNumber & "  " & xName

            Return responseText
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' The search runs inside Invoke because grid rows must be read on the grid's own thread.
    ''' Invoke is synchronous, so RETVAL is set before it is returned. When InvokeRequired is False,
    ''' no row is checked and the result is False.
    ''' </summary>
    Public Shared Function GetDG(ByVal xPolicyNumber As String, ByVal DataGridView1 As DataGridView) As Boolean
        Dim RETVAL As Boolean = False



        If (DataGridView1.InvokeRequired = True) Then
            DataGridView1.Invoke(New MethodInvoker(
                                                          Sub()
                                                              For i As Integer = 0 To DataGridView1.Rows.Count - 1
                                                                  ' Column index 1 is compared as text. Prefixing ""
                                                                  ' turns a Nothing cell into "", so empty cells match
                                                                  ' only an empty policy number.
                                                                  If "" & DataGridView1.Rows(i).Cells(1).Value = xPolicyNumber Then RETVAL = True
                                                              Next
                                                          End Sub))
        End If
        Return RETVAL
    End Function


    ''' <summary>
    ''' OLE DB ignores the "?" name and binds parameters by position, so the order of AddParam calls
    ''' must match the order of "?" marks in the SQL. A Nothing value is bound as "".
    ''' </summary>
    Private Shared Sub AddParam(ByVal cmd As OleDbCommand, ByVal value As String)
        cmd.Parameters.AddWithValue("?", If(value, ""))
    End Sub


    ''' <summary>
    ''' There is no Try block, so a failure to open the database or run the query propagates to the
    ''' caller, which for the save means DataFUPUpdateInDataBase.
    ''' </summary>
    Public Shared Function FindIfPolicyMasterExists(xpolicyNumber As String) As Boolean


        Dim sql As String = "select PolicyNumber from NewPolicyMaster where PolicyNumber=?"

        Dim strConn As New OleDbConnection(strConnAgent)
        Dim objCmdSelect As OleDbCommand
        Dim objDR As OleDbDataReader
        Dim found As Boolean

        If strConn.State = ConnectionState.Closed Then
            strConn.Open()
        End If

        objCmdSelect = New OleDbCommand(sql, strConn)
        AddParam(objCmdSelect, xpolicyNumber)
        objDR = objCmdSelect.ExecuteReader

        objDR.Read()
        ' HasRows is what decides the result. Any matching row, even a duplicate policy number,
        ' counts as found.
        If Not objDR.HasRows Then
            found = False
        Else
            found = True
        End If

        objCmdSelect.Dispose()
        objCmdSelect = Nothing
        strConn.Close()
        strConn.Dispose()
        strConn = Nothing

        Return found

    End Function


    Private Shared Function FindPolCode(POLICY As String) As String

        Dim ReturnVal As String = ""

        Dim sql As String = "select * from NewPolicyMaster where PolicyNumber=?"

        Dim strConn As New OleDbConnection(strConnAgent)
        Dim objCmdSelect As OleDbCommand
        Dim objDR As OleDbDataReader

        If strConn.State = ConnectionState.Open Then
            strConn.Close()
        End If

        strConn.Open()
        objCmdSelect = New OleDbCommand(sql, strConn)
        AddParam(objCmdSelect, POLICY)
        objDR = objCmdSelect.ExecuteReader


        ' If several rows share the policy number, the last row read wins. With no rows, "" is
        ' returned.
        Do While objDR.Read()
            ' Concatenating with "" turns a null PolCode column into "".
            ReturnVal = "" & objDR("PolCode")
        Loop

        strConn.Close()

        Return ReturnVal

    End Function

    Public Shared Sub DataFUPUpdateInDataBase()

        ' Existence is decided by policy number alone. An existing row is updated in place;
        ' otherwise a new policy row and customer row are inserted.
        If FindIfPolicyMasterExists(xPolicyNumber) = True Then

            ' Only the update path replaces a blank or single-space premium with "0". The insert
            ' path saves xPremium as it is.
            If xPremium = "" Or xPremium = " " Then
                xPremium = "0"
            End If

            Dim sql As String = ""

            ' StatusCode is always the literal '3' on update, and Premium and PremiumTax both
            ' receive xPremium. Thirteen placeholders are bound in the order of the AddParam calls
            ' below.
            sql = "update NewPolicyMaster set Term=?, Premium=?, PremiumTax=?, FUP=?, PPT=?, Nominee=?, NomineeRelationship=?, BranchCode=?, StatusCode='3', AgencyCode=?, FullAddress=?, NewStatusCode=?, DOB=? Where PolicyNumber=? "

            Dim strConn As New OleDbConnection(strConnAgent)
            Dim objCmdInsert As OleDbCommand

            If strConn.State = ConnectionState.Closed Then
                strConn.Open()
            End If

            objCmdInsert = New OleDbCommand(sql, strConn)
            AddParam(objCmdInsert, xTerm)
            AddParam(objCmdInsert, xPremium)
            AddParam(objCmdInsert, xPremium)
            AddParam(objCmdInsert, xFUP)
            AddParam(objCmdInsert, xPPT)
            AddParam(objCmdInsert, xNomName)
            AddParam(objCmdInsert, xNomRel)
            AddParam(objCmdInsert, xBranchCode)
            AddParam(objCmdInsert, xAgentCode)
            ' The address parts are joined with commas even when they are empty, so an address
            ' with only its first line set is saved as that line followed by three commas.
            AddParam(objCmdInsert, xCusAdd1 & "," & xCusAdd2 & "," & xCusAdd3 & "," & xCusPIN)
            AddParam(objCmdInsert, xpolicyStatus)
            AddParam(objCmdInsert, xDOB)
            AddParam(objCmdInsert, xPolicyNumber)
            objCmdInsert.ExecuteNonQuery()
            strConn.Close()
            strConn.Dispose()
            strConn = Nothing


            ' The customer row is found through the PolCode stored on the policy row. If none is
            ' found, polCode is "", and the update matches only customer rows whose PolCode is "".
            Dim polCode As String = FindPolCode(xPolicyNumber)


            ' Mobile number, email and name are left unchanged on update. Only the insert writes
            ' them.
            sql = "update NewCustomarMaster set CusAdd1=?, CusAdd2=?, CusAdd3=?, CusPIN=?, CusDOB=?, CusGen=? Where PolCode=? "

            Dim strConn2 As New OleDbConnection(strConnAgent)
            Dim objCmdInsert2 As OleDbCommand
            If strConn2.State = ConnectionState.Closed Then
                strConn2.Open()
            End If
            objCmdInsert2 = New OleDbCommand(sql, strConn2)
            AddParam(objCmdInsert2, xCusAdd1)
            AddParam(objCmdInsert2, xCusAdd2)
            AddParam(objCmdInsert2, xCusAdd3)
            AddParam(objCmdInsert2, xCusPIN)
            AddParam(objCmdInsert2, xDOB)
            AddParam(objCmdInsert2, xSex)
            AddParam(objCmdInsert2, polCode)
            objCmdInsert2.ExecuteNonQuery()
            strConn2.Close()
            strConn2.Dispose()
            strConn2 = Nothing

        Else

            Dim cusCode As String = ""
            Dim polCode As String = ""


            ' The new customer code comes from Common.CountNextValue, and the policy code is
            ' derived from it, so the two new rows share a suffix.
            cusCode = Common.CountNextValue("NewCustomarMaster")

            ' Replace changes every "CU" in the code, so a code such as "CU12" becomes "PC12".
            polCode = Replace(cusCode, "CU", "PC")


            Dim sql As String = ""

            sql = ""
            sql = sql & "insert into NewPolicyMaster "
            sql = sql & "(CusName,StatusCode,NewStatusCode,PolicyNumber, DOC, SumAssured, PlanCode, Mode, "
            sql = sql & "PolCode, CusCode, CusFamilyCode, CusCompanyCode, CusSubAgentCode, Term, PPT, Premium, "
            sql = sql & "PremiumTax, DOM, FUP, BranchCode,Nominee,NomineeRelationship,AgencyCode,DOB)values("

            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            ' These three codes are SQL literals, not placeholders. The insert names 24 columns
            ' but has only 21 "?" marks, which the 21 AddParam calls below fill in order.
            sql = sql & "'" & "FA0" & "',"
            sql = sql & "'" & "CO0" & "',"
            sql = sql & "'" & "SA0" & "',"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?)"


            Dim strConn As New OleDbConnection(strConnAgent)
            Dim objCmdInsert As OleDbCommand

            If strConn.State = ConnectionState.Closed Then
                strConn.Open()
            End If
            objCmdInsert = New OleDbCommand(sql, strConn)
            ' The first three values fill CusName, StatusCode and NewStatusCode. The next seven
            ' run through CusCode, and after the three literals come Term to DOB.
            AddParam(objCmdInsert, xName)
            AddParam(objCmdInsert, xpolicyStatus)
            AddParam(objCmdInsert, xStatus)
            AddParam(objCmdInsert, xPolicyNumber)
            AddParam(objCmdInsert, xDOC)
            AddParam(objCmdInsert, xSA)
            AddParam(objCmdInsert, xPlanNo)
            AddParam(objCmdInsert, xMode)
            AddParam(objCmdInsert, polCode)
            AddParam(objCmdInsert, cusCode)
            AddParam(objCmdInsert, xTerm)
            AddParam(objCmdInsert, xPPT)
            AddParam(objCmdInsert, xPremium)
            AddParam(objCmdInsert, xPremium)
            ' The maturity value is stored in the DOM column.
            AddParam(objCmdInsert, xMaturity)
            AddParam(objCmdInsert, xFUP)
            AddParam(objCmdInsert, xBranchCode)
            AddParam(objCmdInsert, xNomName)
            AddParam(objCmdInsert, xNomRel)
            AddParam(objCmdInsert, xAgentCode)
            AddParam(objCmdInsert, xDOB)
            objCmdInsert.ExecuteNonQuery()
            objCmdInsert.Dispose()
            objCmdInsert = Nothing
            strConn.Close()
            strConn.Dispose()
            strConn = Nothing


            ' The two inserts run on separate connections without a transaction, so an exception
            ' in this one leaves the policy row already written.
            Dim sql2 As String = ""

            sql2 = ""
            sql2 = sql2 & "insert into NewCustomarMaster "
            sql2 = sql2 & "(PolCode,CusName,CusAdd1,CusAdd2,CusAdd3,CusPIN,CusMob,CusEmail,CusDOB,CusGen, CusCode)values("

            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?,"
            sql2 = sql2 & "?)"

            Dim strConn2 As New OleDbConnection(strConnAgent)
            Dim objCmdInsert2 As OleDbCommand

            If strConn2.State = ConnectionState.Closed Then
                strConn2.Open()
            End If
            objCmdInsert2 = New OleDbCommand(sql2, strConn2)
            AddParam(objCmdInsert2, polCode)
            AddParam(objCmdInsert2, xName)
            AddParam(objCmdInsert2, xCusAdd1)
            AddParam(objCmdInsert2, xCusAdd2)
            AddParam(objCmdInsert2, xCusAdd3)
            AddParam(objCmdInsert2, xCusPIN)
            AddParam(objCmdInsert2, xMOB)
            AddParam(objCmdInsert2, xEmail)
            AddParam(objCmdInsert2, xDOB)
            AddParam(objCmdInsert2, xSex)
            AddParam(objCmdInsert2, cusCode)
            objCmdInsert2.ExecuteNonQuery()
            objCmdInsert2.Dispose()
            objCmdInsert2 = Nothing
            strConn2.Close()
            strConn2.Dispose()
            strConn2 = Nothing


        End If

    End Sub


    Public Shared Function DataShort(responseText As String) As String
        Try
            Dim s As String = responseText
            ' This parser accepts only the short response form, which is recognised by
            ' "nameOfAssured". Any other text returns "" before any field changes.
            If s.Contains("nameOfAssured") = False Then
                Return ""
            End If

            ' Apostrophes are removed from the whole response before parsing, so a name such as
            ' "O'Neil" is stored as "ONeil".
            s = s.Replace("'", "")

            xPolicyNumber = GetJsonVal(s, "policyNo")
            xPlanName = GetJsonVal(s, "planName")
            xMode = GetJsonVal(s, "premiumMode")
            xPremium = GetJsonVal(s, "installmentPremium")
            xPremium = NetPrem(xPremium)
            xName = GetJsonVal(s, "nameOfAssured")
            xDOB = GetJsonVal(s, "dob")
            xEmail = GetJsonVal(s, "emailId")
            ' A "+" is prepended here and stripped again below. A value of 91 followed by ten
            ' digits ends as the ten digits, and "null" becomes "+null", then "null", then "".
            xMOB = "+" & GetJsonVal(s, "mobileNo")
            xSA = GetJsonVal(s, "sumAssured")
            xDOC = GetJsonVal(s, "commencementDate")
            xPPT = GetJsonVal(s, "premiumPayingTerm")
            xStatus = GetJsonVal(s, "policyStatus")
            xMaturity = GetJsonVal(s, "maturityDate")
            xFUP = GetJsonVal(s, "fupDate")
            xSex = GetJsonVal(s, "gender")
            xBranchCode = GetJsonVal(s, "branchDetails")
            xLastPaid = "Not Found"
            xLast = "Not Found"
            If xSex.Equals("F") Then xSex = "Female"
            If xSex.Equals("M") Then xSex = "Male"
            If xMode.Equals("Half Yearly") Then xMode = "Half-Yearly"
            If xMode.Equals("HalfYearly") Then xMode = "Half-Yearly"
            xMOB = xMOB.Replace("+91", "").Replace("+", "")
            If xEmail.Equals("null") OrElse xEmail.Equals("") Then xEmail = ""
            If xMOB.Equals("null") OrElse xMOB.Equals("") Then xMOB = ""
            ' Values containing "*" are cleared, so a partly hidden number or email is saved as ""
            ' rather than with its stars.
            If xMOB.Contains("*") Then xMOB = ""
            If xEmail.Contains("*") Then xEmail = ""
            xPlanNo = GetPlanNumber(xPlanName)
            ' The term is computed before the empty plan number is replaced by the default below,
            ' so TermByPayingTerm sees the empty value. The paying term is passed for both of its
            ' last two arguments.
            xTerm = TermByPayingTerm(xPlanNo, xPPT, xPPT)
            If xPlanNo.Equals("") Then xPlanNo = "814"



            xAge = "Not Found"

            If xDOB.Equals("null") Then xDOB = "Not Found"
            ' The birth date is read as day/month/year, and only the year parts are subtracted, so
            ' the day and month never change xAge.
            If xDOB.Contains("/") Then
                Dim strs As String() = xDOB.Split("/")
                Dim YearOfBirth As Integer = Convert.ToInt32(strs(2))
                Dim MonthOfBirth As Integer = Convert.ToInt32(strs(1))
                Dim DayOfBirth As Integer = Convert.ToInt32(strs(0))

                xAge = ""

                Dim currentDate As String = DateTime.Today
                Dim current As String() = currentDate.Split("/")

                Dim tototyear As Integer = YearOfBirth

                tototyear = CInt(current(2)) - tototyear


                xAge = tototyear
            End If

            xAgentName = ""
            xAgentCode = ""
            Dim xAgent As String = GetJsonVal(s, "agentDetails")
            ' The agent text is split at its first hyphen into code and name. For "123 - R-K" the
            ' code is "123", and the name has all hyphens removed and becomes "RK".
            If xAgent.Contains("-") Then
                Dim xAgentC As String() = xAgent.Split("-")
                xAgentCode = xAgentC(0)
                xAgentName = xAgent.Replace(xAgentCode, "").Replace("-", "").Trim()
                xAgentCode = xAgentCode.Trim()
            End If


            Dim xAddress As String = GetJsonVal(s, "address").Trim()


            ' This parser does not save to the database. It returns PolicyStatusMessage() built
            ' from the fields just set.
            GetAddress(xAddress)
            Return PolicyStatusMessage()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' This uses the same parsing as DataFullNew but also strips apostrophes. It does not write to
    ''' the database or touch the grid, and returns PolicyStatusMessage().
    ''' </summary>
    Public Shared Function DataFull(responseText As String) As String
        Try
            Dim s As String = responseText
            ' The guard runs before apostrophes are stripped, so a response lacking "policyNumber"
            ' leaves every shared field untouched.
            If s.Contains("policyNumber") = False Then
                Return ""
            End If
            s = s.Replace("'", "")

            Dim xadd As String = NOPU.stringBetWeen(s, """branch"":", """agencyCode"":")
            Dim xCus As String = NOPU.stringBetWeen(s, """person"":", """branchCode"":")
            Dim xAgent As String = NOPU.stringBetWeen(s, """agent"":", """billingInfo"":")

            xPolicyNumber = GetJsonVal(s, "policyNumber")
            xPlanName = GetJsonVal(s, "planName")
            xMode = GetJsonVal(s, "mode")
            xPremium = GetJsonVal(s, "premium")
            xPremium = NetPrem(xPremium)
            xpolicyStatus = GetJsonVal(s, "policyStatus")
            xDOC = GetJsonVal(s, "commenceDate")
            xPlanNo = GetJsonVal(s, "plan")
            xTerm = GetJsonVal(s, "policyTerm")
            xFUP = GetJsonVal(s, "firstUnpaidPremiumDate")
            xSA = GetJsonVal(s, "sumAssured")
            xAge = GetJsonVal(s, "ageAtEntry")
            xPPT = GetJsonVal(s, "premiumPayingTerm")
            xLast = GetJsonVal(s, "dateOfLastPayment")
            xMaturity = GetJsonVal(s, "dateOfMaturity")
            xStatus = GetJsonVal(s, "statusShortDesc")
            xLastPaid = GetJsonVal(s, "lastAccountDate")
            xBranchAdd1 = GetJsonVal(xadd, "address1")
            xBranchAdd2 = GetJsonVal(xadd, "address2")
            xBranchAdd3 = GetJsonVal(xadd, "address3")
            xBranchName = GetJsonVal(xadd, "branchName")
            xBranchCity = GetJsonVal(xadd, "city")
            xBranchCode = GetJsonVal(s, "branchCode")
            xDOB = GetJsonVal(xCus, "birthDate")
            xName = GetJsonVal(xCus, "fullName")
            xSex = GetJsonVal(xCus, "sex")
            xMOB = GetJsonVal(xCus, "profileMobileNo")
            xEmail = GetJsonVal(xCus, "profileEmail")
            xCusAdd1 = GetJsonVal(xCus, "address1")
            xCusAdd2 = GetJsonVal(xCus, "address2")
            xCusAdd3 = GetJsonVal(xCus, "address3")
            xCusPIN = GetJsonVal(xCus, "pin")
            xNomName = ""
            xNomAge = ""
            xNomRel = ""
            If s.Contains("nomineeName") AndAlso s.Contains("nomineeRelation") Then
                xNomAge = GetJsonVal(s, "nomineeAge")
                xNomName = GetJsonVal(s, "nomineeName")
                xNomRel = GetJsonVal(s, "nomineeRelation")
            End If
            xAgentName = GetJsonVal(xAgent, "agentName")
            xAgentCode = GetJsonVal(xAgent, "agencyCode").Trim().Replace("-", "").Replace(" ", "")
            xAgentAdd1 = GetJsonVal(xAgent, "address1")
            xAgentAdd2 = GetJsonVal(xAgent, "address2")
            xAgentAdd3 = GetJsonVal(xAgent, "address3")
            xMode = PortalModeName(xMode)
            xPremium = DropDecimals(xPremium)
            xDOC = REV(xDOC)
            xFUP = REV(xFUP)
            xSA = DropDecimals(xSA)
            xPPT = DropDecimals(xPPT)
            xLast = REV(xLast)
            xLastPaid = REV(xLastPaid)
            xDOB = REV(xDOB)
            xMOB = Pdfpages.CN(xMOB)
            xEmail = Pdfpages.CN(xEmail)
            xSex = Sex(xSex)
            xNomRel = xRelation(xNomRel)
            Try
                xMaturity = Pdfpages.CN(xMaturity)

            Catch ex As Exception

            End Try
            ' Any exception during parsing or conversion is shown in a message box, and "" is
            ' returned instead of the status message.
            Return PolicyStatusMessage()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Return ""

    End Function


End Class
