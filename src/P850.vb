' Declares one part of a Windows Forms window that holds two data grids, DGVPEN and DVPlan, with
' their text columns, plus private per-window state and a large set of Shared public fields. The
' constructor runs InitializeComponent so that the control fields are set before the window is
' used. Dispose releases the component container before the base form cleans up. Because the
' Shared fields belong to the class rather than to any one window, a value written through one
' window or by other code stays visible to every later window until it is overwritten.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class P850
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's cleanup run even if disposing the container throws, so
        ' window handles are still released.
        Try
            ' disposing is False when the call comes from the finalizer, and managed objects must
            ' not be touched then; the Nothing check avoids a null reference when the container
            ' was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on every path, including after an exception from components.Dispose.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these columns, and assigning a new object to a field
    ''' moves those handlers to it. Friend exposes each column to all code in the same assembly.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn62 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn64 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn65 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn66 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn67 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn68 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DGVPEN is one of the two grids on this window; the column fields around it are separate
    ''' variables, so replacing the grid does not replace them.
    ''' </summary>
    Friend WithEvents DGVPEN As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DVPlan is the second grid; its event handlers follow this field if it is reassigned.
    ''' </summary>
    Friend WithEvents DVPlan As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or given a size with
    ''' ReDim; indexing it before then throws NullReferenceException.
    ''' </summary>
    Dim safeHeaven() As Double
    Dim IRR As String
    Dim v1 As Integer
    Dim v2 As Integer
    ''' <summary>
    ''' Each new window starts with Page at 0, unlike the Shared fields below, which keep their
    ''' values between windows.
    ''' </summary>
    Dim Page As Integer = 0

    Dim TRiderRate As Double
    ''' <summary>
    ''' aopt2 is a public per-window field. Each window has its own copy, separate from the single
    ''' Shared aopt further down.
    ''' </summary>
    Public aopt2 As Integer = 0
    Dim CirRate As Double

    Dim PWBrate As Double

    ''' <summary>
    ''' In VB the 0 is the upper bound, so vals already holds one element at index 0 and is not
    ''' empty.
    ''' </summary>
    Dim vals(0) As Double
    ''' <summary>
    ''' These Boolean flags start as False for every new window.
    ''' </summary>
    Dim DOBEnteredBit As Boolean
    Dim AGEEnteredBit As Boolean
    Dim DOCEnteredBit As Boolean

    ''' <summary>
    ''' Shared Integer fields start at 0 once per application run, not once per window. Closing a
    ''' window does not reset them, and any code in the program can read or change them.
    ''' </summary>
    Public Shared FAB As Integer
    Public Shared FHPremium As Integer
    Public Shared FHTax_1 As Integer
    Public Shared FHTax_2 As Integer
    Public Shared FMPremium As Integer
    Public Shared FMTax_1 As Integer
    Public Shared FMTax_2 As Integer
    Public Shared FQPremium As Integer
    Public Shared FQTax_1 As Integer
    Public Shared FQTax_2 As Integer
    Public Shared FSingalPremium As Integer
    Public Shared FSingalTax As Integer
    Public Shared FYPremium As Integer
    Public Shared FYTax_1 As Integer
    Public Shared FYTax_2 As Integer
    Public Shared GA As Integer
    Public Shared LA As Integer
    Public Shared SUC As Integer
    ''' <summary>
    ''' Shared Double fields start at 0.0 and, like the Integers, are common to all windows.
    ''' </summary>
    Public Shared ageextrapremium As Double
    Public Shared annuityecs As Double
    Public Shared annuityhly As Double
    Public Shared annuityqly As Double
    Public Shared annuityyly As Double
    Public Shared aopt As Integer
    Public Shared ddab As Double
    Public Shared dplan_no As Double
    Public Shared dplan_no_h As Double
    Public Shared dplan_no_m As Double
    Public Shared dplan_no_q As Double
    Public Shared dplan_no_y As Double
    ''' <summary>
    ''' This field is an Integer. With implicit conversion allowed, a Double stored here is rounded
    ''' to the nearest whole number, and halves go to the even neighbour: 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Public Shared final_maturity_amount As Integer
    Public Shared hlysettlement As Integer
    Public Shared hrebatetbp As Double
    Public Shared htbp As Double
    Public Shared iage As Integer
    Public Shared iage_jointlife As Integer
    Public Shared id As Integer
    Public Shared ideferment_term As Integer
    Public Shared iplan_no As Integer
    Public Shared isa As Integer
    Public Shared mtbp As Double
    ''' <summary>
    ''' One Button reference is shared by every window. If it points at a control on a window that
    ''' has been disposed, it keeps pointing at that disposed control until it is reassigned.
    ''' </summary>
    Public Shared nidhi_calc As System.Windows.Forms.Button
    Public Shared optionSelected As Integer
    Public Shared pension_age As Integer
    Public Shared premiumecs As Double
    Public Shared premiumhly As Double
    Public Shared premiumqly As Double
    Public Shared premiumyly As Double
    Public Shared qrebatetbp As Double
    Public Shared qtbp As Double
    Public Shared rebate1 As Double
    Public Shared rebate2 As Double
    Public Shared rebate3 As Double
    Public Shared rebate4 As Double
    Public Shared rebatetbp As Double
    ''' <summary>
    ''' Shared String fields start as Nothing, so calling a member such as Length on them throws
    ''' until they are assigned.
    ''' </summary>
    Public Shared result As String
    ''' <summary>
    ''' Holds a System.Windows.Forms.View value; until it is assigned it is View.LargeIcon, the
    ''' member whose value is zero.
    ''' </summary>
    Public Shared rootView As System.Windows.Forms.View
    Public Shared sage As String
    Public Shared sage_jointlife As String
    Public Shared saopt As Integer
    Public Shared sdeferment_term As String
    Public Shared singlepremium As Double
    Public Shared sname As String
    Public Shared ssa As String
    Public Shared sterm As String
    Public Shared taxon1ypremecs As Double
    Public Shared taxon1ypremhly As Double
    Public Shared taxon1ypremqly As Double
    Public Shared taxon1ypremyly As Double
    Public Shared taxon2ypremecs As Double
    Public Shared taxon2ypremhly As Double
    Public Shared taxon2ypremqly As Double
    Public Shared taxon2ypremyly As Double
    Public Shared taxsaved As Integer
    Public Shared termriderpremium As Double
    Public Shared termridersa As Integer
    Public Shared total_death_sa As Integer
    Public Shared yearlypremium As Integer
    Public Shared yearspinnerposition As Integer
    Public Shared ylysettlement As Integer
    Public Shared yrebatetbp As Double
    Public Shared ytbp As Double

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, the control fields are Nothing, so any
    ''' setup added here belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
