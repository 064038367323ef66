' Reads policy data out of pages loaded in the form's WebBrowser controls, fills and patches two
' grids with it, and writes renewal changes back to the NewPolicyMaster table through OleDb.
' ShowDataOnDGV fills DataGridView2 with every pipe-split field of a policy and DataGridView1 with
' a 14-column summary, so both grids must be loaded before InsertDataFrom_WB2 or SrcDataTwoDV can
' match rows by the policy number in column 1. InsertDataFrom_WB2 gathers ten span texts per
' policy, then updates DataGridView2, DataGridView1 and the database in that order. The i-prefixed
' functions clean raw text into digits, dates or names.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Threading

Partial Public Class NOPU_O
    Inherits System.Windows.Forms.Form

#Region "Find All Renewal (Whats App or Agent OPUS) Data & Store in Database & Also Update Renewal & Policy Master"


#Region "Part 01 - Find All Policy With Condition - Upload Policy by Policy Number"


#End Region

#Region "WebBrowser3 Update DGV2 in NOPU_O Page"

#Region "Get Whats App Data From WebBrowser2 & DGV1 - Update/Insert in DGV2 & Database"


    ''' <summary>
    ''' Walks every span in WebBrowser2 and groups the matching spans into records of ten texts.
    ''' Each complete record updates the grids and calls DataFUPUpdateInDataBase for each
    ''' DataGridView1 row with that policy number.
    ''' </summary>
    Private Sub InsertDataFrom_WB2()
        Dim eleCol As HtmlElementCollection = WebBrowser2.Document.GetElementsByTagName("span")
        Dim e As HtmlElement
        Dim ST As String
        Dim eleCount As Integer = 1
        Dim Totalcount As Integer = 0
        Dim i As Integer

        ' Ten slots, one per span of a record. "@" marks a slot not yet filled, and the record is
        ' only used once no slot still holds it.
        Dim strCodes() As String = {"@", "@", "@", "@", "@", "@", "@", "@", "@", "@"}


        For Each e In eleCol
            ' Spans whose markup contains this class are passed over, even if they also contain
            ' displayTableData.
            If e.OuterHtml.Contains("bea-portal-theme-LeftNavigation") Then

            ElseIf e.OuterHtml.Contains("displayTableData") Or e.OuterHtml.Contains("displayTableData ") Then

                ' The first matching span (eleCount = 1) is skipped and never stored, so records
                ' are built from the second match on.
                If eleCount = 1 Then

                Else
                    ' Totalcount is the 1-based position of this span within the current record.
                    ' For example, the fifth stored span gives Totalcount = 5 and fills
                    ' strCodes(4), the term.
                    Totalcount = Totalcount + 1
                    i = 1
                    Do
                        If Totalcount = i Then
                            ' Only the slot for the current position is written. "*" becomes "0",
                            ' and runs of five or six spaces become one space.
                            strCodes(i - 1) = Replace(Replace(Replace(e.GetAttribute("InnerText"), "*", "0"), "     ", " "), "      ", " ")
                        End If
                        i = i + 1
                    Loop Until i > 10

                    ' `Or` evaluates all ten tests. Any slot still "@" means the record is
                    ' incomplete, so nothing is written yet.
                    If strCodes(0) = "@" Or strCodes(1) = "@" Or strCodes(2) = "@" Or strCodes(3) = "@" Or strCodes(4) = "@" Or strCodes(5) = "@" Or strCodes(6) = "@" Or strCodes(7) = "@" Or strCodes(8) = "@" Or strCodes(9) = "@" Then

                    Else

                        ' Slot 1 is the policy number, 4 the term, 6 the premium and 7 the FUP.
                        ' The premium loses commas and ".00", so "12,345.00" becomes "12345".
                        DataGriedV2_Update(strCodes(1), strCodes(4), Replace(Replace(strCodes(6), ",", ""), ".00", ""), strCodes(7))


                        Dim idx As Integer
                        Dim OPus_FUP As String
                        Dim OPus_PolNo As String
                        Dim FUP As String
                        Dim OPus_Term As String
                        Dim Opus_Prmeum As String
                        ' Every DataGridView1 row whose column 1 equals the policy number is
                        ' updated. Duplicates are each updated and each written to the database.
                        For idx = 0 To DataGridView1.Rows.Count - 1
                            If DataGridView1.Rows(idx).Cells(1).Value = strCodes(1) Then
                                ' The old FUP is read before column 11 is overwritten so the two
                                ' can be compared below.
                                OPus_FUP = DataGridView1.Rows(idx).Cells(11).Value

                                'Update in DGV1
                                DataGridView1.Rows(idx).Cells(7).Value = strCodes(4)
                                DataGridView1.Rows(idx).Cells(9).Value = Replace(Replace(strCodes(6), ",", ""), ".00", "")
                                DataGridView1.Rows(idx).Cells(11).Value = strCodes(7)
                                DataGridView1.Rows(idx).Cells(12).Value = "3"
                                ' Scrolls the grid so the row just changed is visible.
                                DataGridView1.FirstDisplayedScrollingRowIndex = idx

                                ' Blue marks an unchanged FUP and red marks one that differs from
                                ' the grid's earlier value.
                                If OPus_FUP = strCodes(7) Then
                                    DataGridView1.Rows(idx).Cells(11).Style.ForeColor = Color.Blue
                                Else
                                    DataGridView1.Rows(idx).Cells(11).Style.ForeColor = Color.Red
                                End If


                                'Update in Data Base
                                OPus_PolNo = strCodes(1)
                                OPus_Term = strCodes(4)
                                Opus_Prmeum = Replace(Replace(strCodes(6), ",", ""), ".00", "")
                                FUP = strCodes(7)
                                ' Runs once per matching grid row. If no row matches, the database
                                ' is not touched, although DataGridView2 was already updated
                                ' above.
                                DataFUPUpdateInDataBase(OPus_PolNo, OPus_Term, Opus_Prmeum, FUP)
                                ' Blocks the calling thread for 100 ms after each database update.
                                Thread.Sleep(100)
                            End If
                        Next


                        ' Clears all slots so the next record starts empty.
                        strCodes = New String() {"@", "@", "@", "@", "@", "@", "@", "@", "@", "@"}

                    End If
                End If

                ' After the tenth span the position restarts at 1. This happens even when the
                ' record could not be used.
                If Totalcount = 10 Then
                    Totalcount = 0
                End If
                eleCount = eleCount + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the renewal values into every DataGridView2 row whose column 1 equals PolNo. Column 9
    ''' takes the term, 12 and 13 both take the premium, 6 the FUP, and 17 the status "3".
    ''' </summary>
    Private Sub DataGriedV2_Update(ByVal PolNo As String, ByVal Term As String, ByVal Premium As String, ByVal FUP As String)
        Dim i As Integer
        For i = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(i).Cells(1).Value = PolNo Then
                DataGridView2.Rows(i).Cells(9).Value = Term
                DataGridView2.Rows(i).Cells(12).Value = Premium
                DataGridView2.Rows(i).Cells(13).Value = Premium
                DataGridView2.Rows(i).Cells(6).Value = FUP
                DataGridView2.Rows(i).Cells(17).Value = "3"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Advances the progress bar, then updates the policy's row in NewPolicyMaster with term,
    ''' premium and FUP. The update only runs when FindIfPolicyMasterExists returns True.
    ''' </summary>
    Private Sub DataFUPUpdateInDataBase(ByVal POLICY As String, ByVal Term As String, ByVal Premiums As String, ByVal FUPs As String)
        PB01.Visible = True
        ' When the bar's value reaches 100 it is set back to 0, so the bar cycles during long
        ' runs.
        PB01.PerformStep()
        If PB01.Value = 100 Then
            PB01.Value = 0
        End If

        If FindIfPolicyMasterExists(POLICY) = True Then

            ' An empty or single-space premium is stored as "0".
            If Premiums = "" Or Premiums = " " Then
                Premiums = "0"
            End If

            Dim PreCreate As String = ""
            ' StatusCode and NewStatusCode are fixed to '3', matching the "3" written into the
            ' grids.
            PreCreate = "update NewPolicyMaster " & _
                                      "set Term=?, " & _
                                       "Premium=?, " & _
                                        "PremiumTax=?, " & _
                                       "FUP=?, " & _
                                       "StatusCode='3', " & _
                                       "NewStatusCode='3' " & _
                                       "Where PolicyNumber=? "

            ' A new connection is opened for every call and closed in Finally, so a failed command
            ' still releases it.
            Dim ObjDbConnect As New OleDbConnection(strConnAgent)
            Try
            If ObjDbConnect.State = ConnectionState.Closed Then
                ObjDbConnect.Open()
            End If
            Using ObjAgentCmdUpdateFUP As New OleDbCommand(PreCreate, ObjDbConnect)
            ' OleDb binds "?" placeholders by position, not by name. The five parameters must be
            ' added in the same order as Term, Premium, PremiumTax, FUP and PolicyNumber appear in
            ' the SQL.
            ObjAgentCmdUpdateFUP.Parameters.AddWithValue("@Term", Term)
            ObjAgentCmdUpdateFUP.Parameters.AddWithValue("@Premium", Premiums)
            ' The premium value is stored in both Premium and PremiumTax.
            ObjAgentCmdUpdateFUP.Parameters.AddWithValue("@PremiumTax", Premiums)
            ObjAgentCmdUpdateFUP.Parameters.AddWithValue("@FUP", FUPs)
            ObjAgentCmdUpdateFUP.Parameters.AddWithValue("@PolicyNumber", POLICY)
            ObjAgentCmdUpdateFUP.ExecuteNonQuery()
            End Using

            Finally
            ObjDbConnect.Close()
            ObjDbConnect.Dispose()
            ObjDbConnect = Nothing
            End Try

        End If

    End Sub
#End Region

#Region "GetData Tabel From WebBrowser3 After Go for Upload One Policy & Show Data on DGV1 & DGV2"

    ''' <summary>
    ''' Once WebBrowser3 finishes loading, the grids are filled only if the page text contains
    ''' "007". Otherwise only a status message is shown.
    ''' </summary>
    Private Sub WebBrowser3_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted
        If WebBrowser3.DocumentText.Contains("007") Then
            ' Copies the inner text of the element with id "done" into AgentPass before the grids
            ' are filled.
            AgentPass.Text = WebBrowser3.Document.GetElementById("done").GetAttribute("InnerText")
            StartStatus("Policy Data Found...")
            ShowDataOnDGV()
        Else
            StartStatus("Data Not Found...")

        End If
    End Sub


    ''' <summary>
    ''' Each td whose inner text is longer than 20 characters is treated as one pipe-separated
    ''' policy record and appended to both grids.
    ''' </summary>
    Private Sub ShowDataOnDGV()

        Dim Val As String
        Dim I As Integer
        Dim eleCol As HtmlElementCollection = WebBrowser3.Document.GetElementsByTagName("td") ' name of tag here

        ' An error here, such as a record with fewer than 37 fields, jumps to Hell. The remaining
        ' cells are then skipped, while rows already added stay in the grids.
        On Error GoTo Hell
        I = 0
        Dim e As HtmlElement
        Dim strCodes() As String
        Dim Fld00, PolNo, Fld02, PolName, PolDOC, PolDOM, PolFUP, PolPlan, PolSA, PolTerm, PolPPT, PolMode, PolPre, PolPreTax, Fld14, Fld15, PolAgency, PolStatus, Fld18, Fld19, Fld20, Fld21, Fld22, Fld23, Fld24, Fld25, Fld26, Fld27, Fld28, Fld29, Fld30, Fld31, Fld32, Fld33, Fld34, Fld35, Fld36 As String
        For Each e In eleCol
            Val = e.GetAttribute("InnerText")
            If Val.Length > 20 Then
                I = I + 1

                ' Fields 0 to 36 are read, so each record needs at least 37 pipe-separated parts.
                strCodes = Val.Split(New Char() {"|"c})
                Fld00 = strCodes(0)
                PolNo = strCodes(1)
                Fld02 = strCodes(2)
                PolName = strCodes(3)
                PolDOC = strCodes(4)
                PolDOM = strCodes(5)
                PolFUP = strCodes(6)
                PolPlan = strCodes(7)
                PolSA = strCodes(8)
                PolTerm = strCodes(9)
                PolPPT = strCodes(10)
                PolMode = strCodes(11)
                PolPre = strCodes(12)
                PolPreTax = strCodes(13)
                Fld14 = strCodes(14)
                Fld15 = strCodes(15)
                PolAgency = strCodes(16)
                PolStatus = strCodes(17)
                Fld18 = strCodes(18)
                Fld19 = strCodes(19)
                Fld20 = strCodes(20)
                Fld21 = strCodes(21)
                Fld22 = strCodes(22)
                Fld23 = strCodes(23)
                Fld24 = strCodes(24)
                Fld25 = strCodes(25)
                Fld26 = strCodes(26)
                Fld27 = strCodes(27)
                Fld28 = strCodes(28)
                Fld29 = strCodes(29)
                Fld30 = strCodes(30)
                Fld31 = strCodes(31)
                Fld32 = strCodes(32)
                Fld33 = strCodes(33)
                Fld34 = strCodes(34)
                Fld35 = strCodes(35)
                Fld36 = strCodes(36)

                ' DataGridView2 receives all 37 fields in source order. Its column positions (6
                ' FUP, 7 plan, 8 SA, 9 term, 12 and 13 premium, 17 status) are what the update
                ' methods write to.
                DataGridView2.Rows.Add(strCodes(0), strCodes(1), strCodes(2), strCodes(3), strCodes(4), strCodes(5), strCodes(6), strCodes(7), strCodes(8), strCodes(9), strCodes(10), strCodes(11), strCodes(12), strCodes(13), strCodes(14), strCodes(15), strCodes(16), strCodes(17), strCodes(18), strCodes(19), strCodes(20), strCodes(21), strCodes(22), strCodes(23), strCodes(24), strCodes(25), strCodes(26), strCodes(27), strCodes(28), strCodes(29), strCodes(30), strCodes(31), strCodes(32), strCodes(33), strCodes(34), strCodes(35), strCodes(36))
                ' DataGridView1 takes a reordered subset: serial, number, name, DOC, DOM, SA,
                ' plan, term, PPT, premium, mode, FUP, status and agency in columns 0 to 13.
                DataGridView1.Rows.Add(I, PolNo, PolName, PolDOC, PolDOM, PolSA, PolPlan, PolTerm, PolPPT, PolPre, PolMode, PolFUP, PolStatus, PolAgency)
            End If
        Next
        Exit Sub
Hell:
        StartStatus("Error Found...")
    End Sub
#End Region

#End Region

#Region "Update DGV2 in NEW_Opus on Page"

    ''' <summary>
    ''' Copies every DataGridView1 row back onto the DataGridView2 rows with the same policy number.
    ''' Each source row scans all of DataGridView2 through UpdateNew.
    ''' </summary>
    Sub SrcDataTwoDV()
        Dim Dgv As DataGridView = DataGridView1
        Dim DGV2Rec As DataGridView = DataGridView2

        Dim i As Integer

        Dim PolNo As String
        Dim PolName As String
        Dim PolDOC As String
        Dim PolDOM As String
        Dim PolSA As String
        Dim PolPlan As String
        Dim PolTerm As String
        Dim PolPPT As String
        Dim PolPre As String
        Dim PolMode As String
        Dim PolFUP As String
        Dim PolStatus As String
        Dim PolAgency As String

        ' Reads columns 1 to 13 in the layout ShowDataOnDGV gave DataGridView1. Column 0, the
        ' serial number, is not carried over.
        For i = 0 To Dgv.Rows.Count - 1
            PolNo = Dgv.Rows(i).Cells(1).Value
            PolName = Dgv.Rows(i).Cells(2).Value
            PolDOC = Dgv.Rows(i).Cells(3).Value
            PolDOM = Dgv.Rows(i).Cells(4).Value
            PolSA = Dgv.Rows(i).Cells(5).Value
            PolPlan = Dgv.Rows(i).Cells(6).Value
            PolTerm = Dgv.Rows(i).Cells(7).Value
            PolPPT = Dgv.Rows(i).Cells(8).Value
            PolPre = Dgv.Rows(i).Cells(9).Value
            PolMode = Dgv.Rows(i).Cells(10).Value
            PolFUP = Dgv.Rows(i).Cells(11).Value
            PolStatus = Dgv.Rows(i).Cells(12).Value
            PolAgency = Dgv.Rows(i).Cells(13).Value
            UpdateNew(PolNo, PolName, PolDOC, PolDOM, PolSA, PolPlan, PolTerm, PolPPT, PolPre, PolMode, PolFUP, PolStatus, PolAgency)
        Next
    End Sub

    ''' <summary>
    ''' Updates every DataGridView2 row whose column 1 equals PolNo, mapping summary fields to
    ''' DataGridView2's full layout. A policy number with no match changes nothing.
    ''' </summary>
    Sub UpdateNew(ByVal PolNo As String, ByVal PolName As String, ByVal PolDOC As String, ByVal PolDOM As String, ByVal PolSA As String, ByVal PolPlan As String, ByVal PolTerm As String, ByVal PolPPT As String, ByVal PolPre As String, ByVal PolMode As String, ByVal PolFUP As String, ByVal PolStatus As String, ByVal PolAgency As String)
        Dim DGV As DataGridView = DataGridView2
        Dim i As Integer
        For i = 0 To DGV.Rows.Count - 1
            If DGV.Rows(i).Cells(1).Value = PolNo Then
                DGV.Rows(i).Cells(3).Value = PolName
                DGV.Rows(i).Cells(4).Value = PolDOC
                DGV.Rows(i).Cells(5).Value = PolDOM
                DGV.Rows(i).Cells(8).Value = PolSA
                DGV.Rows(i).Cells(7).Value = PolPlan
                DGV.Rows(i).Cells(9).Value = PolTerm
                DGV.Rows(i).Cells(10).Value = PolPPT
                ' Columns 12 and 13 both take the single premium value, as in DataGriedV2_Update.
                DGV.Rows(i).Cells(12).Value = PolPre
                DGV.Rows(i).Cells(13).Value = PolPre
                DGV.Rows(i).Cells(11).Value = PolMode
                DGV.Rows(i).Cells(6).Value = PolFUP
                DGV.Rows(i).Cells(17).Value = PolStatus

            End If
        Next
    End Sub

#End Region

#Region "Formatting Value in NewOpusData"

    ''' <summary>
    ''' Keeps only the digits of the first 12 characters after leading whitespace. For example, "
    ''' AB12345678 9XYZ" becomes "AB12345678 9", then "123456789". Input with no digits returns "".
    ''' </summary>
    Public Function iPolNo(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart()

        Dim ReName As String = " "
        Dim rVal As String

        SendVal = Mid(SendVal, 1, 12)


        rVal = Regex.Replace(SendVal, "[^0-9]", "")

        ReName = Replace(rVal, " ", "")

        Return ReName
    End Function

    ''' <summary>
    ''' Cleans a name by keeping letters, backslash, space, dot and slash, trimming, and converting
    ''' to proper case. It then applies a fixed series of text substitutions in order.
    ''' </summary>
    Public Function iPolName(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart()

        Dim ReName As String = " "
        Dim rVal As String

        rVal = Regex.Replace(SendVal, "[^A-Za-z\\ ./]", "")
        rVal = rVal.TrimStart(" "c)
        rVal = rVal.TrimEnd(" "c)
        ' Proper case runs before the substitutions, so the lowercase patterns below only match
        ' inside words. For example, "RANSINGH" becomes "Ransingh", and "singh" then gives "Ran
        ' Singh".
        rVal = StrConv(rVal, VbStrConv.ProperCase)


        ' Each Replace works on the result of the one before, so moving a line can change what
        ' later patterns match.
        rVal = Replace(rVal, "Sumlt", "Sumit")
        rVal = Replace(rVal, "Yuwaj", "Yuvraj")
        rVal = Replace(rVal, "Brlj", "Brij")
        rVal = Replace(rVal, "Yu’wraj", "Yuvraj")
        rVal = Replace(rVal, "Vlkash", "Vikash")
        rVal = Replace(rVal, "Slngh", " Singh ")
        rVal = Replace(rVal, "Singh", " Singh")

        rVal = Replace(rVal, "imran", "Imran")
        rVal = Replace(rVal, "Chetah", "Chetan")
        rVal = Replace(rVal, " Nl", "Ni")
        rVal = Replace(rVal, " Krl", "Kri")
        rVal = Replace(rVal, "Vi’uek", "Vivek")
        rVal = Replace(rVal, " Shukia", " Shukla")
        rVal = Replace(rVal, "Sirigh", "Singh")
        rVal = Replace(rVal, "Ceeta", "Geeta")
        rVal = Replace(rVal, "Ówanish", "Awanish")
        rVal = Replace(rVal, " Hail", " Hari")
        rVal = Replace(rVal, "Kavlta", "Kavita")
        rVal = Replace(rVal, "Ohushan", "Bhushan")
        rVal = Replace(rVal, "Aaiita", "Aditya")
        rVal = Replace(rVal, "Srl", "Sri")
        rVal = Replace(rVal, " Dihp", "Dilip")
        rVal = Replace(rVal, "Adita", "Aditya")
        rVal = Replace(rVal, " Cowl", " Goyal")
        rVal = Replace(rVal, " A)", " (A)")
        rVal = Replace(rVal, " JainA", "Jain (A)")
        rVal = Replace(rVal, " Jam ", " Jain ")

        '05/O Symbole Se Replace
        rVal = Replace(rVal, " Jam", " Jain")

        rVal = Replace(rVal, " SB ", " S/O ")
        rVal = Replace(rVal, "5/O", "S/O ")
        rVal = Replace(rVal, "5/0", "S/O ")
        rVal = Replace(rVal, " Swam ", " Swarn ")
        rVal = Replace(rVal, "na’Vneet", " Navneet")
        rVal = Replace(rVal, " Blr", "Bir")
        rVal = Replace(rVal, "De’wl", " Devi ")
        rVal = Replace(rVal, "Shlsh ", "Shish ")
        rVal = Replace(rVal, "Kapli ", "Kapil ")
        rVal = Replace(rVal, "Dhl", "Dhi")
        rVal = Replace(rVal, "Artl ", "Arti ")
        rVal = Replace(rVal, "Slnqh ", " Singh ")
        rVal = Replace(rVal, "Prawen", "Praveen ")
        rVal = Replace(rVal, "Han Om", "Hari Om")
        rVal = Replace(rVal, "Fvlanoj ", "Manoj ")

        rVal = Replace(rVal, "singh", " Singh")
        rVal = Replace(rVal, "yadav", " Yadav")
        rVal = Replace(rVal, "rajendra", " Rajendra")
        ' One pass replaces each pair of spaces with one. A run of three spaces leaves two.
        rVal = Replace(rVal, "  ", " ")

        rVal = Replace(rVal, "Dei", "Devi")


        'Again Replace
        rVal = Replace(rVal, "S/o", "S/O")
        rVal = Replace(rVal, "W/o", "W/O")
        rVal = Replace(rVal, "D/o", "D/O")

        'ci or cl qnd d Replace
        rVal = Replace(rVal, "ci", "d")
        ' These run last, over the whole string, and also change these letter pairs inside words.
        rVal = Replace(rVal, "cl", "d")

        ReName = rVal


        Return ReName
    End Function

    ''' <summary>
    ''' Keeps digits and "/" from the first 12 characters after leading whitespace. For example,
    ''' "12/03/2015xx" becomes "12/03/2015".
    ''' </summary>
    Public Function iPolDOC(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart()

        Dim ReName As String = " "
        Dim rVal As String

        SendVal = Mid(SendVal, 1, 12)


        rVal = Regex.Replace(SendVal, "[^0-9\/]", "")

        ReName = Replace(rVal, " ", "")

        Return ReName
    End Function

    ''' <summary>
    ''' Swaps look-alike characters for digits, drops ".00", and keeps only digits. An empty result
    ''' becomes "0".
    ''' </summary>
    Public Function iPolSA(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart()

        Dim ReName As String = " "
        Dim rVal As String

        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")
        ' ".00" is removed before non-digits are stripped, so the decimal part adds no zeros. For
        ' example, "1,5S0.00" becomes "1,550.00", then "1,550", then "1550".
        SendVal = Replace(SendVal, ".00", "")

        rVal = Regex.Replace(SendVal, "[^0-9]", "")

        ReName = Replace(rVal, " ", "")

        If ReName = "" Then
            ReName = "0"
        End If

        Return ReName
    End Function

    ''' <summary>
    ''' Takes the last six characters of the trimmed text and keeps digits after the look-alike
    ''' swaps. For example, "ENDOW 814" gives "OW 814", then "814".
    ''' </summary>
    Public Function iPolPlan(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart()
        SendVal = SendVal.TrimEnd(" "c)

        Dim ReName As String = " "
        Dim rVal As String


        ' Substring throws ArgumentOutOfRangeException when the trimmed text is shorter than six
        ' characters.
        SendVal = SendVal.Substring(SendVal.Length - 6)


        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "Q", "0")
        SendVal = Replace(SendVal, ".00", "")

        rVal = Regex.Replace(SendVal, "[^0-9]", "")

        ReName = Replace(rVal, " ", "")

        If ReName = "" Then
            ReName = "0"
        End If

        Return ReName
    End Function

    ''' <summary>
    ''' Reads at most the first three characters and turns look-alikes, including "i", into digits
    ''' before keeping only digits.
    ''' </summary>
    Public Function iPolTerm(ByVal SendVal As String) As String
        SendVal = SendVal.TrimStart()
        SendVal = SendVal.TrimStart(" "c)

        Dim ReName As String = " "
        Dim rVal As String

        SendVal = Mid(SendVal, 1, 3)

        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "Ô", "0")
        SendVal = Replace(SendVal, "?", "3")
        SendVal = Replace(SendVal, "S", "5")
        SendVal = Replace(SendVal, "i", "1")
        SendVal = Replace(SendVal, "Q", "0")
        SendVal = Replace(SendVal, ".00", "")

        rVal = Regex.Replace(SendVal, "[^0-9]", "")

        ReName = Replace(rVal, " ", "")

        ' A result of exactly "0" is returned as "10". An empty result is returned as "0". For
        ' example, "2i years" gives "2i ", then "21 ", then "21".
        If ReName = "0" Then
            ReName = "10"
        End If

        If ReName = "" Then
            ReName = "0"
        End If

        Return ReName
    End Function

#End Region

#End Region

End Class
