' Validates the policy master form and writes it to the PolicyMaster table through OLE DB. If no
' row has the policy number it inserts one; otherwise it updates the existing row. The Save
' handler checks fields in a fixed order: customer, policy number, commencement date, birth date,
' plan figures, premium mode and first unpaid premium. Most failures show a message, focus the
' control and exit. Birth-date and FUP failures set flags, so the nested checks unwind first and
' some of their messages appear only at the end. Before writing it fills defaults, zero-pads day
' and month texts, and maps the two-digit status through NewStatusCode into DownloadType4.
Imports System.Data.OleDb

Partial Public Class POLICY_MASTER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save: validation, one lookup by policy number that picks insert or update,
    ''' the write, then a form reset. Nothing is written unless every check passes and the status,
    ''' mode and total modal premium are filled.
    ''' </summary>
    Private Sub btnSAVE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSAVE.Click


        ' Set when the FUP is before the commencement month or does not fall on a premium due
        ' month for the chosen mode; it blocks the save, and "FUP incorrect" is shown after the
        ' nested checks unwind.
        Dim fupdev As Boolean = False
        ' Set only by the DOB year range check; it blocks the save, and its message is shown at
        ' the end of the method.
        Dim dobError As Boolean = False
        ' Set when a DOB or FUP part is rejected after its message has already been shown; it
        ' keeps the save from running without exiting at once.
        Dim redo As Boolean = False
        ' Refresh only repaints the grid; it does not reload the grid's data.
        DGV_Pol.Refresh()

        Dim stcode As String = ""
        ' A blank deferment period becomes "0", so a blank field still passes the later numeric
        ' check and saves as a number.
        If txtDefPeriod.Text = "" Then
            txtDefPeriod.Text = 0
        End If

        If txtPMCustomerName.Text = "" Then
            MsgBox("Customer Name Blank", vbInformation, u.strCompany)
            txtPMCustomerName.Focus()
            Exit Sub
        End If
        If txtPMCustomerCode.Text = "" Then
            MsgBox("Customer code Blank. First pl. build the customer master.", vbInformation, u.strCompany)
            txtPMCustomerCode.Focus()
            ' With no customer code the save is abandoned, but first a flag is set and the
            ' btnBCM_Click handler is called with the same sender and event arguments.
            u.InvokedfromPolMaster = True
            Call btnBCM_Click(sender, e)
            Exit Sub
        End If
        If txtPolicyNumber.Text = "" Then
            MsgBox("Policy Number Blank", vbInformation, u.strCompany)
            txtPolicyNumber.Focus()
            Exit Sub
        End If
        ' Day, month and year of commencement are each checked in turn. Non-numeric text,
        ' including blank, exits with "Invalid data". Numeric text goes through editDD or editMM,
        ' and errorbit being True right after that call counts as a rejection.
        If IsNumeric(txtDOCdd.Text) Then
            Call editDD(CInt(txtDOCdd.Text))
            If errorbit = True Then
                txtDOCdd.Focus()
                MsgBox("DD of Commencement incorrect", vbInformation, u.strCompany)
                Exit Sub
            End If
        Else
            MsgBox("Invalid data", vbInformation, u.strCompany)
            txtDOCdd.Focus()
            Exit Sub
        End If
        If IsNumeric(txtDOCmm.Text) Then

            Call editMM(CInt(txtDOCmm.Text))
            If errorbit = True Then
                txtDOCmm.Focus()
                MsgBox("MM of commencement incorrect", vbInformation, u.strCompany)
                Exit Sub
            End If
        Else
            MsgBox("Invalid data", vbInformation, u.strCompany)
            txtDOCmm.Focus()
            Exit Sub
        End If
        If IsNumeric(txtDOCyyyy.Text) Then
            Dim currY As Double = CDbl(txtDOCyyyy.Text)
            Dim currN = Now
            ' The commencement year must lie from 1956 to the current calendar year. For example,
            ' 1955 or next year's number is rejected, while the current year passes.
            If CDbl(txtDOCyyyy.Text) < 1956 Or currY > currN.Year Or Not IsNumeric(txtDOCyyyy.Text) Then
                txtDOCyyyy.Focus()
                MsgBox("YYYY of DOC incorrect", vbInformation, u.strCompany)
                Exit Sub
            End If
        Else
            MsgBox("Invalid data", vbInformation, u.strCompany)
            txtDOCyyyy.Focus()
            Exit Sub
        End If
        'DOB controls............

        If IsNumeric(txtDOBdd.Text) Then
            ' A DOB day of exactly "00" means no birth date is given. Month and year are then
            ' forced to "00" and "0000" and not checked. The test is on text, so "0" still goes
            ' through editDD.
            If txtDOBdd.Text <> "00" Then
                Call editDD(CInt(txtDOBdd.Text))
                ' DOB errors here do not exit. They set redo, so the code below skips everything,
                ' and no further message appears for this case.
                If errorbit = True Then
                    txtDOBdd.Focus()
                    MsgBox("DD of DOB incorrect", vbInformation, u.strCompany)
                    redo = True
                Else
                    If IsNumeric(txtDOBmm.Text) Then

                        Call editMM(CInt(txtDOBmm.Text))
                        If errorbit = True Then
                            txtDOBmm.Focus()
                            MsgBox("MM of DOB incorrect", vbInformation, u.strCompany)
                            redo = True
                        Else
                            If IsNumeric(txtDOByyyy.Text) Then
                                Dim curyyy As Double = CDbl(txtDOByyyy.Text)
                                Dim currN = Now
                                ' The DOB year range is 1930 to the current year. For example,
                                ' 1925 sets dobError, the save is skipped, and "YYYY of DOB
                                ' incorrect" is shown at the end.
                                dobError = CDbl(txtDOByyyy.Text) < 1930 Or curyyy > currN.Year Or Not IsNumeric(txtDOByyyy.Text)
                            Else
                                MsgBox("Invalid data", vbInformation, u.strCompany)
                                txtDOByyyy.Focus()
                                redo = True
                            End If
                        End If
                    Else
                        MsgBox("Invalid data", vbInformation, u.strCompany)
                        txtDOBmm.Focus()
                        redo = True
                    End If
                End If
            Else
                txtDOBmm.Text = "00"
                txtDOByyyy.Text = "0000"

            End If

            ' The save goes ahead only with no DOB year error and no rejected DOB part. Otherwise
            ' control drops to the deferred messages at the end.
            If dobError = False Then
                If redo = False Then
                    If redo = False Then
                        If redo = False Then
                            If redo = False Then
                                ' Plan code, sum assured, policy term and premium term are checked
                                ' in that order. The first failure exits. A non-numeric deferment
                                ' period is quietly reset to "0" instead of rejected.
                                If txtPlanCode.Text = "" Then
                                    MsgBox("Plan Code Blank", vbInformation, u.strCompany)
                                    txtPlanCode.Focus()
                                    Exit Sub
                                ElseIf IsNumeric(txtSA.Text) = False Then
                                    MsgBox("Sum Assured Incorrect", vbInformation, u.strCompany)
                                    txtSA.Focus()
                                    Exit Sub
                                ElseIf IsNumeric(txtPolTerm.Text) = False Then
                                    MsgBox("Policy Term Incorrect", vbInformation, u.strCompany)
                                    txtPolTerm.Focus()
                                    Exit Sub
                                ElseIf IsNumeric(txtPrmTerm.Text) = True Then
                                    If IsNumeric(txtDefPeriod.Text) = False Then
                                        txtDefPeriod.Text = "0"
                                    End If
                                Else

                                    MsgBox("Premium Payment Term is incorect", vbInformation, u.strCompany)
                                    txtPrmTerm.Focus()
                                    Exit Sub
                                End If
                                ' modex holds the months between premium dues: 12 Yearly, 6 Half
                                ' Yearly, 3 Quarterly, 0 Single. Any other text, including blank,
                                ' gets 1, so a blank mode passes here and is only caught later by
                                ' the "Mode Blank" check.
                                If ComboMode.Text = "Yearly" Then
                                    modex = 12
                                ElseIf ComboMode.Text = "Half Yearly" Then
                                    modex = 6
                                ElseIf ComboMode.Text = "Quarterly" Then
                                    modex = 3
                                ElseIf ComboMode.Text <> "Single" Then
                                    modex = 1
                                Else
                                    modex = 0
                                End If
                                ' A Single premium policy has no following premium. Its FUP is
                                ' stored as "00" and "0000", the FUP checks are skipped, and
                                ' fupdev stays False.
                                If ComboMode.Text = "Single" Then
                                    txtFUPyyyy.Text = "0000"
                                    txtFUPMM.Text = "00"
                                Else


                                    ' The FUP month must be numeric and pass editMM. A non-numeric
                                    ' month or year exits, while a rejected month only sets redo.
                                    If IsNumeric(txtFUPMM.Text) Then

                                        Call editMM(CInt(txtFUPMM.Text))
                                        If errorbit = True Then
                                            txtFUPMM.Focus()
                                            MsgBox("MM of fup incorrect", vbInformation, u.strCompany)

                                            ' No exit here. Control reaches the fupdev and redo
                                            ' checks below, and redo stops the save after this
                                            ' message.
                                            redo = True
                                        Else
                                            If Not IsNumeric(txtFUPyyyy.Text) Then
                                                MsgBox("Invalid data", vbInformation, u.strCompany)
                                                txtFUPyyyy.Focus()
                                                redo = True
                                                Exit Sub
                                            Else
                                                ' The FUP year must be at least 1956 and not earlier
                                                ' than the commencement year. It is compared as text
                                                ' against the DOC year, which orders four-digit
                                                ' years the same way numbers do.
                                                If Not (CDbl(txtFUPyyyy.Text) < 1956 Or txtFUPyyyy.Text < txtDOCyyyy.Text Or Not IsNumeric(txtDOCyyyy.Text)) Then
                                                    ' workCounter counts the months from commencement to
                                                    ' FUP. For example, DOC 03/2015 and FUP 09/2016 give
                                                    ' (2016*12+9) - (2015*12+3) = 24201 - 24183 = 18.
                                                    workCounter = (Val(txtFUPyyyy.Text) * 12) + (Val(txtFUPMM.Text)) - ((Val(txtDOCyyyy.Text) * 12) + (Val(txtDOCmm.Text)))
                                                    If modex <> 0 Then
                                                        ' FUP is off schedule if it is before commencement
                                                        ' or the month count is not a multiple of the mode.
                                                        ' With 18 months, Quarterly (18 Mod 3 = 0) and Half
                                                        ' Yearly pass, but Yearly (18 Mod 12 = 6) sets
                                                        ' fupdev. Monthly (modex 1) only fails on a negative
                                                        ' count.
                                                        fupdev = workCounter < 0 Or workCounter Mod modex > 0
                                                    End If
                                                Else
                                                    txtFUPyyyy.Focus()
                                                    MsgBox("YYYY of FUP incorrect", vbInformation, u.strCompany)
                                                    redo = True
                                                    Exit Sub
                                                End If
                                            End If
                                        End If
                                    Else
                                        MsgBox("Invalid data", vbInformation, u.strCompany)
                                        txtFUPMM.Focus()
                                        redo = True
                                        Exit Sub
                                    End If
                                End If 'if single

                                ' An off-schedule FUP or a rejected FUP part skips everything
                                ' below. For fupdev, the message is shown after the nesting ends.
                                If fupdev = False Then
                                    If redo = False Then
                                        If redo = False Then
                                            If redo = False Then
                                                If redo = False Then
                                                    If ComboMode.Text = "" Then
                                                        MsgBox("Mode Blank", vbInformation, u.strCompany)
                                                        ComboMode.Focus()
                                                        Exit Sub
                                                    ElseIf txtTotalModalPremium.Text <> "" Then

                                                        ' Blank optional fields get placeholder text before
                                                        ' the write, so the stored record holds these
                                                        ' defaults rather than empty strings.
                                                        If txtNominee.Text = "" Then txtNominee.Text = "No Nominee"
                                                        If txtNomineeRelationship.Text = "" Then txtNomineeRelationship.Text = "None"
                                                        If ComboCompany.Text = "" Then ComboCompany.Text = "LIC"

                                                        ' A blank agency code only moves focus; the save
                                                        ' still continues and writes the blank value.
                                                        If ComboAgencyCode.Text = "" Then ComboAgencyCode.Focus()

                                                        If txtAppointeeName.Text = "" Then txtAppointeeName.Text = "No Appointee"


                                                        If ComboBRANCHCODE.Text = "" Then ComboBRANCHCODE.Text = ""
                                                        If ComboStatusCode.Text <> "" Then
                                                            stcode = ComboStatusCode.Text
                                                            ' The status is expected to begin with its two-digit
                                                            ' code, which is what gets stored. Substring throws
                                                            ' if the chosen text is shorter than two characters.
                                                            stcode = stcode.Substring(0, 2)
                                                            If txtMinorsName.Text = "" Then txtMinorsName.Text = "No Minor LA"
                                                            If ComboAgeProof.Text = "" Then ComboAgeProof.Text = ""
                                                            ' A blank age proof is stored as "School Cert.".
                                                            If ComboAgeProof.Text = "" Then ComboAgeProof.Text = "School Cert."

                                                            ' The lookup by policy number decides between insert
                                                            ' and update. Its connection and reader stay open
                                                            ' through the write, which uses its own connection
                                                            ' xc, and close only after the branch.
                                                            Dim cn = New OleDbConnection(u.strConnAgent)
                                                            Dim sq As String
                                                            sq = "select * from PolicyMaster where PMpolicyNumber = ?"
                                                            Dim cm As New OleDbCommand(sq, cn)
                                                            ' OLE DB binds this by position to the single ? in
                                                            ' the query; the parameter name is not used for
                                                            ' matching.
                                                            cm.Parameters.AddWithValue("@PMpolicyNumber", txtPolicyNumber.Text)
                                                            cn.Open()
                                                            Dim rd As OleDbDataReader = cm.ExecuteReader
                                                            rd.Read()
                                                            ' Single-digit day and month texts are padded before
                                                            ' writing. For example, day "5" is stored as "05".
                                                            ' The padded text also stays in the form until it is
                                                            ' cleared.
                                                            If txtDOCdd.Text.Length < 2 Then txtDOCdd.Text = "0" & txtDOCdd.Text
                                                            If txtDOCmm.Text.Length < 2 Then txtDOCmm.Text = "0" & txtDOCmm.Text
                                                            If txtDOBdd.Text.Length < 2 Then txtDOBdd.Text = "0" & txtDOBdd.Text
                                                            If txtDOBmm.Text.Length < 2 Then txtDOBmm.Text = "0" & txtDOBmm.Text
                                                            If txtVDdd.Text.Length < 2 Then txtVDdd.Text = "0" & txtVDdd.Text
                                                            If txtVDmm.Text.Length < 2 Then txtVDmm.Text = "0" & txtVDmm.Text


                                                            ' HasRows reflects whether the lookup found any row
                                                            ' with this policy number. No row means a fresh
                                                            ' insert; otherwise the update branch rewrites the
                                                            ' stored policy.
                                                            If rd.HasRows = False Then
                                                                sq = "insert into policymaster(PMcustomername, PMcustomercode," & _
                                                               "PMCompanyName, PMUliporNot, PMpolicynumber, PMpolicytype," & _
                                                               "PMdocdd, pmdocMM, pmdocYYYY,PMdobDD, PMdobMM, PMdobYYYY," & _
                                                               "PMplanName, PMplanCode,PMSumAssured, PMPolicyTerm, PMPremiumTerm," & _
                                                               "PMDefermentPeriod, PMmode, PMtotalmodalpremium, PMbasicmodalpremium, PMageproof," & _
                                                               "PMnominee, PMnomineeRelationship, PMfupMM, PMfupYYYY, PMvdDD, PMvdMM, PMvdYYYY," & _
                                                               "PMAgencyCode, PMBranchCode, PMStatusCode, DownloadType4, PMAppointee, PMMinorLAname, PMDevOfficerCode)values("
                                                                ' OLE DB binds each ? by position and ignores the
                                                                ' parameter names, so the 33 AddWithValue calls
                                                                ' below must follow the column order exactly.
                                                                ' PMUliporNot and PMpolicytype are written as '' and
                                                                ' PMbasicmodalpremium as 0 in the SQL itself, so
                                                                ' those three columns take no parameter.
                                                                sq = sq & "?,?,?,'',?,'',"
                                                                sq = sq & "?,?,?,?,?,?,"
                                                                sq = sq & "?,?,?,?,?,"
                                                                sq = sq & "?,?,?,0,?,"
                                                                sq = sq & "?,?,?,?,?,?,?,"
                                                                sq = sq & "?,?,?,?,?,?,?)"


                                                                ' The insert runs on a second connection while the
                                                                ' reader on cn is still open.
                                                                Dim xc As New OleDbConnection(u.strConnAgent)
                                                                xc.Open()
                                                                Dim xx As New OleDbCommand(sq, xc)
                                                                xx.Parameters.AddWithValue("@PMcustomername", txtPMCustomerName.Text)
                                                                xx.Parameters.AddWithValue("@PMcustomercode", txtPMCustomerCode.Text)
                                                                xx.Parameters.AddWithValue("@PMCompanyName", ComboCompany.Text)
                                                                xx.Parameters.AddWithValue("@PMpolicynumber", txtPolicyNumber.Text)
                                                                xx.Parameters.AddWithValue("@PMdocdd", txtDOCdd.Text)
                                                                xx.Parameters.AddWithValue("@PMdocMM", txtDOCmm.Text)
                                                                xx.Parameters.AddWithValue("@PMdocYYYY", txtDOCyyyy.Text)
                                                                xx.Parameters.AddWithValue("@PMdobDD", txtDOBdd.Text)
                                                                xx.Parameters.AddWithValue("@PMdobMM", txtDOBmm.Text)
                                                                xx.Parameters.AddWithValue("@PMdobYYYY", txtDOByyyy.Text)
                                                                xx.Parameters.AddWithValue("@PMplanName", txtPlanName.Text)
                                                                xx.Parameters.AddWithValue("@PMplanCode", txtPlanCode.Text)
                                                                xx.Parameters.AddWithValue("@PMSumAssured", txtSA.Text)
                                                                xx.Parameters.AddWithValue("@PMPolicyTerm", txtPolTerm.Text)
                                                                xx.Parameters.AddWithValue("@PMPremiumTerm", txtPrmTerm.Text)
                                                                xx.Parameters.AddWithValue("@PMDefermentPeriod", txtDefPeriod.Text)
                                                                xx.Parameters.AddWithValue("@PMmode", ComboMode.Text)
                                                                xx.Parameters.AddWithValue("@PMtotalmodalpremium", txtTotalModalPremium.Text)
                                                                xx.Parameters.AddWithValue("@PMageproof", ComboAgeProof.Text)
                                                                xx.Parameters.AddWithValue("@PMnominee", txtNominee.Text)
                                                                xx.Parameters.AddWithValue("@PMnomineeRelationship", txtNomineeRelationship.Text)
                                                                xx.Parameters.AddWithValue("@PMfupMM", txtFUPMM.Text)
                                                                xx.Parameters.AddWithValue("@PMfupYYYY", txtFUPyyyy.Text)
                                                                xx.Parameters.AddWithValue("@PMvdDD", txtVDdd.Text)
                                                                xx.Parameters.AddWithValue("@PMvdMM", txtVDmm.Text)
                                                                xx.Parameters.AddWithValue("@PMvdYYYY", txtVDyyyy.Text)
                                                                xx.Parameters.AddWithValue("@PMAgencyCode", ComboAgencyCode.Text)
                                                                xx.Parameters.AddWithValue("@PMBranchCode", ComboBRANCHCODE.Text)
                                                                xx.Parameters.AddWithValue("@PMStatusCode", stcode)
                                                                ' DownloadType4 is derived from the same two-digit
                                                                ' status. For example, a status beginning "21"
                                                                ' stores PMStatusCode "21" and DownloadType4 "3".
                                                                xx.Parameters.AddWithValue("@DownloadType4", NewStatusCode(stcode))
                                                                xx.Parameters.AddWithValue("@PMAppointee", txtAppointeeName.Text)
                                                                xx.Parameters.AddWithValue("@PMMinorLAname", txtMinorsName.Text)
                                                                xx.Parameters.AddWithValue("@PMDevOfficerCode", COMBODOCODE.Text)
                                                                ' If ExecuteNonQuery throws, the exception leaves
                                                                ' the handler before Close, Dispose and the success
                                                                ' message. The reader connection and the form are
                                                                ' then left as they were.
                                                                xx.ExecuteNonQuery()
                                                                xc.Close()
                                                                xc.Dispose()
                                                                MsgBox("Record Save successfully....", vbInformation, u.strCompany)
                                                            Else
                                                                ' Binding is positional here too. The 30
                                                                ' placeholders in the SET list plus the one in the
                                                                ' WHERE make 31 parameters, added below in the same
                                                                ' order. PMcustomername and PMageproof are not in
                                                                ' this list, so an update keeps their stored values.
                                                                sq = "Update PolicyMaster set " & _
                                                                  " PMpolicytype=''," & _
                                                                  " PMdocdd=?," & _
                                                                  " PMCustomerCode=?," & _
                                                                  " PMdocMM=?," & _
                                                                  " PMdocYYYY=?," & _
                                                                  " PMdobDD=?," & _
                                                                  " PMdobMM=?," & _
                                                                  " PMdobYYYY=?," & _
                                                                  " PMCompanyName=?," & _
                                                                  " PMplanName=?," & _
                                                                  " PMplancode=?," & _
                                                                  " PMsumassured=?," & _
                                                                  " PMpolicyterm=?," & _
                                                                  " PMpremiumterm=?," & _
                                                                  " PMdefermentperiod=?," & _
                                                                  " PMmode=?," & _
                                                                  " PMtotalModalPremium=?," & _
                                                                  " PMBasicModalPremium=" & 0 & "," & _
                                                                  " PMnominee=?," & _
                                                                  " PMnomineerelationship=?," & _
                                                                  " PMFUPmm=?," & _
                                                                  " PMFUPyyyy=?," & _
                                                                  " PMAgencyCode=?," & _
                                                                  " PMBranchcode=?," & _
                                                                  " PMstatuscode=?," & _
                                                                  " DownloadType4=?," & _
                                                                  " PMappointee=?," & _
                                                                  " PMminorLAname=?," & _
                                                                  " PMDevOfficerCode=?," & _
                                                                  " PMvdDD=?," & _
                                                                  " PMvdMM=?," & _
                                                                  " PMvdYYYY=?," & _
                                                                  " PMulipornot='' "
                                                                ' The update targets rows by policy number, the same
                                                                ' key the lookup used to decide that a row exists.
                                                                sq = sq & " where PMpolicynumber=?"
                                                                Dim xc As New OleDbConnection(u.strConnAgent)
                                                                xc.Open()
                                                                Dim xx As New OleDbCommand(sq, xc)
                                                                ' PMpolicytype is set by its literal '' in the SQL,
                                                                ' so the first bound value goes to PMdocdd.
                                                                xx.Parameters.AddWithValue("@PMdocdd", txtDOCdd.Text)
                                                                xx.Parameters.AddWithValue("@PMCustomerCode", txtPMCustomerCode.Text)
                                                                xx.Parameters.AddWithValue("@PMdocMM", txtDOCmm.Text)
                                                                xx.Parameters.AddWithValue("@PMdocYYYY", txtDOCyyyy.Text)
                                                                xx.Parameters.AddWithValue("@PMdobDD", txtDOBdd.Text)
                                                                xx.Parameters.AddWithValue("@PMdobMM", txtDOBmm.Text)
                                                                xx.Parameters.AddWithValue("@PMdobYYYY", txtDOByyyy.Text)
                                                                xx.Parameters.AddWithValue("@PMCompanyName", ComboCompany.Text)
                                                                xx.Parameters.AddWithValue("@PMplanName", txtPlanName.Text)
                                                                xx.Parameters.AddWithValue("@PMplancode", txtPlanCode.Text)
                                                                xx.Parameters.AddWithValue("@PMsumassured", txtSA.Text)
                                                                xx.Parameters.AddWithValue("@PMpolicyterm", txtPolTerm.Text)
                                                                xx.Parameters.AddWithValue("@PMpremiumterm", txtPrmTerm.Text)
                                                                xx.Parameters.AddWithValue("@PMdefermentperiod", txtDefPeriod.Text)
                                                                xx.Parameters.AddWithValue("@PMmode", ComboMode.Text)
                                                                xx.Parameters.AddWithValue("@PMtotalModalPremium", txtTotalModalPremium.Text)
                                                                xx.Parameters.AddWithValue("@PMnominee", txtNominee.Text)
                                                                xx.Parameters.AddWithValue("@PMnomineerelationship", txtNomineeRelationship.Text)
                                                                xx.Parameters.AddWithValue("@PMFUPmm", txtFUPMM.Text)
                                                                xx.Parameters.AddWithValue("@PMFUPyyyy", txtFUPyyyy.Text)
                                                                xx.Parameters.AddWithValue("@PMAgencyCode", ComboAgencyCode.Text)
                                                                xx.Parameters.AddWithValue("@PMBranchcode", ComboBRANCHCODE.Text)
                                                                xx.Parameters.AddWithValue("@PMstatuscode", stcode)
                                                                xx.Parameters.AddWithValue("@DownloadType4", NewStatusCode(stcode))
                                                                xx.Parameters.AddWithValue("@PMappointee", txtAppointeeName.Text)
                                                                xx.Parameters.AddWithValue("@PMminorLAname", txtMinorsName.Text)
                                                                xx.Parameters.AddWithValue("@PMDevOfficerCode", COMBODOCODE.Text)
                                                                xx.Parameters.AddWithValue("@PMvdDD", txtVDdd.Text)
                                                                xx.Parameters.AddWithValue("@PMvdMM", txtVDmm.Text)
                                                                xx.Parameters.AddWithValue("@PMvdYYYY", txtVDyyyy.Text)
                                                                ' This last parameter fills the WHERE placeholder,
                                                                ' so it must stay after all the SET values.
                                                                xx.Parameters.AddWithValue("@PMpolicynumber", txtPolicyNumber.Text)
                                                                xx.ExecuteNonQuery()
                                                                xc.Close()
                                                                xc.Dispose()
                                                                MsgBox("Record Update successful....", vbInformation, u.strCompany)
                                                            End If
                                                            ' The reader and its connection are released only
                                                            ' after the insert or update has finished.
                                                            rd.Close()
                                                            cn.Close()
                                                            cn.Dispose()
                                                            ' After either write the customer name is unlocked
                                                            ' and blanked, then btnCLEAR_Click and clear are
                                                            ' called to reset the form for the next policy.
                                                            txtPMCustomerName.ReadOnly = False
                                                            txtPMCustomerName.Text = ""
                                                            Call btnCLEAR_Click(Me, e)
                                                            Call clear()
                                                        Else
                                                            ' A status must be chosen before anything is read or
                                                            ' written. Without it, the stored code and
                                                            ' DownloadType4 would have nothing to come from.
                                                            MsgBox("Choose Status Code", vbInformation, u.strCompany)
                                                            ComboStatusCode.Focus()
                                                            Exit Sub
                                                        End If

                                                    Else
                                                        ' Reached when the mode is filled but the total
                                                        ' modal premium is blank. Nothing is read or
                                                        ' written.
                                                        txtTotalModalPremium.Focus()
                                                        MsgBox("Total Modal Premium is blank", vbInformation, u.strCompany)
                                                        Exit Sub
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        Else


            ' A non-numeric DOB day, including blank, exits before any plan, mode or FUP checks
            ' run.
            MsgBox("Invalid data", vbInformation, u.strCompany)
            txtDOBdd.Focus()
            Exit Sub
        End If

        ' Deferred message for the FUP schedule check; by this point nothing has been written.
        If fupdev = True Then
            MsgBox("FUP incorrect", vbInformation, u.strCompany)
        End If
        ' Deferred message for the DOB year range; the save was skipped, and focus goes back to
        ' the DOB year.
        If dobError = True Then
            txtDOByyyy.Focus()
            MsgBox("YYYY of DOB incorrect", vbInformation, u.strCompany)
        End If
    End Sub

    ''' <summary>
    ''' DownloadType4 becomes NewPolicyMaster.StatusCode at Main's start (olddata), and its readers
    ''' use Online Policy Update's scale (NOPU RetStatus, 1 to 18). This gives the code there whose
    ''' name is the picked StatusCodes status's name, and 18 "Other" where that list has no such name.
    ''' </summary>
    Private Function NewStatusCode(ByVal stcode As String) As String
        ' Matching is on the exact two-character text, so a code with spaces or another form falls
        ' through to the default.
        Select Case stcode
            Case "11" : Return "9"  ' Cancelled Policy -FP cheque Dishonoured = First Premium Cheque Dishonoured
            Case "12" : Return "17" ' Cancelled during cooling off period = Cancellation of Policy During The Cooling Period
            Case "21" : Return "3"  ' In force policy = Normal Premium Paying Policy
            Case "41" : Return "2"  ' Lapsed without SV = Lapsed Without Surrender Value
            Case "31" : Return "13" ' Reduced Paid Up
            Case "32" : Return "10" ' Fully Paid Up
            Case "33" : Return "14" ' Single Premium
            Case "70" : Return "7"  ' Death Claim reported in lapsed policy = Death Claim Reported Under Pure Lapse Policies
            Case "71" : Return "6"  ' Death Claim reported where policy is not in lapsed = Death Claim Reported
            Case "81" : Return "12" ' Policy Surrendered/Discounted = Policy Surrendered / Discounted Claim
            Case "82" : Return "5"  ' Death Claim Paid
            Case "83" : Return "11" ' Maturity Claim Paid
        End Select
        ' Every code not listed above, including an empty one, maps to "18".
        Return "18"
    End Function
End Class
