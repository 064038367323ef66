''' <summary>
''' Shows a fixed list of form documents and opens the one the user picks. On load the form
''' positions itself, hides btnUpdate and adds each entry to grid D1, with a code label in the first
''' column and a description in the second. A double-click on a row strips the label prefix from the
''' first cell to get a file name, adds ".pdf" and starts that file from the Forms folder beside the
''' executable. The grid rows are the only link between the two handlers. The label format set at
''' load must therefore match the character offset the click handler cuts at.
''' </summary>
Public Class Licforms
    Dim DR As Integer
    Private Sub D1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles D1.CellDoubleClick
        ' This uses the clicked row (e.RowIndex). A double-click on a column header
        ' (RowIndex -1) or on the new-entry row opens nothing.
        If e.RowIndex < 0 OrElse D1.Rows(e.RowIndex).IsNewRow Then Exit Sub
        Dim r As Integer = e.RowIndex
        ' Only the first column is read. The description column plays no part in choosing the
        ' file.
        Dim v As String = D1.Item(0, r).Value
        ' Mid counts from 1. Every label here starts with the ten characters " Form  :  ", so
        ' reading from character 11 keeps just the code. For example, " Form  :  680" gives "680"
        ' and then "680.pdf". At most 100 characters are kept, and a label of ten characters or
        ' fewer yields only ".pdf".
        v = Mid(v, 11, 100) + ".pdf"
        ' The .NET Framework's Process.Start shell-executes the path, so the PDF opens in the
        ' default viewer. If the file is missing, it throws and a message is shown.
        Try
            ' The file name is joined to the startup folder with forward slashes, which Windows
            ' path handling accepts. For the row " Form  :  Chest X-Ray" the target is the startup
            ' folder's Forms\Chest X-Ray.pdf, spaces included.
            Process.Start(Application.StartupPath + "/Forms/" + v)
        Catch ex As Exception
            ' Only the exception text is shown. The handler then returns and the grid is left
            ' unchanged.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the form loads. It sets position and visibility, then fills the grid. Each
    ''' Rows.Add call appends a row, so the order of the calls below is the display order.
    ''' </summary>
    Private Sub Licforms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the window's position in pixels: 80 down and 260 across.
        Me.Top = 80
        Me.Left = 260
        ' Hidden on every load, before any rows are added.
        btnUpdate.Visible = False
        ' Each call passes two values, which fill the first two columns in order. The first value
        ' must keep the exact ten-character " Form  :  " prefix so the double-click handler cuts
        ' it off correctly.
        D1.Rows.Add(" Form  :  680", "Personal Statement regarding Health")
        D1.Rows.Add(" Form  :  460_Rev", "Personal Statement regarding health:For a New Policy on Own Life")
        D1.Rows.Add(" Form  :  700", "Personal Statement regarding health: For a Policy on another Life")
        D1.Rows.Add(" Form  :  3251", "Spl. MHR where Sum Proposed is more than Rs.15 lacs")
        D1.Rows.Add(" Form  :  3801", "Death Claim Discharge Form")
        D1.Rows.Add(" Form  :  3848", "Assignment For Valuable Consideration")
        D1.Rows.Add(" Form  :  Caesarean", "Past History of Ceasarean Section")
        D1.Rows.Add(" Form  :  Agricultureincome", "Certificate of Agricultural Income from Tehsildar")
        D1.Rows.Add(" Form  :  Army Personnel", "Army Personnel Questionnaire")
        D1.Rows.Add(" Form  :  3815", "Indemnity Bond in caase of Loss of Policy")
        D1.Rows.Add(" Form  :  502", "Aviation Question for Armed Services (Army)")
        D1.Rows.Add(" Form  :  503", "Aviation Question for Civilians (for those not in Army)")
        D1.Rows.Add(" Form  :  BimaAccount", "Proposal Form for Bima Account Plan ( I & II) ")
        D1.Rows.Add(" Form  :  300BN", "Proposal Form for Bima Nivesh")
        D1.Rows.Add(" Form  :  BST", "Blood Sugar Tolerance Report")
        D1.Rows.Add(" Form  :  Cat 1 Females Addendum", "Cat I Female Proposers employed in institutuion where NMS not applicable")
        D1.Rows.Add(" Form  :  CBC-ESR Report", "CBC ESR Report")
        D1.Rows.Add(" Form  :  3750", "Change of Nomination")
        D1.Rows.Add(" Form  :  Chest X-Ray", "Chest X-Ray Report")
        D1.Rows.Add(" Form  :  3825", "Maturity Discharge Form")
        D1.Rows.Add(" Form  :  5180", "Discharge Form Money Back/CashOption/Maturity in Triple Benefit policy")
        D1.Rows.Add(" Form  :  5074", "Discharge Form for Surrender Value")
        D1.Rows.Add(" Form  :  3334", "C.N.S.Questionnaire")
        D1.Rows.Add(" Form  :  SPQ001", "Questionnaire regarding tobacco/alchohol comsumption")
        D1.Rows.Add(" Form  :  506", "Diving Questionnaire (Armed Service/Commercial)")
        D1.Rows.Add(" Form  :  ECG Annexure", "ECG Annexure - to be comopleted by Medical Examiner")
        D1.Rows.Add(" Form  :  ELISA FOR HIV", "ELISA report for ruling out HIV")

        D1.Rows.Add(" Form  :  Prop Form - 802", "Proposal Form for Endowment Plus - Plan 802")
        D1.Rows.Add(" Form  :  003", "Declaration by Parents in children plan 102")
        D1.Rows.Add(" Form  :  043", "Specimen Signatures of Annuitant")
        D1.Rows.Add(" Form  :  300", "Prop Form - 300")
        D1.Rows.Add(" Form  :  340", "Prop Form - 340")
        D1.Rows.Add(" Form  :  360", "Prop Form - 360")
        ' Reuses code 3251 from an earlier row, so this row, that one and the later 3251 row all
        ' open the same 3251.pdf despite their different descriptions.
        D1.Rows.Add(" Form  :  3251", "Agents Confidential Report")
        D1.Rows.Add(" Form  :  400", "Additional Form to be completed in Jt. Life Policy")
        D1.Rows.Add(" Form  :  500", "Occupation Query Form")
        D1.Rows.Add(" Form  :  720", "Personal Statement Regarding Health")
        D1.Rows.Add(" Form  :  902", "Prop Form - Health Protection Plus")
        D1.Rows.Add(" Form  :  903", "Prop Form - Health Insurance")
        D1.Rows.Add(" Form  :  3179A", "Consent for clause 4(B)")
        D1.Rows.Add(" Form  :  3237", "Nomination in Jt. Life policy")
        D1.Rows.Add(" Form  :  3251B", "Income & Insurance particulars")
        D1.Rows.Add(" Form  :  3260", "Declaration when Standard Age Proof is not submitted")
        D1.Rows.Add(" Form  :  3264", "Nomination form")
        D1.Rows.Add(" Form  :  3265", "Nomination form - Minor Nominee")
        D1.Rows.Add(" Form  :  3208", "Declaration by Guardian/Parent in Jeevan Kishore Plan")
        D1.Rows.Add(" Form  :  3307", "E C G report")
        D1.Rows.Add(" Form  :  3320A", "Blood Sugar Tolerance report")
        D1.Rows.Add(" Form  :  3338", "Special Blood Sugar Tolerance report")
        D1.Rows.Add(" Form  :  3341", "Report from Gynaecologist")
        D1.Rows.Add(" Form  :  3342", "CBC/ESR Report ")
        D1.Rows.Add(" Form  :  3343", "SMA 12")
        D1.Rows.Add(" Form  :  3344", "SMA 27")
        D1.Rows.Add(" Form  :  3738", "Appointment of Appointee where nomieminee is minor")
        D1.Rows.Add(" Form  :  3740", "Revocation of Appointment of Appointee")
        D1.Rows.Add(" Form  :  3741", "Appointment of Fresh Appointee")
        D1.Rows.Add(" Form  :  3751", "Cancellation of Nomination")
        D1.Rows.Add(" Form  :  3756", "Indemnity Bond - loss of policy document")
        D1.Rows.Add(" Form  :  3762", "Indemnity Bond - loss of policy document")
        ' Same code as the earlier 3815 row, so both open 3815.pdf.
        D1.Rows.Add(" Form  :  3815", "Indemnity Bond by surety- loss of policy document")
        D1.Rows.Add(" Form  :  5049", "Personal Statement regarding health - revival")
        D1.Rows.Add(" Form  :  3783A", "Claimants Statement - Non Early Death Claim")
        D1.Rows.Add(" Form  :  HAEMOGRAM", "Special Medical Report")
        D1.Rows.Add(" Form  :  Questionnaires", "A few questionnaire forms")
        D1.Rows.Add(" Form  :  3510", "Declaration that policy has not been assigned to any one.")
        D1.Rows.Add(" Form  :  KMI", "Key Man Insurance Questionnaire")
        D1.Rows.Add(" Form  :  LIPIDOGRAM", "Report about Cholestrol,  HDL, LDL, Triglycerides")
        D1.Rows.Add(" Form  :  MR", "Medical Examiners Report")
        D1.Rows.Add(" Form  :  Merchant Marine", "Merchant Marine Questionnaire")
        D1.Rows.Add(" Form  :  MultiProposal", "Addendum for multiple proposal on one life")
        D1.Rows.Add(" Form  :  Physician Report", "Physician's Report")
        D1.Rows.Add(" Form  :  3293", "Parent's undertaking for use of fund for the benefit  of minor")
        D1.Rows.Add(" Form  :  Opthalmic", "Opthalmic report")
        D1.Rows.Add(" Form  :  3783", "Claimant's Statement")
        D1.Rows.Add(" Form  :  PFQ", "Personal Financial Questionnaire")
        D1.Rows.Add(" Form  :  3309", "RUA")
        D1.Rows.Add(" Form  :  SBT12", "SBT 12 Report")
        D1.Rows.Add(" Form  :  SBT13", "SBT 13 Report")
        D1.Rows.Add(" Form  :  SBT18", "SBT 18 Report")
        D1.Rows.Add(" Form  :  SMA12", "SMA 12 Report")
        D1.Rows.Add(" Form  :  SMA18", "SMA 18 Report")
        D1.Rows.Add(" Form  :  SMA27", "SMA 27 Report")
        ' The third row with code 3251, again opening 3251.pdf.
        D1.Rows.Add(" Form  :  3251", "Special Moral Hazard Report")
        D1.Rows.Add(" Form  :  SPECIAL MHR - WIDOWS", "Special Moral Hazard Report (IN CASE OF WIDOW PROPOSERS)")
        ' Same code as the earlier 3510 row, so both open 3510.pdf.
        D1.Rows.Add(" Form  :  3510", "Application to surrender")
        D1.Rows.Add(" Form  :  TMT", "Treadmill Test Report")
        D1.Rows.Add(" Form  :  913", "913 Declaration")
        D1.Rows.Add(" Form  :  NEFT", "NEFT Form")
        D1.Rows.Add(" Form  :  P3783A", "Claimants Statement Form")
        ' The IPR-F rows follow the same pattern and open IPR-F300.pdf, IPR-F340.pdf and
        ' IPR-F360.pdf from the Forms folder.
        D1.Rows.Add(" Form  :  IPR-F300", "Fillable Form 300")
        D1.Rows.Add(" Form  :  IPR-F340", "Fillable Form 340")
        D1.Rows.Add(" Form  :  IPR-F360", "Fillable Form 360")


    End Sub
End Class
