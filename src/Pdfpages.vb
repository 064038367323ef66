' Loads one agency's name, address, phone numbers and email from the AgencyMaster table into
' module-level strings, and holds shared Arial fonts and black pens for PdfSharp drawing.
' AgentDetails must run before any code that reads AgentName, AgentAddress, AgentPhone or
' AgentEmail. When no row matches, those strings keep their previous values, which start empty.
' The agency code comes from the text of GeneratePresentation.GDComboAgencyCode.
Imports Perfect_Agent_Plus.PerFectNew.Module11
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp
Imports System.Data.OleDb
Partial Module Pdfpages

    Private Sub AgentDetails()
        Dim con As OleDbConnection = New OleDbConnection(strConnAgent)
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        If con.State = ConnectionState.Closed Then con.Open()

        cmd = New OleDbCommand("select AgencyName,AgencyAdd01,AgencyStreetCol,AgencyCity,AgencyPinCode,AgencyMobileNumber,AgencyLandLineNumber,AgencyEmailId from AgencyMaster where AgencyCode=?", con)
        ' OleDb binds parameters by position to each ?, so the name given here is not used for
        ' matching.
        cmd.Parameters.AddWithValue("@AgencyCode", GeneratePresentation.GDComboAgencyCode.Text)
        dr = cmd.ExecuteReader
        ' Only the first matching row is read.
        dr.Read()
        If dr.HasRows Then
            ' Prefixing "" makes a null column give an empty string.
            AgentName = "" & dr("AgencyName")
            AgentAddress = "" & dr("AgencyAdd01")
            AgentAddress = AgentAddress & "," & "" & dr("AgencyStreetCol")
            AgentAddress = AgentAddress & "," & "" & dr("AgencyCity")
            ' Parts of A1, B St, C and 123 give "A1,B St,C-123"; the separators stay even when a
            ' part is empty.
            AgentAddress = AgentAddress & "-" & "" & dr("AgencyPinCode")
            AgentPhone = "" & dr("AgencyMobileNumber")
            ' An empty landline leaves a trailing ", " after the mobile number.
            AgentPhone = AgentPhone & ", " & "" & dr("AgencyLandLineNumber")
            AgentEmail = "" & dr("AgencyEmailId")
        End If
        dr.Close()
        dr = Nothing
        cmd.Dispose()
        cmd = Nothing
        con.Close()
        con.Dispose()
        con = Nothing
    End Sub

    Dim con As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\PerfectNDB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
    Private Arial7 As New XFont("Arial", 7, XFontStyleEx.Regular)
    Private Arial8 As New XFont("Arial", 8, XFontStyleEx.Regular)
    Private Arial8N As New XFont("Arial", 8, XFontStyleEx.Bold)
    Private Arial9 As New XFont("Arial", 9, XFontStyleEx.Bold)
    Private Arial10 As New XFont("Arial", 10, XFontStyleEx.Bold)
    Private Arial10N As New XFont("Arial", 10, XFontStyleEx.Regular)
    Private Arial11 As New XFont("Arial", 11, XFontStyleEx.Bold)
    Private Arial12 As New XFont("Arial", 12, XFontStyleEx.Bold)
    Private Arial13 As New XFont("Arial", 13, XFontStyleEx.Bold)
    Private Arial14 As New XFont("Arial", 14, XFontStyleEx.Bold)
    Private Arial15 As New XFont("Arial", 15, XFontStyleEx.Bold)
    Private Arial10P As New XFont("Arial", 10, XFontStyleEx.Regular)
    Private pen As New XPen(XColor.FromArgb(0, 0, 0))
    Private pen1 As New XPen(XColor.FromArgb(0, 0, 0))
    ''' <summary>
    ''' Indexes run from 0 to 20, giving 21 elements.
    ''' </summary>
    Private IntrCount(20) As Integer
    Private PlanTrmPPt As String
    Private AgentName As String = ""
    Private AgentAddress As String = ""
    Private AgentPhone As String = ""
    Private AgentEmail As String = ""

End Module
