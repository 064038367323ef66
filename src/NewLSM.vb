' Declares the designer-maintained half of a Windows Form, whose controls are built by
' InitializeComponent when the form is constructed. The form owns a components container that
' Dispose releases before the base form finishes its own cleanup. Controls live in WithEvents
' fields so that handlers can attach to them through Handles clauses. Below them, private numeric,
' string and flag fields hold working values for the life of each form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class NewLSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any code that touches the control
    ''' fields must run after construction.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is disposed even if releasing the components
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True),
            ' not during finalization, and only when a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs on both paths so the window handle and the base form's own
            ' resources are always released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind with Handles clauses, and rebinding happens
    ''' automatically if a field is assigned a new control.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVB As System.Windows.Forms.TextBox
    Friend WithEvents txtPV As System.Windows.Forms.TextBox
    Friend WithEvents txtSV As System.Windows.Forms.TextBox
    Friend WithEvents txtLV As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MatValue As System.Windows.Forms.Label
    Friend WithEvents txtMatValue As System.Windows.Forms.TextBox
    Friend WithEvents Label622 As System.Windows.Forms.Label
    Friend WithEvents txtSA As System.Windows.Forms.TextBox
    Friend WithEvents Label6432 As System.Windows.Forms.Label
    Friend WithEvents cmbLA179 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbStatusCode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPolTerm As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbPPT As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPolicyNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtModalPremium As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnCal As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FUPdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DOCdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TodayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DOBdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its prefix, this field is declared as a TextBox, so it exposes free text rather than
    ''' a selectable list.
    ''' </summary>
    Friend WithEvents cmbPlanCode As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents searchName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents searchPolicy As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These grid column fields are declared like other controls, so code can reach specific
    ''' columns by field instead of by index.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the fields above, this one is Private and lacks WithEvents, so Handles clauses cannot
    ''' bind to it and it is unreachable outside this class.
    ''' </summary>
    Private _cmbDOBdd1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Dim at class level makes these private instance fields. Until assigned, numbers start at
    ''' zero, Booleans at False and Strings at Nothing.
    ''' </summary>
    Dim modevalue As Integer
    Dim mode As String
    Dim LateFee As Double
    Dim NoCalToBeDone As Boolean
    Dim GracePeriodBit As Boolean
    Dim DR As Integer
    Dim AorJ As String
    ''' <summary>
    ''' One As clause types every name in the list, so all four are Double.
    ''' </summary>
    Dim vestedbonus, SV, LV, MV As Double
    Dim VBsavedForMaturity, svRATE As Double
    Dim VBonFUP, VBonDOC, BonuscurrentRate, FABrate, PaidupFactorMB As Double
    ''' <summary>
    ''' Both are Strings that stay Nothing until assigned, so reading them before a value is set
    ''' gives Nothing rather than an empty string.
    ''' </summary>
    Dim xDOC, xFUP As String
    Dim DataErrorBit As Boolean
    Dim FUPforBonusCal As String
    Dim SinglePremiumAmount, ModalPremiumAmount, SVfactorWL As Double
    Dim DOBdd805, DOBmm805, DOByyyy805 As Integer
    Dim DOCdd805, DOCmm805, DOCyyyy805 As Integer
    Dim EntryAge805 As Integer

End Class
