' Declares the designer half of a Windows Forms window: the controls it hosts, a large block of
' class-level fields holding per-instance calculation, name and contact values, a constructor and
' a Dispose override. The constructor only calls InitializeComponent, which must run before any
' control field is used, because every WithEvents field is Nothing until then. The non-control
' fields start at their language defaults (0, Nothing or False) for each new form instance and
' keep those values until assigned, so readers must allow for those starting values. Dispose
' releases the components container first and then the base Form.
Imports System.Data.SqlClient
Imports System.Data.OleDb


Imports System.Data.SQLite

Imports System.Drawing.Drawing2D

Imports AxAcroPDFLib


Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Net.Mail
Imports System.Net.Mime

Imports System.IO.Compression

Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Windows.Forms.PrintDialog
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Status
Imports System.Windows.Forms
Imports System.Management
Imports System.Text.RegularExpressions.Regex

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GeneratePresentation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from elsewhere in the assembly, and WithEvents keeps
    ''' Handles clauses bound to whatever instance the field holds, so assigning a new control to
    ''' one of these fields moves its handlers to the new instance.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnEffIRR As System.Windows.Forms.Button
    Friend WithEvents cboIRR As System.Windows.Forms.ComboBox
    Friend WithEvents btnwhatHappensif As System.Windows.Forms.Button
    Friend WithEvents btnPackComposition As System.Windows.Forms.Button
    Friend WithEvents chFABrateX As System.Windows.Forms.CheckBox
    Friend WithEvents chIRRx As System.Windows.Forms.CheckBox
    Friend WithEvents chBonRateX As System.Windows.Forms.CheckBox
    Friend WithEvents btnShowXray As System.Windows.Forms.Button
    Friend WithEvents btnPrintPlanWriteUP As System.Windows.Forms.Button
    Friend WithEvents btnSMS As System.Windows.Forms.Button
    Friend WithEvents btnSendEmail As System.Windows.Forms.Button
    Friend WithEvents btnCompose As System.Windows.Forms.Button
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Acopy As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents PicCover As System.Windows.Forms.PictureBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LblPlanType As System.Windows.Forms.Label
    Friend WithEvents NewPlanName As System.Windows.Forms.ComboBox
    Friend WithEvents PicPDF As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Column fields are declared separately from the grids so code can reach a column through its
    ''' field rather than by position; renaming one breaks every reference to that field.
    ''' </summary>
    Friend WithEvents PensionView As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PensionView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn59 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn60 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The AxAcroPDFLib interop wrapper hosts an ActiveX control, so the matching COM control must
    ''' be registered on the machine or creating the form fails.
    ''' </summary>
    Friend WithEvents AxAcroPDF1 As AxAcroPDFLib.AxAcroPDF
    Friend WithEvents logos As System.Windows.Forms.PictureBox
    Friend WithEvents Waitpic As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' An upper bound of 50 gives each array 51 elements, indices 0 to 50, all Nothing until
    ''' written; index 51 throws IndexOutOfRangeException.
    ''' </summary>
    Dim sss(50) As String
    Dim Lines(50) As String
    Dim MatAmt913 As Double
    ''' <summary>
    ''' The explicit = 0 matches the Integer default, so these four counters start at zero for every
    ''' new instance.
    ''' </summary>
    Dim YPen As Integer = 0
    Dim HPen As Integer = 0
    Dim QPen As Integer = 0
    Dim MPen As Integer = 0
    Dim LA913 As Double
    Dim xSOcount As Integer
    Dim MR811 As Double
    ''' <summary>
    ''' Penrate is the one Public field in this list and can be read or set from outside the form;
    ''' each other class-level Dim field is Private.
    ''' </summary>
    Public Penrate As Double
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until ReDim or assignment; indexing it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Dim PensionType() As String
    Dim xHigherSV As Double
    Dim IfFABincluded As String
    Dim CltName As String
    Dim fvBOY165 As Double
    Dim fvEOY165 As Double
    Dim xAnnualisedPremiumforSV As Double
    ''' <summary>
    ''' Like PensionType, this array is Nothing until sized.
    ''' </summary>
    Dim mrate() As Double
    Dim So_Amt As Double
    Dim So_RiskCover As Double
    Dim LoyaltyAmount As Double
    Dim PLAN165svmatVALUE As Double
    Dim GotBonusRate As Double
    Dim GotFABRate As Double
    Dim GotLArate As Double
    Dim GotIRR As String
    Dim SecondLANametitle As String
    Dim SecondLaName As String
    Dim txt01 As String
    Dim v01 As String
    Dim txt02 As String
    Dim txtsa As String
    Dim txt03 As String
    Dim txtptyrs As String
    Dim txt04 As String
    Dim txt06 As String
    Dim txtpptyrs As String
    Dim txt05 As String
    Dim txtPlancode As String
    Dim firstpara As String
    Dim PreviousSV As Double
    Dim ArrCtr As Integer
    Dim CallCtr As Integer
    Dim FABrate As Double
    Dim svfactor As Double
    Dim PaidUpFactorMB As Double
    Dim itisULIP As Boolean
    Dim PoltermCtr As Integer
    Dim xPrmTerm As Integer
    Dim xPlanCode As String
    Dim xpsrno1 As String
    Dim xpsrno2 As String
    Dim xcsrno As Integer
    Dim xYear As Integer
    Dim xAnnualisedPremiumForMaturity As Double
    Dim xAnnualisedPremiumPT As Double
    Dim xtaxsaved As Double
    Dim xmult As Double
    Dim xprojectedLA As Double
    Dim xFundGrowthRate As Double
    Dim xSinglePremium As Double
    Dim xAllocationChargeRate As Double
    Dim xAllocationCharge As Double
    Dim xAnnuityMode As String
    Dim xAnnuityAmount As Double
    Dim xAnnuityType As String
    Dim xCoverPlanCode As String
    Dim xmortalityRate As Double
    Dim xMortalityCharge As Double
    Dim xMortalitySA As Double
    Dim xFVBOY As Double
    Dim xFVEOY As Double
    Dim xABchargeRate As Double
    Dim xABcharge As Double
    Dim xCIRbenSA As Double
    Dim xCIcharge As Double
    Dim xChargesExceptFMC As Double
    Dim xFundValueBeforeCharge As Double
    Dim xInvestibleFund As Double
    Dim xFundType As String
    Dim xFundAfterGrowth As Double
    Dim xFMC As Double
    Dim xfmcrate As Double
    Dim xPolAdminCh As Double
    ''' <summary>
    ''' The savedx fields mirror x fields of the same stem, but their types do not all match:
    ''' SavedXage is Integer while xAge is String. Copying between them converts text to a number,
    ''' which throws InvalidCastException on non-numeric text such as an empty age.
    ''' </summary>
    Dim savedxpsr1 As String
    Dim savedxpsr2 As String
    Dim savedxcsrno As Integer
    Dim SavedXage As Integer
    Dim savedxyear As Integer
    Dim savedxSA As Double
    Dim savedxMultiplier As Double
    Dim savedxBonusRate As Double
    Dim savedxBonusAmount As Double
    Dim savedxFabRate As Double
    Dim savedxFabAmount As Double
    Dim savedxLArate As Double
    Dim savedxLAamount As Double
    Dim savedxaccsa As Double
    Dim savedxtrsa As Double
    Dim savedxcirsa As Double
    Dim savedxAnnualisedPremium As Double
    Dim savedxTaxSaved As Double
    Dim savedxAnnualisedPremiumPT As Double
    Dim savedxSVamount As Double
    Dim savedxLoanAmount As Double
    Dim savedxMatSBamount As Double
    Dim savedxNaturalRiskCover As Double
    Dim savedxAccidentRiskCover As Double
    Dim MC As Double
    Dim CIC As Double
    Dim ZZtaxSaved As Double
    Dim csrnametitle As String
    Dim csrname As String
    Dim csradd As String
    Dim csrmobile As String
    Dim csremailid As String

    Dim AgentFName As String
    Dim AgentmnAME As String
    Dim AgentLName As String
    Dim AgentEmail As String
    Dim AgentMobile As String

    Dim AgentTelephone As String
    Dim AgentTelephone2 As String
    Dim AgentTelephone3 As String
    Dim Agentaddress1 As String
    Dim Agentaddress2 As String
    Dim Agentaddress3 As String
    Dim Agentpincode As String
    Dim AgentCompany As String
    Dim AgentWebSite As String

    ''' <summary>
    ''' One As clause in VB.NET applies to every name in the list, so all ten m_ fields are String.
    ''' </summary>
    Dim m_brM, m_ChM, m_DisC, m_DivM, m_Lic, m_Lirt, m_mdrt, m_mdrtnew1, m_mdrtnew2, m_zonM As String
    Dim xName As String
    Dim xDepName As String
    ''' <summary>
    ''' xAge and xDepAge hold text, so arithmetic on them depends on conversion at the point of use.
    ''' </summary>
    Dim xAge As String
    Dim xDepAge As String
    Dim xSA As Double
    ''' <summary>
    ''' XMode is text, unlike the numeric xModePremium beside it.
    ''' </summary>
    Dim XMode As String
    Dim xModePremium As Double
    Dim xPolterm As Integer
    ''' <summary>
    ''' xPPT is String while xPrmTerm and xPolterm are Integer, so comparing them needs a conversion
    ''' first.
    ''' </summary>
    Dim xPPT As String
    Dim xABsa As Double
    Dim xTRSA As Double
    Dim xTaxRate As Double
    Dim xCIRsa As Double
    ''' <summary>
    ''' Premium fields form a grid: each of the Yly, Hly, Qly, Mly, MlyORD and SinglePrm groups has
    ''' one field each for Base, Acc, TR, CIR and PWB, and a total per group follows the grid.
    ''' Keeping the groups parallel keeps every mode covered when a component is added.
    ''' </summary>
    Dim xYlyPrmBase As Double
    Dim xYlyPrmAcc As Double
    Dim xYlyPrmTR As Double
    Dim xYlyPrmCIR As Double
    Dim xYlyPrmPWB As Double
    Dim xHlyPrmBase As Double
    Dim xHlyPrmAcc As Double
    Dim xHlyPrmTR As Double
    Dim xHlyPrmCIR As Double
    Dim xHlyPrmPWB As Double
    Dim xQlyPrmBase As Double
    Dim xQlyPrmAcc As Double
    Dim xQlyPrmTR As Double
    Dim xQlyPrmCIR As Double
    Dim xQlyPrmPWB As Double
    Dim xMlyPrmBase As Double
    Dim xMlyPrmAcc As Double
    Dim xMlyPrmTR As Double
    Dim xMlyPrmCIR As Double
    Dim xMlyPrmPWB As Double
    Dim xMlyORDBase As Double
    Dim xMlyORDAcc As Double
    Dim xMlyORDTR As Double
    Dim xMlyORDCIR As Double
    Dim xMlyORDPWB As Double
    Dim xSinglePrmBase As Double
    Dim xSinglePrmAcc As Double
    Dim xSinglePrmTR As Double
    Dim xSinglePrmCIR As Double
    Dim xSinglePrmPWB As Double
    Dim xTotalYlyPrm As Double
    Dim xTotalHlyPrm As Double
    Dim xTotalQlyPrm As Double
    Dim xTotalMlyECSprm As Double
    Dim xTotalMlyORDPrm As Double
    Dim xTotalSinglePrm As Double
    ''' <summary>
    ''' The xSP group has only Base, Acc, TR and CIR, with no PWB field, unlike the groups above.
    ''' </summary>
    Dim xSPBase As Double
    Dim xSPAcc As Double
    Dim xSPTR As Double
    Dim xSPCIR As Double

    ''' <summary>
    ''' The CMB block repeats the x layout with four SA fields, the same premium grid and the same
    ''' per-group totals, so a component added to one block has a counterpart to add in the other.
    ''' </summary>
    Dim CMBBaseSA As Double
    Dim CMBaccSA As Double
    Dim CMBTRSA As Double
    Dim CMBCIRSA As Double
    Dim CMBYlyPrmBase As Double
    Dim CMBYlyPrmAcc As Double
    Dim CMBYlyPrmTR As Double
    Dim CMBYlyPrmCIR As Double
    Dim CMBYlyPrmPWB As Double
    Dim CMBHlyPrmBase As Double
    Dim CMBHlyPrmAcc As Double
    Dim CMBHlyPrmTR As Double
    Dim CMBHlyPrmCIR As Double
    Dim CMBHlyPrmPWB As Double
    Dim CMBQlyPrmBase As Double
    Dim CMBQlyPrmAcc As Double
    Dim CMBQlyPrmTR As Double
    Dim CMBQlyPrmCIR As Double
    Dim CMBQlyPrmPWB As Double
    Dim CMBMlyPrmBase As Double
    Dim CMBMlyPrmAcc As Double
    Dim CMBMlyPrmTR As Double
    Dim CMBMlyPrmCIR As Double
    Dim CMBMlyPrmPWB As Double
    Dim CMBMlyORDBase As Double
    Dim CMBMlyORDAcc As Double
    Dim CMBMlyORDTR As Double
    Dim CMBMlyORDCIR As Double
    Dim CMBMlyORDPWB As Double
    Dim CMBSinglePrmBase As Double
    Dim CMBSinglePrmAcc As Double
    Dim CMBSinglePrmTR As Double
    Dim CMBSinglePrmCIR As Double
    Dim CMBSinglePrmPWB As Double
    Dim CMBTotalYlyPrm As Double
    Dim CMBTotalHlyPrm As Double
    Dim CMBTotalQlyPrm As Double
    Dim CMBTotalMlyECSprm As Double
    Dim CMBTotalMlyORDPrm As Double
    Dim CMBTotalSinglePrm As Double

    Dim COMBOIncomeTaxSaving As Double
    Dim COMBONetAnnualisedPremiumAfterTax As Double

    Dim GTPremium As Double
    Dim GTTax As Double
    Dim GTNetPremium As Double
    Dim GTSBMAT As Double

    Dim PlanNameonLH As String
    Dim PremiumBeforeTax As Double
    Dim PremiumAfterTax As Double
    Dim TaxSaved As Double
    Dim SBMat As Double

    ''' <summary>
    ''' Both ends of each pair start at 0.0, so a minimum has to be seeded from a first real value
    ''' before comparisons, or it stays at 0 for positive inputs.
    ''' </summary>
    Dim MinNRC As Double
    Dim MaxNRC As Double
    Dim MinARC As Double
    Dim Maxarc As Double

    Dim ModeStoredForCombo As String
    ''' <summary>
    ''' FieldName is unsized and Nothing until assigned, as is GoalDefinitions below.
    ''' </summary>
    Dim FieldName() As String
    ''' <summary>
    ''' Starts False for each new form instance.
    ''' </summary>
    Dim firstParaDone As Boolean
    Dim GoalDefinitions() As String
    ''' <summary>
    ''' GoalCount starts at 0 and is a separate Integer from the GoalDefinitions array, so the two
    ''' change independently.
    ''' </summary>
    Dim GoalCount As Integer
    Dim LoyaltyAmtAtTheEndofPrevYear As Double
    Dim GMARate As Double

    ''' <summary>
    ''' InitializeComponent creates and lays out every control field. Any code added here must
    ''' follow the call, since the controls are Nothing before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' window handle and base resources are still released.
        Try
            ' components is Nothing when no container-owned components were created, and disposing
            ' is False on the finalizer path, where other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last so the base Form disposes its child controls and releases its handle after
            ' the container has been cleaned up.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
