' Shows a grid of plan names and opens the document linked to a row when it is double-clicked. The
' load handler fills grid D1. Each row has a display title in column 0 and a base file name in
' column 1. On double-click, column 1 goes to ImageFind, which looks in the ECircular folder under
' the startup path for a .pdf first and then an .htm. If a file is found it is opened with
' Process.Start; otherwise a message box reports it missing.
Imports System.IO
Public Class Bonusrate

    Private Sub Bonusrate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Column 1 must match a file name in ECircular exactly, minus the extension. Where the
        ' columns differ, only column 1 is searched: "New Endowment (Plan No. 814)" looks for "New
        ' Endowment 814.pdf", then "New Endowment 814.htm".
        D1.Rows.Add("845 Jeevan Umang", "845 Jeevan Umang")
        D1.Rows.Add("844 Aadhaar Shila", "844 Aadhaar Shila")
        D1.Rows.Add("843 Aadhaar Stambh", "843 Aadhaar Stambh")
        D1.Rows.Add("841 Bima Diamond", "841 Bima Diamond")
        D1.Rows.Add("838 Jeevan Pragati", "838 Jeevan Pragati")
        D1.Rows.Add("836 Jeevan Labh", "836 Jeevan Labh")
        D1.Rows.Add("834 JEEVAN TARUN", "834 JEEVAN TARUN")
        D1.Rows.Add("833 JEEVAN LAKSHYA", "833 JEEVAN LAKSHYA")
        D1.Rows.Add("831 JEEVAN SANGAM", "831 JEEVAN SANGAM")
        D1.Rows.Add("832 NEW CHILDREN’S MONEY BACK PLAN", "832 NEW CHILDREN’S MONEY BACK PLAN")
        D1.Rows.Add("830 Limited Premium Endowment", "830 Limited Premium Endowment")
        D1.Rows.Add("JEEVAN RAKSHAK Plan No.827", "JEEVAN RAKSHAK Plan No.827")
        D1.Rows.Add("Amulya Jeevan - II (Plan No. 823)", "Amulya Jeevan - II 823")
        D1.Rows.Add("Anmol Jeevan - II (Plan No. 822)", "Anmol Jeevan - II 822")
        D1.Rows.Add("New Endowment (Plan No. 814)", "New Endowment 814")
        D1.Rows.Add("New Jeevan Anand (Plan No. 815)", "New Jeevan Anand 815")
        D1.Rows.Add("New Bima Bachat (Plan No. 816)", "New Bima Bachat 816")
        D1.Rows.Add("Single Premium Endowment (Plan No. 817)", "Single Premium Endowment 817")
        D1.Rows.Add("New Mony Back (Plan No. 820)", "New Mony Back 820")
        D1.Rows.Add("New Mony Back (Plan No. 821)", "New Mony Back 821")
        D1.Rows.Add("JEEVAN AROGYA (Plan No. 904)", "Jeevan Arogya 904")
        D1.Rows.Add("MONEY PLUS  PLAN (Plan No. 180)", "Money Plus")
        ' The extra spaces are only in the displayed title; the lookup uses column 1, "Pension
        ' Plus", which has none.
        D1.Rows.Add(" PENSION PLUS (Plan No. 803) ", "Pension Plus")
        D1.Rows.Add("Amulya Jeevan Plan (Without Profits) (Plan No. 177)", "Amulya Jeevan")


        D1.Rows.Add("BIMA ACCOUNT - I (Plan No. 805)", "Bima Account - I")
        D1.Rows.Add("BIMA ACCOUNT - II", "Bima Account - II")
        D1.Rows.Add("Bima Bachat ( Plan No.175 )", "Bima Bachat")
        D1.Rows.Add("CAREER PLAN – WITH PROFITS  (PLAN No. 184)  ", "Child Career Plan")
        D1.Rows.Add("ENDOWMENT PLUS (Plan No. 802)", "Endowment Plus")
        D1.Rows.Add("FLEXI PLUS (Plan No. 811)", "Flexi Plus")
        D1.Rows.Add("FUTURE PLAN – WITH PROFITS  (PLAN No. 185)", "Child Future Plan")
        D1.Rows.Add("HEALTH PROTECTION PLUS (Plan No. 902)", "Health Protection Plus")
        D1.Rows.Add("JEEVAN AASTHA (PLAN No. 195)", "Jeevan Aastha")
        D1.Rows.Add("Jeevan Seltavex- VI (Plan No. 189)", "Jeevan Seltavex- VI")
        D1.Rows.Add("Jeevan Amrit  (Plan No. 186)", "Jeevan Amrit")
        D1.Rows.Add("JEEVAN ANKUR (Plan No. 807)", "Jeevan Ankur")
        D1.Rows.Add("JEEVAN BHARATI-I (PLAN No. 192)", "Jeevan Bharati-I")
        D1.Rows.Add("Jeevan Madhur  (Plan No. 182)", "Jeevan Madhur")
        D1.Rows.Add("JEEVAN NISCHAY (PLAN No. 199)", "Jeevan Nischay")
        D1.Rows.Add("JEEVAN SAATHI PLUS (Plan No. 197)", "Jeevan Saathi Plus")
        D1.Rows.Add("JEEVAN SARAL– WITH PROFITS( Table No. 165 )  ", "Jeevan Saral")
        D1.Rows.Add("Jeevan Tarang (With Profits) Plan (Plan No. 178)", "Jeevan Tarang")
        D1.Rows.Add("JEEVAN VARSHA (PLAN No. 196)", "Jeevan Varsha")
        D1.Rows.Add("JEEVAN VRIDDHI (PLAN No. 808)", "Jeevan Vriddhi")
        D1.Rows.Add("Komal Jeevan (Table No. 159)     ", "Komal Jeevan")
        D1.Rows.Add("MARKET PLUS (Plan No. 181)", "Market Plus")

        D1.Rows.Add("MONEY PLUS - I  (Plan No. 193)", "Money Plus-I")
        D1.Rows.Add("New Bima Gold  (Plan No. 179)", "New Bima Gold")
        D1.Rows.Add("New Jeevan Nidhi (Plan No. 812)", "New Jeevan Nidhi")
        D1.Rows.Add("PROFIT PLUS (Plan No. 188)", "PROFIT PLUS")
        D1.Rows.Add("SAMRIDHI PLUS (Plan No. 804)", "Samridhi Plus")
        D1.Rows.Add("WEALTH PLUS (Plan No. 801)", "Wealth Plus")

    End Sub

    Private Sub D1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D1.CellDoubleClick

        Dim i As Integer
        Dim I_Title As String
        ' The row comes from CurrentRow rather than from the event arguments, so the lookup uses
        ' whichever row holds the current cell.
        i = D1.CurrentRow.Index
        I_Title = D1.Item(1, i).Value
        ' The result is either the existing file name with its real extension or the text "Not
        ' Found", which acts as a marker value.
        I_Title = ImageFind(I_Title & ".pdf")
        ' The success branch exits the method after opening the file, so the message box below is
        ' reached only for "Not Found".
        If I_Title = "Not Found" Then
        Else
            ' Passing a document path to Process.Start opens it in the application associated with
            ' its extension.
            Process.Start(Application.StartupPath & "/ECircular/" & I_Title)
            Exit Sub
        End If
        MsgBox("File Not Found.........", MsgBoxStyle.Information, m.strCompany)


    End Sub
    ''' <summary>
    ''' Tries "&lt;name&gt;.pdf", then the same name with "htm", and returns the first one that
    ''' exists. It returns "Not Found" if neither exists or the folder is absent.
    ''' </summary>
    Private Function ImageFind(ByVal fileName As String)

        If Directory.Exists(Application.StartupPath & "/ECircular/") Then
            If File.Exists(Application.StartupPath & "/ECircular/" & fileName) Then
            Else
                ' Replace swaps every lowercase "pdf" in the string, not only the extension: "836
                ' Jeevan Labh.pdf" becomes "836 Jeevan Labh.htm".
                fileName = Replace(fileName, "pdf", "htm")
                If File.Exists(Application.StartupPath & "/ECircular/" & fileName) Then
                Else
                    fileName = "Not Found"
                End If
            End If
        Else
            ' A missing folder gives the same result as a missing file, so the caller shows the
            ' same message in both cases.
            fileName = "Not Found"
        End If
        Return fileName
    End Function
End Class
