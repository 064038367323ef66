Imports Perfect_Agent_Plus.Common
Imports Microsoft.Win32

Public Class NewFormMain
    Dim ValidType As String
    Dim OldReg As String
    ''' <summary>
    ''' Launch count taken from registry value C by countingValue; Load reads it afterwards to build
    ''' the trials-left title.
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
    Dim GenRegCode As String = ""
    ''' <summary>
    ''' Maps an empty string to "No" and returns any other value unchanged; with no declared return
    ''' type the result is typed Object.
    ''' </summary>
    Private Function cheknull(ByVal a As String)
        If a = "" Then
            a = "No"
        Else : a = a
        End If
        Return a
    End Function
    ''' <summary>
    ''' Asks the OLE DB provider's "Tables" schema with the restriction array (catalog, schema,
    ''' table name, type), so only the table name filters. Any returned row means the table exists.
    ''' A failure to open the connection propagates to the caller.
    ''' </summary>
    Function DoesTableExist(ByVal tblName As String, ByVal cnnStr As String) As Boolean
        Dim DoesExist As Boolean
        Dim cnn As New OleDb.OleDbConnection(cnnStr)
        cnn.Open()
        Dim dt As DataTable = cnn.GetSchema("Tables", New String() {Nothing, Nothing, tblName, Nothing})
        If dt.Rows.Count = 0 Then
            DoesExist = False
        Else
            DoesExist = True
        End If
        dt.Dispose()
        cnn.Close()
        cnn.Dispose()

        Return DoesExist
    End Function
    ''' <summary>
    ''' True when the agent database opens; NewFormMain2017 asks the same before its trial.
    ''' </summary>
    Friend Shared Function checkDataBase() As Boolean
        Try
            ' Any exception while opening, whatever its cause, yields False; the connection is
            ' closed at once and nothing is read.
            Dim cnn As New OleDb.OleDbConnection(m.strConnAgent)
            cnn.Open()
            cnn.Close()
            cnn.Dispose()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' A database from before NewPerfectClient gets the table, with the columns that DODataSaved
    ''' and SetPass write.
    ''' </summary>
    Private Sub CreateNewTable()
        ' Returning early when the table already exists lets Load call this on every start without
        ' touching existing rows.
        If DoesTableExist("NewPerfectClient", m.strConnAgent) Then
            Exit Sub
        End If
        Dim conn As New OleDb.OleDbConnection(m.strConnAgent)
        conn.Open()
        Dim cmd As New OleDb.OleDbCommand("create table NewPerfectClient (PCCode Text(50), PCName Text(255), PCAdd Text(255), PCSt Text(100), PCMob Text(50), PCPhone Text(50), PCBranch Text(50), PCDivision Text(100), PCLicenseDate Text(50), PCADCode Text(50), PCUserCode Text(100), PCRegCode Text(100), PCMatchCode Text(100), PCDealerCode Text(100), PCPassword Text(100))", conn)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        conn.Close()
        conn.Dispose()
    End Sub
    Private Sub NewFormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The database is checked before any registry access; on failure both buttons are disabled
        ' and loading stops.
        If checkDataBase() = False Then
            Button1.Enabled = False
            Button2.Enabled = False
            MsgBox("Please Check DataBase First.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Dim RegUser As Microsoft.Win32.RegistryKey

        ' Opened writable; the result is Nothing when the key is absent, which is the branch
        ' tested below.
        RegUser = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)

        DateChangeSystemFormate()
        ' Without the key, no table is created and no trial is counted: NewFormMain2017 takes over
        ' and Timer1 hides this form.
        If RegUser Is Nothing Then
            NewFormMain2017.Show()
            Timer1.Start()
            Timer1.Interval = 100
            Exit Sub
        End If
        CreateNewTable()
        ' Presets the two lists by position, so PCStates needs at least 10 items and PCDivision at
        ' least 34, or setting the index throws.
        PCStates.SelectedIndex = 9
        PCDivision.SelectedIndex = 33

        CheckSLMValues()
        ' RealCode holds this machine's match code; ReadFull compares it with the code stored in
        ' the registration row.
        RealCode.Text = GetMatchCode()

        If CheckPerfect() = 1 Then
            ReadFull()
            Exit Sub
        End If

        ' countingValue both increments C and sets CountValue. For example, C = "4" gives
        ' CountValue 5 and the title "Number of Trials Left 16". With C = "20", CountValue is 21,
        ' so the form shows "Trial Expired" and continuing is blocked.
        If countingValue() < 21 Then
            Me.Text = "Number of Trials Left " & 21 - CountValue
        Else
            Me.Text = "Trial Expired"
            Button2.Enabled = False
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Continues on trial: the database is rechecked, then Login is shown and this form is hidden
    ''' via Timer1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If checkDataBase() = False Then
            MsgBox("Please Check DataBase First.", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        Login.lblusercode.Text = GenUserCodetxt
        Login.Show()
        Timer1.Start()
        Timer1.Interval = 100

    End Sub
    Private Sub ShowMe()

        Timer2.Start()
        Timer2.Interval = 100
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Both branches exit the application; only when the name box holds a fixed value is C
        ' first reset to "1", which restarts the trial count. The key is assumed to exist here.
        If PCName.Text = "!@#$%12345" Then
            Dim RegReset As Microsoft.Win32.RegistryKey

            RegReset = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)

            RegReset.SetValue("C", "1")
            RegReset.Close()
            RegReset = Nothing
            Application.Exit()
        Else
            Application.Exit()
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes the timer one-shot, so Hide runs once after the starting handler
        ' has returned.
        Timer1.Stop()
        Me.Hide()
    End Sub
    Private Sub deleteNewPerfectClient()
        Dim cmd As OleDb.OleDbCommand

        ' Clears every row of NewPerfectClient, connecting with m.strConnXLDB rather than the
        ' m.strConnAgent used by the insert.
        Dim conn As New OleDb.OleDbConnection(m.strConnXLDB)
        If conn.State = ConnectionState.Closed Then
            conn.Open()
        End If

        cmd = New OleDb.OleDbCommand("delete from NewPerfectClient", conn)

        cmd.ExecuteNonQuery()
        cmd.Dispose()


        conn.Close()
        conn.Dispose()

    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' One-shot like Timer1: it sets a fixed dialog border and a 582 by 466 size.
        Timer2.Stop()
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.Width = 582
        Me.Height = 466
    End Sub

    Private Sub PCName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PCName.KeyUp
        PCName.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub PCAdd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PCAdd.KeyUp
        PCAdd.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Lets backspace (code 8) and the digits 0 to 9 (codes 48 to 57) through; any other typed key
    ''' is swallowed by setting Handled.
    ''' </summary>
    Private Sub PCMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PCMobile.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digits-and-backspace filter as the mobile box.
    ''' </summary>
    Private Sub PCPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PCPhone.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digits-and-backspace filter; Button1 later requires at least 10 characters here.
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

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Preview validation. This is looser than Button1: the address needs only 3 characters,
        ' and neither the dealer code nor the licence date is checked.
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
        ' The user code depends only on licence date and mobile number, so changing either changes
        ' it and the registration code derived from it.
        PCUserCode.Text = GetUserCode(PCLicenseDate.Text, PCMobile.Text)

        ' The registration code is filled in automatically only when OldRegistration finds the
        ' Win86 flag and oldLcDate matches the entered licence date. Otherwise the box is cleared
        ' and the code must be typed.
        If OldRegistration() = True Then

            If oldLcDate.Text = PCLicenseDate.Text Then
                GenRegCode = GetRegCode(PCUserCode.Text, PCLicenseDate.Text, "A")
                PCRegCode.Text = GenRegCode
            Else
                PCRegCode.Text = ""
            End If
        Else
            PCRegCode.Text = ""
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The licence date is checked before any field, so an out-of-range date stops registration
        ' whatever else is entered.
        If checkDate() = False Then
            MsgBox("License Date Not Valid...", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        If PCName.Text = "" Or PCName.Text.Length < 3 Then
            MsgBox("Please Enter Full Name", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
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
        ' PCUserCode is filled by Button4, so that button must be pressed before registering.
        If PCUserCode.Text = "" Or PCUserCode.Text.Length < 10 Then
            MsgBox("Please Show User Code First", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub

        End If

        ' When a registration row already exists and its stored match code (index 11 of OurCus)
        ' equals this machine's code, registration is refused.
        If CheckPerfect() = 1 Then
            Dim b() As String
            b = OurCus()
            If GetMatchCode() = b(11) Then
                MsgBox("RegCode Not Valid..", MsgBoxStyle.Critical, u.strCompany)
                Exit Sub
            End If
        End If
        GenRegCode = GetRegCode(PCUserCode.Text, PCLicenseDate.Text, "A")
        ' Dashes are stripped from the typed code before comparing, so "AB12-CD34" matches a
        ' generated "AB12CD34". The comparison is exact and case-sensitive.
        If GenRegCode = Replace(PCRegCode.Text, "-", "") Then

            RegCode()

            MsgBox("Registration Successfully...", MsgBoxStyle.Information, m.strCompany)
            Login.lblusercode.Text = GenUserCodetxt
            Login.Show()
            Timer1.Start()
            Timer1.Interval = 100

        Else
            MsgBox("Wrong Registration Code.", MsgBoxStyle.Critical, m.strCompany)
            ' A wrong code also disables trial continuation for the rest of this session.
            Button2.Enabled = False
        End If

    End Sub
    Sub RegCode()
        ' Order matters: old rows go first so the insert leaves a single row. C is set to 20 so
        ' that a later countingValue reads 21 and reports the trial as expired. The Win89 key must
        ' already exist.
        deleteNewPerfectClient()

        Dim RegUser As Microsoft.Win32.RegistryKey
        RegUser = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)
        RegUser.SetValue("C", "20")
        RegUser.Close()
        RegUser = Nothing

        DODataSaved()

    End Sub
    Private Sub DODataSaved()
        Dim cmd As OleDb.OleDbCommand
        Dim conn As OleDb.OleDbConnection
        Dim Code As String = GetMatchCode()

        Dim sqlstring As String = ""
        ' OLE DB uses positional ? placeholders, so the parameter names below are ignored. The
        ' AddWithValue calls must follow this column order exactly. PCPassword is not written.
        sqlstring = "insert into NewPerfectClient (PCCode, PCName, PCAdd, PCSt, PCMob, PCPhone, PCBranch, PCDivision, PCLicenseDate, PCADCode, PCUserCode, PCRegCode, PCMatchCode, PCDealerCode)values("
        sqlstring = sqlstring & "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        conn = New OleDb.OleDbConnection(m.strConnAgent)
        If conn.State = ConnectionState.Closed Then
            conn.Open()

        End If

        cmd = New OleDb.OleDbCommand(sqlstring, conn)
        ' CountCode.Text is "PC1" once ShowData has run; otherwise whatever the control holds is
        ' stored.
        cmd.Parameters.AddWithValue("@PCCode", CountCode.Text)
        cmd.Parameters.AddWithValue("@PCName", PCName.Text)
        cmd.Parameters.AddWithValue("@PCAdd", PCAdd.Text)
        cmd.Parameters.AddWithValue("@PCSt", PCStates.Text)
        cmd.Parameters.AddWithValue("@PCMob", PCMobile.Text)
        cmd.Parameters.AddWithValue("@PCPhone", PCPhone.Text)
        cmd.Parameters.AddWithValue("@PCBranch", PCBranch.Text)
        cmd.Parameters.AddWithValue("@PCDivision", PCDivision.Text)
        cmd.Parameters.AddWithValue("@PCLicenseDate", PCLicenseDate.Text)
        cmd.Parameters.AddWithValue("@PCADCode", PCAgtDoCode.Text)
        cmd.Parameters.AddWithValue("@PCUserCode", PCUserCode.Text)
        cmd.Parameters.AddWithValue("@PCRegCode", PCRegCode.Text)
        ' The match code is recomputed at save time, not taken from RealCode.
        cmd.Parameters.AddWithValue("@PCMatchCode", Code)
        cmd.Parameters.AddWithValue("@PCDealerCode", PCDealer.Text)

        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cmd = Nothing


        conn.Close()
        conn.Dispose()
        conn = Nothing

    End Sub

    Private Function countingValue() As Integer
        Dim RegUser As Microsoft.Win32.RegistryKey

        RegUser = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)
        Dim RegUser2, RegUser1 As Microsoft.Win32.RegistryKey
        ' Creates the key with C = "0" when it is missing, so the read below always finds a value.
        ' The string is converted implicitly to Integer.
        If RegUser Is Nothing Then
            RegUser1 = Registry.CurrentUser.CreateSubKey("Software\SystemBackup\Win89")
            RegUser1.SetValue("C", "0")
            RegUser1.Close()
        End If
        RegUser2 = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)
        CountValue = RegUser2.GetValue("C")
        CountValue = CountValue + 1
        ' C is written back only while the new count is at most 20. It therefore stops at "20",
        ' and every later call returns 21.
        If CountValue <= 20 Then
            RegUser = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)
            RegUser.SetValue("C", CStr(CountValue))
            RegUser.Close()
            RegUser = Nothing
        End If
        Return CountValue
    End Function

    Private Function OldRegistration() As Boolean

        ' This local shadows the String field of the same name. The field OldReg is set as a side
        ' effect.
        Dim ValidType As Boolean = False
        Dim RegUser As Microsoft.Win32.RegistryKey
        Dim RegUser1 As Microsoft.Win32.RegistryKey

        RegUser = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win86", True)
        If RegUser Is Nothing Then
            ValidType = False
        Else
            RegUser1 = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win86", True)
            OldReg = RegUser1.GetValue("U")
            ' True only when the Win86 key exists and its U value is exactly "F".
            If OldReg = "F" Then
                ValidType = True
            End If
            RegUser1.Close()
        End If
        Return ValidType
    End Function
    ''' <summary>
    ''' ShowData loads the stored row into the controls, and getreg recomputes the codes from its
    ''' licence date and mobile number. Access requires, in order, the same machine match code, an
    ''' equal user code, an equal registration code and a current licence date.
    ''' </summary>
    Private Sub ReadFull()
        ShowData()
        getreg()

        If MatCode.Text = RealCode.Text Then
            If UserCode.Text = PCUserCode.Text Then
                If RegCCode.Text = PCRegCode.Text Then
                    If checkDate() = True Then
                        countday()
                        Dim RegUser As Microsoft.Win32.RegistryKey

                        RegUser = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win86", True)

                        ' After a successful check, the Win86 key is removed if present, so
                        ' OldRegistration returns False from then on.
                        If RegUser Is Nothing Then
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
                        Button2.Enabled = False
                    End If

                Else
                    MsgStg.Text = "Registration Code Not Valid..."
                    MsgStg.ForeColor = Color.Red
                    Button2.Enabled = False
                    ' In each failure branch the expired message replaces the code message when
                    ' the date is also out of range.
                    If checkDate() = False Then
                        MsgStg.Text = "Your Software Validity Expired..."
                    End If
                End If
            Else
                MsgStg.Text = "Registration Code Not Valid..."
                MsgStg.ForeColor = Color.Red
                Button2.Enabled = False
                If checkDate() = False Then
                    MsgStg.Text = "Your Software Validity Expired..."
                End If
            End If
        Else
            MsgStg.Text = "Registration Code Not Valid..."
            MsgStg.ForeColor = Color.Red
            Button2.Enabled = False
            If checkDate() = False Then
                MsgStg.Text = "Your Software Validity Expired..."
            End If
        End If

    End Sub
    Private Sub ShowData()

        ' Relies on the OurCus index layout, with at least 13 entries: 0 to 10 are form fields, 11
        ' is the match code and 12 is the dealer code.
        Dim ourcust() As String
        ourcust = OurCus()
        CountCode.Text = "PC1"
        PCName.Text = ourcust(0)
        PCAdd.Text = ourcust(1)
        PCStates.Text = ourcust(2)
        PCMobile.Text = ourcust(3)
        PCPhone.Text = ourcust(4)
        PCBranch.Text = ourcust(5)
        PCDivision.Text = ourcust(6)
        PCLicenseDate.Text = ourcust(7)
        PCAgtDoCode.Text = ourcust(8)
        PCUserCode.Text = ourcust(9)
        PCRegCode.Text = ourcust(10)
        PCDealer.Text = ourcust(12)
        MatCode.Text = ourcust(11)

    End Sub
    Sub getreg()
        ' Uses the same derivation as Button4 and Button1, so stored and recomputed codes agree
        ' only if the date, mobile number and "A" flag are the same.
        UserCode.Text = GetUserCode(PCLicenseDate.Text, PCMobile.Text)
        RegCCode.Text = GetRegCode(UserCode.Text, PCLicenseDate.Text, "A")

    End Sub
    Function checkDate() As Boolean
        Dim StartDate, EndDate, NowDate As String
        Dim boolval As Boolean = False

        StartDate = PCLicenseDate.Text
        ' Keeps the first six characters and adds 1 to the four-digit year at positions 7 to 10,
        ' so year N becomes N+1 with day and month unchanged. The date text is assumed to be at
        ' least 10 characters in that layout. Today() is turned into a string by the current
        ' culture. The result is whatever FromToDate reports for the three strings.
        EndDate = Mid(PCLicenseDate.Text, 1, 6) & Val(Mid(PCLicenseDate.Text, 7, 4) + 1)
        NowDate = Today()
        If FromToDate(StartDate, EndDate, NowDate) = True Then
            boolval = True
        End If

        Return boolval
    End Function
    Sub countday()
        Dim StartDate, EndDate, NowDate As String

        StartDate = datetonum(PCLicenseDate.Text)
        EndDate = datetonum(Mid(PCLicenseDate.Text, 1, 6) & Val(Mid(PCLicenseDate.Text, 7, 4) + 1))
        NowDate = datetonum(Today())
        ' Shows the numeric difference between the datetonum values of the licence-year end and
        ' today in Main.validDay.
        Main.validDay.Text = Val(EndDate) - Val(NowDate)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim mypassword As String
        ' A fixed password gates deleting every registration row. Afterwards CheckPerfect no
        ' longer finds a stored registration.
        mypassword = InputBox("Enter Password", "Perfect Agent Plus")
        If mypassword <> "perfect" Then
            MsgBox("Password Not Valid..", MsgBoxStyle.Critical, u.strCompany)
            Exit Sub
        End If
        deleteNewPerfectClient()
    End Sub

    Private Sub PCName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCName.TextChanged
        ' Button6 is visible only while the name box holds one fixed value, in either of two
        ' casings.
        If PCName.Text = "perfect123" Or PCName.Text = "PERFECT123" Then
            Button6.Visible = True
        Else
            Button6.Visible = False
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim RegUser As Microsoft.Win32.RegistryKey

        RegUser = Registry.CurrentUser.OpenSubKey("Software\SystemBackup\Win89", True)

        If RegUser Is Nothing Then
        Else
            ' Removing Win89 means the next Load takes the missing-key path to NewFormMain2017.
            My.Computer.Registry.CurrentUser.DeleteSubKey("Software\SystemBackup\Win89")
        End If
        Me.Close()
    End Sub

End Class
