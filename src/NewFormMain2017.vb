Imports Perfect_Agent_Plus.Common
Imports System.Data.SQLite
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Management
Imports System.Net
Imports System.IO

Public Class NewFormMain2017
    ''' <summary>
    ''' Not read or written anywhere in this class.
    ''' </summary>
    Dim ValidType As String
    ''' <summary>
    ''' Filled by OldRegistration with the "U" value of the Win86 key; the code only ever compares
    ''' it with "F".
    ''' </summary>
    Dim OldReg As String
    ''' <summary>
    ''' Holds the last result of countingValue, which is the stored "C" count plus one.
    ''' </summary>
    Dim CountValue As Integer
    Dim StopValue As Integer
    Dim readdate As String = "0"
    Dim readusercode As String = ""
    Dim readregcode As String = ""
    Dim str50 As String = ""
    Dim str51 As String = ""
    Dim str52 As String = ""
    Dim str53 As String = ""
    Dim GenUserCodetxt As String = ""
    ''' <summary>
    ''' Last code produced by GetRegCode. Both PCMobile_TextChanged and Button1_Click overwrite it,
    ''' so it reflects whichever of them ran most recently.
    ''' </summary>
    Dim GenRegCode As String = ""

    ''' <summary>
    ''' Maps an empty string to "No" and returns any other text unchanged. In VB, Nothing = "" is
    ''' True, so a Nothing argument also becomes "No". The return type is undeclared, so the caller
    ''' receives an Object.
    ''' </summary>
    Private Function cheknull(ByVal a As String)
        If a = "" Then
            a = "No"
        Else
            a = a
        End If
        Return a
    End Function
    ''' <summary>
    ''' Opens a fresh OLE DB connection on each call and asks for the "Tables" schema filtered by
    ''' table name. The restriction array is catalog, schema, table name and table type, in that
    ''' order. The result is True when at least one row matches.
    ''' </summary>
    Function DoesTableExist(ByVal tblName As String, ByVal cnnStr As String) As Boolean
        Dim cnn As New OleDbConnection(cnnStr)
        cnn.Open()
        Dim schemaTable As DataTable = cnn.GetSchema( _
          "Tables", New String() {Nothing, Nothing, tblName, Nothing})
        If schemaTable.Rows.Count = 0 Then
            DoesTableExist = False
        Else
            DoesTableExist = True
        End If
        schemaTable.Dispose()
        cnn.Close()
        cnn.Dispose()
    End Function

    ''' <summary>
    ''' Reads a value of this form's store, HKCU\Software\SystemBackup\Win2017; Nothing when it
    ''' was never written (Log and the trial count test for that).
    ''' </summary>
    Private Function RD(ByVal key As String) As String
        ' Opens the key read-only. When the key does not exist, the method returns before there is
        ' anything to close.
        Dim store As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win2017")
        If store Is Nothing Then
            Return Nothing
        End If
        ' GetValue yields Nothing for a value name that was never set. UD always writes strings,
        ' so the result comes back as text.
        RD = store.GetValue(key)
        store.Close()
    End Function

    ''' <summary>
    ''' CreateSubKey opens the key if it exists and creates it if not, so the first write on a new
    ''' machine still succeeds. The value is always stored as a string.
    ''' </summary>
    Private Sub UD(ByVal key As String, ByVal value As String)
        Dim store As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SystemBackup\Win2017")
        store.SetValue(key, value)
        store.Close()
    End Sub

    ''' <summary>
    ''' Log runs first and may already show Login and start Timer1 to hide this form. The trial
    ''' counter is updated on every load either way. The stored mobile number is copied into
    ''' PCMobile, which fires PCMobile_TextChanged.
    ''' </summary>
    Private Sub NewFormMain2017_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        RegistrationServerStandIn.Start()
        Log()
        PCMobile.Text = RD("UM")
        Dim tr As String = RD("CM")
        Dim nT As Integer = 0
        ' A value that was never written comes back as Nothing, and Nothing = "" is True. So the
        ' first run stores "1" and counts as trial 1.
        If tr = "" Then
            UD("CM", "1")
            nT = 1
        Else
            ' nT is still 0 here, so this test always passes and every later load increments the
            ' stored count. For example, a stored "5" becomes 6 and is written back. A stored
            ' value that is not numeric makes Convert.ToInt32 throw.
            If nT < 21 Then
                nT = Convert.ToInt32(tr) + 1
                UD("CM", nT)
            End If
        End If
        ' With nT = 6 the title reads "Number of Trials Left 15". Once the stored count has
        ' reached 20, the next load gives nT = 21, shows "Trial Expired" and disables Button8, the
        ' button that leads to Login.
        If nT < 21 Then
            Me.Text = "Number of Trials Left " & 21 - nT
        Else
            Me.Text = "Trial Expired"
            Button8.Enabled = False
        End If
    End Sub
    Private Sub ShowMe()

        Timer2.Start()
        Timer2.Interval = 100
    End Sub

    ''' <summary>
    ''' If PCName holds one fixed text when the form closes, the stored trial count is reset to "0".
    ''' The next load then counts up from 1 again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If PCName.Text = "!@#$%12345" Then
            UD("CM", "0")
        End If
        Application.Exit()
    End Sub

    ''' <summary>
    ''' One-shot timer that stops itself before hiding the form. Every caller shows Login and then
    ''' starts it, so this form leaves the screen shortly after Login appears.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Me.Hide()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Deletes every row of NewPerfectClient through m.strConnXLDB. DODataSaved inserts through
    ''' m.strConnAgent, so the two touch the same table only if both strings point at the same
    ''' database.
    ''' </summary>
    Private Sub deleteNewPerfectClient()
        Dim cn As System.Data.OleDb.OleDbConnection
        Dim cm As System.Data.OleDb.OleDbCommand
        cn = New System.Data.OleDb.OleDbConnection(m.strConnXLDB)

        ' A connection that was just constructed is always Closed, so this branch always opens it.
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        cm = New System.Data.OleDb.OleDbCommand("delete from NewPerfectClient", cn)
        cm.ExecuteNonQuery()
        cm.Dispose()

        cn.Close()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' One-shot timer that switches the form to a fixed dialog border and a 582 by 466 size.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Width = 582
        Me.Height = 466
    End Sub

    Private Sub PCName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PCName.KeyUp
        ' Setting CharacterCasing on each key-up makes the box upper-case whatever is typed from
        ' then on.
        PCName.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub PCAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PCAdd.KeyUp
        PCAdd.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub PCMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PCMobile.KeyPress
        ' Lets through only backspace (code 8) and the digits 0 to 9 (codes 48 to 57). For
        ' example, "a" is code 97, so e.Handled suppresses it.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter. It has no Handles clause, so it runs only if wired
    ''' elsewhere.
    ''' </summary>
    Private Sub PCPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits the dealer code to digits. The click handlers further require at least 10 of them.
    ''' </summary>
    Private Sub PCDealer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PCDealer.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub PCAgtDoCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PCAgtDoCode.KeyUp
        PCAgtDoCode.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Fires on every change, including assignments from code in Load, ShowData and
    ''' DocumentCompleted. Nothing happens until the text reaches 10 characters.
    ''' </summary>
    Private Sub PCMobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCMobile.TextChanged
        If PCMobile.Text = "" Or PCMobile.Text.Length < 10 Then
            Exit Sub
        End If
        Dim pcUC As String = GetUserCodeNew(PCMobile.Text)
        ' A user code shorter than 25 characters from GetUserCodeNew is treated as a failed
        ' lookup. In that case PCUserCode is left unchanged.
        If pcUC.Length < 25 Then
            MsgBox("PC Code Not Found....", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        PCUserCode.Text = pcUC

        ' For an old registration whose stored license date (oldLcDate) equals DOB, the
        ' registration code is generated and filled in directly. Button1_Click regenerates the
        ' same code and compares it, so the prefilled value passes there. In every other case the
        ' code box is cleared for manual entry.
        If OldRegistration() = True Then
            If oldLcDate.Text = DOB.Text Then
                GenRegCode = GetRegCode(PCUserCode.Text, DOB.Text, "A")
                PCRegCode.Text = GenRegCode
            Else
                PCRegCode.Text = ""
            End If
        Else
            PCRegCode.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same checks and request as Button10_Click. It has no Handles clause, so it runs only if
    ''' wired elsewhere.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If PCName.Text = "" Or PCName.Text.Length < 3 Then
            MsgBox("Please Enter Full Name", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCAdd.Text = "" Or PCAdd.Text.Length < 3 Then
            MsgBox("Please Enter Full Address", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCMobile.Text = "" Or PCMobile.Text.Length < 10 Then
            MsgBox("Please Enter 10 digit Mobile No.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCBranch.Text = "" Or PCBranch.Text.Length < 3 Then
            MsgBox("Please Enter Correct Branch Code", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCAgtDoCode.Text = "" Or PCAgtDoCode.Text.Length < 7 Then
            MsgBox("Please Enter Correct Agent Code", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        If PCDivision.Text = "" Or PCDivision.Text.Length < 2 Then
            MsgBox("Please Enter Correct Division", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealer.Text = "" Or PCDealer.Text.Length < 10 Then
            MsgBox("Please Enter Correct Sales ID", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealerPass.Text = "" Or PCDealerPass.Text.Length < 2 Then
            MsgBox("Please Enter Correct Sales Password..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If


        Dim pcUsercode As String
        Dim pcDealCode As String
        Dim pcDealPass As String
        Dim pcSoftType As String
        Dim pcURL As String
        pcUsercode = Replace(Replace(Me.PCUserCode.Text, "-", ""), " ", "")
        pcDealCode = PCDealer.Text
        pcDealPass = PCDealerPass.Text
        pcSoftType = "2"
        pcURL = My.Settings.RegistrationServer & "/androidapp/lib/register.php?type=addmyuserAll&cusdob=" & Uri.EscapeDataString(DOB.Text) & "&name=" & Uri.EscapeDataString(PCName.Text) & "&address=" & Uri.EscapeDataString(PCAdd.Text) & "&emale=" & Uri.EscapeDataString(txtMail.Text) & "&mobile=" & Uri.EscapeDataString(PCMobile.Text) & "&phone=WIN&branch_code=" & Uri.EscapeDataString(PCBranch.Text) & "|" & Uri.EscapeDataString(PCAgtDoCode.Text) & "|" & Uri.EscapeDataString(PCDivision.Text) & "&dealer=" & Uri.EscapeDataString(pcDealCode) & "&ucode=" & Uri.EscapeDataString(pcUsercode) & "&softtype=" & pcSoftType & "&pass=" & Uri.EscapeDataString(pcDealPass) & "&validity=0&location=0A0"
        WebBrowser1.Navigate(pcURL)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Runs the checks in this order: license window, form fields, duplicate machine, and then the
    ''' registration code. The first failure shows a message and stops.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If checkDate() = False Then
            MsgBox("License Date Not Valid...", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCName.Text = "" Or PCName.Text.Length < 3 Then
            MsgBox("Please Enter Full Name", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        ' The address must be at least 10 characters here. The server-registration buttons accept
        ' 3.
        If PCAdd.Text = "" Or PCAdd.Text.Length < 10 Then
            MsgBox("Please Enter Full Address", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCMobile.Text = "" Or PCMobile.Text.Length < 10 Then
            MsgBox("Please Enter 10 digit Mobile No.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCBranch.Text = "" Or PCBranch.Text.Length < 3 Then
            MsgBox("Please Enter Correct Branch Code", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCAgtDoCode.Text = "" Or PCAgtDoCode.Text.Length < 7 Then
            MsgBox("Please Enter Correct Agent Code", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealer.Text = "" Or PCDealer.Text.Length < 10 Then
            MsgBox("Please Enter Correct Dealer Code", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCUserCode.Text = "" Or PCUserCode.Text.Length < 10 Then
            MsgBox("Please Show User Code First", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        ' When CheckPerfect reports 1, the stored record is loaded. Its match code at index 11 is
        ' compared with this machine's GetMatchCode, and a match is rejected.
        If CheckPerfect() = 1 Then
            Dim cus As String() = OurCus()
            If GetMatchCode() = cus(11) Then
                MsgBox("RegCode Not Valid..", MsgBoxStyle.Critical, u.strCompany)
                Exit Sub
            End If
        End If
        GenRegCode = GetRegCode(PCUserCode.Text, DOB.Text, "A")
        ' Dashes are stripped from the typed code before comparing, so "ABCD-EFGH" is compared as
        ' "ABCDEFGH". GetRegCode's output is compared exactly as returned.
        If GenRegCode = Replace(PCRegCode.Text, "-", "") Then

            ' Saves the registration before Login opens. The success message comes after the rows
            ' are written.
            RegCode()

            MsgBox("Registration Successfully...", MsgBoxStyle.Information, m.strCompany)

            Login.lblusercode.Text = GenUserCodetxt
            Login.Show()
            Timer1.Start()
            Timer1.Interval = 100
        Else
            MsgBox("Wrong Registration Code.", MsgBoxStyle.Critical, m.strCompany)
            ' A wrong code also disables Button8, so the user cannot continue to Login from this
            ' form.
            Button8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clears NewPerfectClient first, so the insert in DODataSaved leaves a single current row when
    ''' both connections reach the same table. It then sets the Win89 counter to its cap.
    ''' </summary>
    Sub RegCode()
        deleteNewPerfectClient()

        Dim cuntValue As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SystemBackup\Win89")
        ' countingValue stops writing once the count exceeds 20. Storing "20" puts the counter at
        ' that cap: the next call reads 20, returns 21 and leaves "20" stored.
        cuntValue.SetValue("C", "20")
        cuntValue.Close()
        cuntValue = Nothing

        DODataSaved()
    End Sub
    ''' <summary>
    ''' Inserts the on-screen registration as one NewPerfectClient row. PCCode comes from CountCode,
    ''' PCMatchCode from GetMatchCode, and PCSt and PCPhone are stored empty.
    ''' </summary>
    Private Sub DODataSaved()
        Dim pCode, Usercode, regcode, dealercode As String
        Dim cn As OleDbConnection
        Dim com As OleDbCommand

        Dim Str As String = ""

        Usercode = PCUserCode.Text
        regcode = PCRegCode.Text
        pCode = GetMatchCode()
        dealercode = PCDealer.Text

        Str = "insert into NewPerfectClient (PCCode, PCName, PCAdd, PCSt, PCMob, PCPhone, PCBranch, PCDivision, PCLicenseDate, PCADCode, PCUserCode, PCRegCode, PCMatchCode, PCDealerCode)values(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

        cn = New OleDb.OleDbConnection(m.strConnAgent)

        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        ' OLE DB binds "?" placeholders by position and ignores the parameter names. The
        ' AddWithValue calls below must therefore stay in the same order as the column list.
        com = New OleDbCommand(Str, cn)
        com.Parameters.AddWithValue("@PCCode", CountCode.Text) 'PCCode(0)
        com.Parameters.AddWithValue("@PCName", PCName.Text) 'PCName(1)
        com.Parameters.AddWithValue("@PCAdd", PCAdd.Text) 'PCAdd(2)
        com.Parameters.AddWithValue("@PCSt", "") 'PCState(3)
        com.Parameters.AddWithValue("@PCMob", PCMobile.Text) 'PCMobile(4)
        com.Parameters.AddWithValue("@PCPhone", "") 'Pcphone(5)
        com.Parameters.AddWithValue("@PCBranch", PCBranch.Text) 'PCBranch(6)
        com.Parameters.AddWithValue("@PCDivision", PCDivision.Text) 'PCDivision(7)
        com.Parameters.AddWithValue("@PCLicenseDate", DOB.Text) 'PCDOB(8)
        com.Parameters.AddWithValue("@PCADCode", PCAgtDoCode.Text) 'PCAgtDoCode(9)
        com.Parameters.AddWithValue("@PCUserCode", Usercode) 'PCUserCode(10)
        com.Parameters.AddWithValue("@PCRegCode", regcode) 'PCRegCode(11)
        com.Parameters.AddWithValue("@PCMatchCode", pCode) 'PcMatchCode(12)
        com.Parameters.AddWithValue("@PCDealerCode", dealercode) 'PCDealerCode(13)
        com.ExecuteNonQuery()
        com.Dispose()
        com = Nothing
        cn.Close()
        cn.Dispose()
        cn = Nothing

    End Sub
    ''' <summary>
    ''' Creates the Win89 key with "C" = "0" when it is missing, then reads, increments and returns
    ''' the count. The incremented value is written back only while it is 20 or less. For example, a
    ''' stored "19" returns 20 and stores "20". A stored "20" returns 21, keeps "20", and every
    ''' later call also returns 21.
    ''' </summary>
    Private Function countingValue() As Integer
        Dim cuntValue As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)
        If cuntValue Is Nothing Then
            Dim soft As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SystemBackup\Win89")
            soft.SetValue("C", "0")
            soft.Close()
        End If
        Dim readvalue As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)
        ' The registry holds a string such as "7", which VB converts implicitly into the Integer
        ' field.
        CountValue = readvalue.GetValue("C")
        CountValue = CountValue + 1
        If CountValue <= 20 Then
            Dim WriteValue As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)
            WriteValue.SetValue("C", CStr(CountValue))
            WriteValue.Close()
            WriteValue = Nothing
        End If
        Return CountValue
    End Function

    ''' <summary>
    ''' Returns True only when the Win86 key exists and its "U" value equals "F". A missing "U"
    ''' value reads as Nothing, which does not equal "F".
    ''' </summary>
    Private Function OldRegistration() As Boolean
        OldRegistration = False
        Dim WriteValue As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win86", True)
        If WriteValue Is Nothing Then
            OldRegistration = False
        Else
            Dim readvalue As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win86", True)
            OldReg = readvalue.GetValue("U")
            If OldReg = "F" Then
                OldRegistration = True
            End If
            readvalue.Close()
        End If
    End Function

    ''' <summary>
    ''' Reloads the stored record, recomputes the codes, and then checks in turn: the match code,
    ''' the user code, the registration code and the license date. When all pass, it sets the
    ''' remaining days, removes the Win86 key (so OldRegistration returns False afterwards) and
    ''' opens Login.
    ''' </summary>
    Private Sub ReadFull()
        ShowData()
        getreg()
        If MatCode.Text = RealCode.Text Then
            If UserCode.Text = PCUserCode.Text Then
                If RegCCode.Text = PCRegCode.Text Then
                    If checkDate() = True Then
                        countday()
                        Dim regKey As RegistryKey
                        regKey = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win86", True)
                        If regKey Is Nothing Then
                        Else
                            My.Computer.Registry.CurrentUser.DeleteSubKey("Software\SystemBackup\Win86")
                        End If
                        Login.lblusercode.Text = GenUserCodetxt
                        Login.Show()
                        Timer1.Start()
                        Timer1.Interval = 100
                    Else
                        MsgStg.Text = "Your Software Validity Expired."
                        MsgStg.ForeColor = Color.Red
                        Button8.Enabled = False
                    End If
                Else
                    ' Each mismatch branch shows the same red "not valid" text. If the license
                    ' window has also passed, that text is replaced by the expiry message while
                    ' the red colour is kept.
                    MsgStg.Text = "Registration Code Not Valid..."
                    MsgStg.ForeColor = Color.Red
                    Button8.Enabled = False
                    If checkDate() = False Then
                        MsgStg.Text = "Your Software Validity Expired..."
                    End If
                End If
            Else
                MsgStg.Text = "Registration Code Not Valid..."
                MsgStg.ForeColor = Color.Red
                Button8.Enabled = False
                If checkDate() = False Then
                    MsgStg.Text = "Your Software Validity Expired..."
                End If
            End If
        Else
            MsgStg.Text = "Registration Code Not Valid..."
            MsgStg.ForeColor = Color.Red
            Button8.Enabled = False
            If checkDate() = False Then
                MsgStg.Text = "Your Software Validity Expired..."
            End If
        End If
    End Sub

    ''' <summary>
    ''' The indexes match the DODataSaved column list shifted down by one: cus(0) is PCName, cus(10)
    ''' is PCRegCode, cus(11) is PCMatchCode and cus(12) is PCDealerCode. Button1_Click reads the
    ''' match code from the same index 11.
    ''' </summary>
    Private Sub ShowData()
        Dim cus As String() = OurCus()
        CountCode.Text = "PC1"
        PCName.Text = cus(0)
        PCAdd.Text = cus(1)
        ' Assigning PCMobile fires PCMobile_TextChanged. That handler may overwrite PCUserCode and
        ' PCRegCode, but the next two lines set them from the stored record again.
        PCMobile.Text = cus(3)
        PCBranch.Text = cus(5)
        PCDivision.Text = cus(6)
        DOB.Text = cus(7)
        PCAgtDoCode.Text = cus(8)
        PCUserCode.Text = cus(9)
        PCRegCode.Text = cus(10)
        PCDealer.Text = cus(12)
        MatCode.Text = cus(11)
    End Sub

    Public Sub getreg()
        ' The user code is derived from license date and mobile through GetUserCode, not from
        ' GetUserCodeNew as in PCMobile_TextChanged. The registration code is then derived from
        ' that user code with the same "A" argument as everywhere else.
        UserCode.Text = GetUserCode(DOB.Text, PCMobile.Text)
        RegCCode.Text = GetRegCode(UserCode.Text, DOB.Text, "A")

    End Sub

    ''' <summary>
    ''' Treats DOB as a day/month/year text with a four-digit year starting at character 7. The end
    ''' date keeps the first six characters and adds 1 to the year, giving a window of one calendar
    ''' year. FromToDate decides whether today's text falls inside it. The result stays False unless
    ''' FromToDate returns True.
    ''' </summary>
    Public Function checkDate() As Boolean
        checkDate = False
        Dim a, b, c As String
        a = DOB.Text
        ' Mid returns the year as text, and adding 1 converts it to a number. Val then turns that
        ' sum back into a number that is appended to the prefix.
        b = Mid(DOB.Text, 1, 6) & Val(Mid(DOB.Text, 7, 4) + 1)
        c = Today
        If FromToDate(a, b, c) = True Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Uses the same one-year end date as checkDate. main.validDay receives the number for that end
    ''' date minus the number for today, both as produced by datetonum.
    ''' </summary>
    Public Sub countday()
        Dim a, b As String
        Dim tDay As String
        a = datetonum(DOB.Text)
        b = datetonum(Mid(DOB.Text, 1, 6) & Val(Mid(DOB.Text, 7, 4) + 1))
        tDay = datetonum(Today)
        main.validDay.Text = Val(b) - Val(tDay)

    End Sub

    ''' <summary>
    ''' Deletes all NewPerfectClient rows only when the text typed into the InputBox matches the
    ''' fixed value checked below. Cancelling the box returns an empty string, which fails the
    ''' check.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim strp As String = InputBox("Enter Password", "Perfect Agent Plus", "")
        If strp <> "perfect" Then
            MsgBox("Password Not Valid..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        deleteNewPerfectClient()
    End Sub

    Private Sub PCLicenseDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DOB.ValueChanged

    End Sub

    ''' <summary>
    ''' Same request as Button9_Click. It has no Handles clause, so it runs only if wired elsewhere.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears the shown license date first, so an old value does not remain if the reply
        ' carries none.
        PCLicenseDate.Text = ""
        If PCMobile.Text = "" Or PCMobile.Text.Length < 10 Then
            MsgBox("Please Enter 10 digit Mobile No.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealer.Text = "" Or PCDealer.Text.Length < 10 Then
            MsgBox("Please Enter Correct Sales ID", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealerPass.Text = "" Or PCDealerPass.Text.Length < 2 Then
            MsgBox("Please Enter Correct Sales Password..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        Dim pcUsercode As String
        Dim pcDealCode As String
        Dim pcDealPass As String
        Dim pcSoftType As String
        Dim pcURL As String
        pcUsercode = Replace(Replace(Me.PCUserCode.Text, "-", ""), " ", "")
        pcDealCode = PCDealer.Text
        pcDealPass = PCDealerPass.Text
        pcSoftType = "2"
        ' Asks the registration server for the date stored against this dealer and cleaned user
        ' code. The reply is handled in WebBrowser1_DocumentCompleted.
        pcURL = My.Settings.RegistrationServer & "/androidapp/lib/register.php?type=addmyuserAllDate&dealer=" & Uri.EscapeDataString(pcDealCode) & "&ucode=" & Uri.EscapeDataString(pcUsercode) & "&softtype=" & pcSoftType & "&pass=" & Uri.EscapeDataString(pcDealPass)
        ' PictureBox4 stays visible until DocumentCompleted hides it, whatever the page holds.
        PictureBox4.Visible = True
        WebBrowser1.Navigate(pcURL)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Serves both request kinds sent from this form. Only a page containing the date phrase is
    ''' parsed, and the values are read from elements by id.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If WebBrowser1.DocumentText.Contains("Your Registration Date is") Then
            Dim sdate As String = WebBrowser1.Document.GetElementById("SD").GetAttribute("innerText")
            Dim sMobile As String = WebBrowser1.Document.GetElementById("UM").GetAttribute("innerText")
            Dim sName As String = WebBrowser1.Document.GetElementById("UN").GetAttribute("innerText")
            Dim sAdd As String = WebBrowser1.Document.GetElementById("UA").GetAttribute("innerText")
            Dim SMl As String = WebBrowser1.Document.GetElementById("UML").GetAttribute("innerText")
            Dim sBranch As String = WebBrowser1.Document.GetElementById("UBR").GetAttribute("innerText")
            Dim sAg As String = WebBrowser1.Document.GetElementById("UAG").GetAttribute("innerText")
            Dim SDv As String = WebBrowser1.Document.GetElementById("UDV").GetAttribute("innerText")
            ' SD and UM are kept in the store. On the next start, Load puts UM into PCMobile, and
            ' Log counts days from SD.
            UD("SD", sdate)
            UD("UM", sMobile)
            PCLicenseDate.Text = sdate
            ' Setting the mobile here fires PCMobile_TextChanged, which looks up the user code for
            ' the returned number.
            PCMobile.Text = sMobile
            PCName.Text = sName
            PCAdd.Text = sAdd
            txtMail.Text = SMl
            PCAgtDoCode.Text = sAg
            PCBranch.Text = sBranch
            PCDivision.Text = SDv
        End If
        PictureBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Counts the days from the stored SD date to today and shows Login directly when 365 days have
    ''' not yet passed. Convert.ToDateTime on Nothing gives the minimum date, so an SD that was
    ''' never written produces a huge day count and an early exit. SD text that fails to parse is
    ''' caught and leaves dayd at 0.
    ''' </summary>
    Private Sub Log()
        Dim dayd As Integer = 0
        Try
            Dim dat1 As Date = Convert.ToDateTime(RD("SD"))
            Dim dat2 As Date = Convert.ToDateTime(Today)

            Dim dateDiff As TimeSpan = dat2.Subtract(dat1)
            ' A start date in the future leaves dayd at 0, because only non-negative differences
            ' are kept.
            If Convert.ToInt32(dateDiff.Days) >= 0 Then
                dayd = Convert.ToInt32(dateDiff.Days)
            End If
        Catch ex As Exception

        End Try

        If dayd < 0 Then
            Exit Sub
        End If

        If dayd > 365 Then
            Exit Sub
        End If
        ' Warns during the last 14 days of the year. For example, 355 days gives "Your Software
        ' Will Expire in 10 Days."
        If 365 - dayd < 15 Then
            Login.Label8.Visible = True
            Login.Label8.Text = ("Your Software Will Expire in " & (365 - dayd) & " Days.")
        End If

        Login.lblusercode.Text = GenUserCodetxt
        Login.Show()
        Timer1.Start()
        ' Uses a shorter delay than the other callers, so the form hides almost as soon as Login
        ' shows at startup.
        Timer1.Interval = 10
    End Sub

    ''' <summary>
    ''' Reads the server page line by line. For each line holding the TDSPCP marker, it shows
    ''' today's date as a yyyyMMdd number alongside the count that follows the marker.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Try
            Dim reader As New System.IO.StreamReader(System.Net.WebRequest.Create(My.Settings.RegistrationServer & "/androidapp/?PCP=10000").GetResponse().GetResponseStream())
            Dim shpCnt As Integer
            Dim line As String = ""
            ' ReadLine returns Nothing at the end of the stream. The TypeOf test is False for
            ' Nothing, so that last pass does nothing, and the loop condition then ends the loop.
            Do Until line Is Nothing
                line = reader.ReadLine
                If TypeOf line Is String Then
                    If line.Contains("TDSPCP") Then
                        Dim tDate As String = Today
                        ' Cuts day, month and year out of Today's text by position, assuming a
                        ' two-digit day, two-digit month and four-digit year.
                        Dim tD As String = tDate.Substring(0, 2)
                        Dim tM As String = tDate.Substring(3, 2)
                        Dim tY As String = tDate.Substring(6, 4)
                        Dim gDate As Integer
                        Try
                            gDate = Convert.ToInt32(tY & tM & tD)
                            ' Text after the marker that is not a whole number throws, is caught,
                            ' and shows no message. Only WebException is caught by the outer
                            ' block.
                            shpCnt = Convert.ToInt32(line.Replace("TDSPCP", ""))
                            MsgBox(gDate & "     " & shpCnt)
                        Catch ex As Exception

                        End Try


                    End If
                End If
            Loop
        Catch ex As WebException
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Validates the form and then sends the full registration to the server as one GET request.
    ''' The reply is handled in WebBrowser1_DocumentCompleted.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewReg.Click

        If PCName.Text = "" Or PCName.Text.Length < 3 Then
            MsgBox("Please Enter Full Name", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCAdd.Text = "" Or PCAdd.Text.Length < 3 Then
            MsgBox("Please Enter Full Address", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCMobile.Text = "" Or PCMobile.Text.Length < 10 Then
            MsgBox("Please Enter 10 digit Mobile No.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCBranch.Text = "" Or PCBranch.Text.Length < 3 Then
            MsgBox("Please Enter Correct Branch Code", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCAgtDoCode.Text = "" Or PCAgtDoCode.Text.Length < 7 Then
            MsgBox("Please Enter Correct Agent Code", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        If PCDivision.Text = "" Or PCDivision.Text.Length < 2 Then
            MsgBox("Please Enter Correct Division", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealer.Text = "" Or PCDealer.Text.Length < 10 Then
            MsgBox("Please Enter Correct Sales ID", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealerPass.Text = "" Or PCDealerPass.Text.Length < 2 Then
            MsgBox("Please Enter Correct Sales Password..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If


        Dim pcUsercode As String
        Dim pcDealCode As String
        Dim pcDealPass As String
        Dim pcSoftType As String
        Dim pcURL As String
        ' Dashes and spaces are removed, so the server receives the bare user code.
        pcUsercode = Replace(Replace(Me.PCUserCode.Text, "-", ""), " ", "")
        pcDealCode = PCDealer.Text
        pcDealPass = PCDealerPass.Text
        pcSoftType = "2"
        ' Each value is escaped on its own. Branch, agent code and division travel in one
        ' branch_code parameter separated by plain "|" characters.
        pcURL = My.Settings.RegistrationServer & "/androidapp/lib/register.php?type=addmyuserAll&cusdob=" & Uri.EscapeDataString(DOB.Text) & "&name=" & Uri.EscapeDataString(PCName.Text) & "&address=" & Uri.EscapeDataString(PCAdd.Text) & "&emale=" & Uri.EscapeDataString(txtMail.Text) & "&mobile=" & Uri.EscapeDataString(PCMobile.Text) & "&phone=WIN&branch_code=" & Uri.EscapeDataString(PCBranch.Text) & "|" & Uri.EscapeDataString(PCAgtDoCode.Text) & "|" & Uri.EscapeDataString(PCDivision.Text) & "&dealer=" & Uri.EscapeDataString(pcDealCode) & "&ucode=" & Uri.EscapeDataString(pcUsercode) & "&softtype=" & pcSoftType & "&pass=" & Uri.EscapeDataString(pcDealPass) & "&validity=0&location=0A0"
        WebBrowser1.Navigate(pcURL)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Fetches the registration date stored for this dealer and user code. The reply fills the form
    ''' fields and the store through DocumentCompleted.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        PCLicenseDate.Text = ""
        If PCMobile.Text = "" Or PCMobile.Text.Length < 10 Then
            MsgBox("Please Enter 10 digit Mobile No.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealer.Text = "" Or PCDealer.Text.Length < 10 Then
            MsgBox("Please Enter Correct Sales ID", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCDealerPass.Text = "" Or PCDealerPass.Text.Length < 2 Then
            MsgBox("Please Enter Correct Sales Password..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If

        Dim pcUsercode As String
        Dim pcDealCode As String
        Dim pcDealPass As String
        Dim pcSoftType As String
        Dim pcURL As String
        pcUsercode = Replace(Replace(Me.PCUserCode.Text, "-", ""), " ", "")
        pcDealCode = PCDealer.Text
        pcDealPass = PCDealerPass.Text
        pcSoftType = "2"
        pcURL = My.Settings.RegistrationServer & "/androidapp/lib/register.php?type=addmyuserAllDate&dealer=" & Uri.EscapeDataString(pcDealCode) & "&ucode=" & Uri.EscapeDataString(pcUsercode) & "&softtype=" & pcSoftType & "&pass=" & Uri.EscapeDataString(pcDealPass)
        PictureBox4.Visible = True
        WebBrowser1.Navigate(pcURL)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Continues to Login only when NewFormMain.checkDataBase succeeds. The button is disabled
    ''' after the trial expires, after a wrong code, or after a failed ReadFull.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        If Not NewFormMain.checkDataBase() Then
            MsgBox("Please Check DataBase First.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Login.lblusercode.Text = GenUserCodetxt
        Login.Show()
        Timer1.Start()
        Timer1.Interval = 100
    End Sub

End Class
