''' <summary>
''' Shows pension figures derived from a maturity value held in the shared field MatStVal, which
''' must be set before the form opens. The load handler and both combo-box handlers run the same
''' calculation: the chosen percentage gives a purchase amount, and the remainder divided by
''' Common.FirstYear_Tax189 gives a year count. That count, the age at maturity and the pension type
''' number go to AllCal.PensionFlow, whose first four results fill four text boxes. Each run also
''' writes the chosen percentage and pension type into Common for other code to read.
''' </summary>
Public Class PenOpt
    ''' <summary>
    ''' Shared so other code can store the maturity value before this form loads; while it stays 0,
    ''' the purchase amount and year count are both 0.
    ''' </summary>
    Public Shared MatStVal As Integer = 0

    Private Sub PenOpt_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Setting SelectedIndex can raise the SelectedIndexChanged handlers, so the figures may be
        ' computed more than once while loading.
        txtMatReturn.SelectedIndex = 0
        txtMatType.SelectedIndex = 0
        Dim maturity As Integer = Val(txtAge.Text)
        Dim pTerm As Integer = Val(txtTerm.Text)
        ' The pension type number comes from the first two characters of the selected item, for
        ' example "3 Plan" gives "3 " and then 3.
        Dim pensionNo As Integer = Val(Mid(txtMatType.Text, 1, 2).Replace(" ", ""))
        Dim secRet As Integer
        Dim purPrice, AnnRet, years As Integer
        Dim StVal As Integer
        StVal = Val(PenOpt.MatStVal)
        PenOpt.MatStVal = StVal
        AnnRet = Val(txtMatReturn.Text)
        Common.PensionRet818 = Val(txtMatReturn.Text)
        Common.pensionNo = Val(Mid(txtMatType.Text, 1, 2))
        ' Math.Round rounds halves to even. For example, 100000 at 40 percent gives 40000, which
        ' leaves 60000 to divide by Common.FirstYear_Tax189.
        purPrice = Math.Round(StVal * AnnRet / 100)
        years = Math.Round((StVal - purPrice) / Common.FirstYear_Tax189)
        txtMatAmount.Text = purPrice
        Dim PenDet() As Double
        ' The call passes the age at maturity (age plus term).
        PenDet = AllCal.PensionFlow(maturity + pTerm, pensionNo, years)
        txtY.Text = PenDet(0)
        txtH.Text = PenDet(1)
        txtQ.Text = PenDet(2)
        txtM.Text = PenDet(3)
    End Sub

    ''' <summary>
    ''' Recomputes everything when the percentage changes.
    ''' </summary>
    Private Sub txtMatReturn_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtMatReturn.SelectedIndexChanged
        Dim maturity As Integer = Val(txtAge.Text)
        Dim pTerm As Integer = Val(txtTerm.Text)
        Dim pensionNo As Integer = Val(Mid(txtMatType.Text, 1, 2).Replace(" ", ""))
        Dim secRet As Integer
        Dim purPrice, AnnRet, years As Integer
        Dim StVal As Integer
        StVal = PenOpt.MatStVal
        secRet = Val(txtMatReturn.Text)
        Common.PensionRet818 = Val(txtMatReturn.Text)
        Common.pensionNo = Val(Mid(txtMatType.Text, 1, 2))
        AnnRet = secRet
        purPrice = Math.Round(StVal * AnnRet / 100)
        years = Math.Round((StVal - purPrice) / Common.FirstYear_Tax189)
        txtMatAmount.Text = purPrice
        Dim PenDet() As Double
        PenDet = AllCal.PensionFlow(maturity + pTerm, pensionNo, years)
        txtY.Text = PenDet(0)
        txtH.Text = PenDet(1)
        txtQ.Text = PenDet(2)
        txtM.Text = PenDet(3)
    End Sub

    ''' <summary>
    ''' Recomputes everything when the pension type changes.
    ''' </summary>
    Private Sub txtMatType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles txtMatType.SelectedIndexChanged
        Dim maturity As Integer = Val(txtAge.Text)
        Dim pTerm As Integer = Val(txtTerm.Text)
        Dim pensionNo As Integer = Val(Mid(txtMatType.Text, 1, 2).Replace(" ", ""))
        Dim secRet As Integer
        Dim purPrice, AnnRet, years As Integer
        Dim StVal As Integer
        StVal = Val(PenOpt.MatStVal)
        secRet = Val(txtMatReturn.Text)
        Common.PensionRet818 = Val(txtMatReturn.Text)
        Common.pensionNo = Val(Mid(txtMatType.Text, 1, 2).Replace(" ", ""))
        AnnRet = secRet
        purPrice = Math.Round(StVal * AnnRet / 100)
        years = Math.Round((StVal - purPrice) / Common.FirstYear_Tax189)
        txtMatAmount.Text = purPrice
        Dim PenDet() As Double
        PenDet = AllCal.PensionFlow(maturity + pTerm, pensionNo, years)
        txtY.Text = PenDet(0)
        txtH.Text = PenDet(1)
        txtQ.Text = PenDet(2)
        txtM.Text = PenDet(3)
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Unchecks toPension on NewSinglePlan before closing, whereas Button2 only closes.
        My.Forms.NewSinglePlan.toPension.Checked = False
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
