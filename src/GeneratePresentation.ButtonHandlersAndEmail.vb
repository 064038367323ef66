' These are the button handlers of the presentation form. Compose builds the plan PDF, saves it as
' ECircular/pps.pdf and shows it in the AxAcroPDF1 viewer. Send Email attaches whatever file the
' viewer currently shows, so Compose should normally run first. The other handlers open the
' cash-flow details, enable Compose from a checkbox, and look up a rate by age.
Imports System.Data.OleDb

Imports System.Data.OleDb.OleDbConnection
Imports System.IO
Imports System.Net.Mail


Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    Private Sub btnCompose_Click(sender As Object, e As EventArgs) Handles btnCompose.Click
        ' The jeevanAkshaya flag is checked before SCType. SCType "N" saves a single file, and any
        ' other SCType value goes to MultiPlans.
        If m.jeevanAkshaya = "Y" Then
            Pdfpages.JeevanAkshayaPlans()
        ElseIf m.SCType = "N" Then

            If IO.File.Exists(Application.StartupPath & "/ECircular/pps.pdf") Then
                ' The viewer is pointed away from pps.pdf before the file is deleted and saved
                ' again.
                AxAcroPDF1.LoadFile("none")
                System.IO.File.Delete(Application.StartupPath & "/ECircular/pps.pdf")
                Pdfpages.SingleFile.Save(Application.StartupPath & "/ECircular/pps.pdf")
            Else
                Pdfpages.SingleFile.Save(Application.StartupPath & "/ECircular/pps.pdf")
            End If

            ' Setting src shows the new file, and btnSendEmail later reads this same path as its
            ' attachment.
            AxAcroPDF1.src = Application.StartupPath & "/ECircular/pps.pdf"
        Else

            Pdfpages.MultiPlans()

        End If
    End Sub

    Private Sub BtnEffIRR_Click(sender As Object, e As EventArgs) Handles BtnEffIRR.Click

    End Sub


    Private Sub btnPackComposition_Click(sender As Object, e As EventArgs) Handles btnPackComposition.Click
        If m.ParivarPlanBit = True Then
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnPrintPlanWriteUP_Click(sender As Object, e As EventArgs) Handles btnPrintPlanWriteUP.Click

    End Sub

    Private Sub btnSendEmail_Click(sender As Object, e As EventArgs) Handles btnSendEmail.Click
        If n.InternetConnection = True Then
            ' The sender (agentprofile) and the customer's address (customernameandaddress) are read here.
            GetAgentProfile()
            CollectNameAndAddress(m.CSRNO)
            Dim MAIL As String
            ' The attachment is taken from the viewer's current src, not rebuilt here.
            Dim attachmentPath As String = AxAcroPDF1.src
            Dim objSMTP As SmtpClient = New SmtpClient
            ' The mail server's address comes from the setting MailServer (here the stand-in,
            ' stubs/MailServerStandIn.vb, on this machine).
            MailServerStandIn.Start()
            Dim mailServer As New Uri(My.Settings.MailServer)
            objSMTP.Host = mailServer.Host
            objSMTP.Port = mailServer.Port

            objSMTP.Credentials = New System.Net.NetworkCredential("users@company.example", "<smtp-password>")


            ' An agent address of five characters or fewer is treated as missing, and the fixed
            ' sender address is used instead.
            If AgentEmail.Length <= 5 Then
                MAIL = "users@company.example"
            Else
                MAIL = AgentEmail
            End If

            ' The recipient csremailid is expected to be filled by CollectNameAndAddress for the
            ' current m.CSRNO.
            Dim msg As New MailMessage(MAIL, csremailid)
            msg.Subject = "Daltenor Designer Plan Illustration"
            msg.Attachments.Add(New Attachment(attachmentPath))
            Dim MALBODY As String = "Dear Sir/Madam,<BR><Br>"
            MALBODY = MALBODY & "Kindly see the attachment which contains presentation specially prepared for you <br> "

            MALBODY = MALBODY & "Looking forword to hearing from you <BR><Br>"
            MALBODY = MALBODY & "Regards<BR><Br>"
            MALBODY = MALBODY & AgentFName & " " & AgentLName

            msg.Body = MALBODY
            ' The body is built with <BR> tags, so it is sent as HTML.
            msg.IsBodyHtml = True

            objSMTP.Send(msg)

            MALBODY = ""
            ' After sending, the attachments are cleared and the message is disposed.
            msg.Attachments.Clear()
            msg.Dispose()
            msg = Nothing
            MsgBox("Mail has been sent!", MsgBoxStyle.Information, m.strCompany)

        Else
            MsgBox("No internet connection!", MsgBoxStyle.Information, m.strCompany)
        End If


    End Sub


    Private Sub btnShowXray_Click(sender As Object, e As EventArgs) Handles btnShowXray.Click
        CashFlowDetails.Show()

    End Sub

    Private Sub chBonRateX_CheckedChanged(sender As Object, e As EventArgs) Handles chBonRateX.CheckedChanged
        ' This only enables Compose, and unchecking the box never disables it again.
        If chBonRateX.CheckState = CheckState.Checked Then
            btnCompose.Enabled = True
        End If

    End Sub



    ''' <summary>
    ''' This reads CIRrate for age xage into CIC and opens a new connection on each call. If no row
    ''' matches, CIC keeps its previous value.
    ''' </summary>
    Private Sub calCIcharge(xage)
        Dim cmdCIC As String = "select CIRrate from CIrates193 where CIRage = ?"
        Dim CICommand As OleDbCommand
        Dim dcon As OleDbConnection
        Dim dr As OleDbDataReader
        dcon = New OleDbConnection(m.strConnXLDB)
        If dcon.State = ConnectionState.Closed Then
            dcon.Open()
        End If

        CICommand = New OleDbCommand(cmdCIC, dcon)
        ' OleDb binds the ? placeholder by position, so the parameter name has no effect.
        CICommand.Parameters.AddWithValue("@CIRage", xage)
        dr = CICommand.ExecuteReader
        dr.Read()
        If dr.HasRows Then
            CIC = CDbl(dr.Item("CIRrate"))
        End If
        dcon.Close()
        dcon.Dispose()
        dcon = Nothing
        CICommand.Dispose()
        CICommand = Nothing


    End Sub


End Class
