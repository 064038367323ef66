' Defines the PolicyCalender window, a Windows Forms form marked as designer-generated. Its grid
' columns, panel, radio buttons, labels and combo box are declared WithEvents, so handlers in the
' class can attach to them with Handles clauses. The class also keeps many form-level fields:
' counters, flags, string and integer arrays, and the family and policy strings that its methods
' share. The constructor builds the controls, and Dispose releases the component container before
' the base form's own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PolicyCalender
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' are left alone. The Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields moves any Handles-bound event
    ''' handlers onto the new object.
    ''' </summary>
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' New String(50) {} makes 51 slots, indexed 0 through 50, and each starts as Nothing. Any
    ''' index of 51 or more throws IndexOutOfRangeException.
    ''' </summary>
    Dim sss As String() = New String(50) {}
    ''' <summary>
    ''' Like sss, this array has 51 slots, but each one starts at 0.
    ''' </summary>
    Dim Tpremi As Integer() = New Integer(50) {}
    Dim TotalMem As Integer = 0
    Dim TotalPol As Integer = 0
    ''' <summary>
    ''' String fields with no initializer start as Nothing, not an empty string.
    ''' </summary>
    Dim FamilyC As String
    Dim DR As Integer
    Dim colours As Integer = 0
    ''' <summary>
    ''' PolArray and calenders stay Nothing until they are assigned, so reading or indexing them
    ''' before that throws NullReferenceException.
    ''' </summary>
    Dim PolArray As String()
    ''' <summary>
    ''' This flag is stored as text and starts as the string "No", not as a Boolean.
    ''' </summary>
    Dim addcell As String = "No"
    Dim Actr As Integer
    Dim FamlyExists As Boolean
    Dim DR2 As Integer
    Dim Fcode As String
    Dim calenders As String()

    Dim DR1 As Integer
    Dim Fcodes As String
    Dim FamilyHName As String
    Dim FamilyHAdd1 As String
    Dim FamilyHAdd2 As String
    Dim FamilyHAdd3 As String
    Dim FamilyHPhone As String
    Dim FamilyHLand As String
    Dim FamilyHEmail As String
    Dim FamilyMember As String
    ''' <summary>
    ''' Unlike the other string fields, this one starts as an empty string.
    ''' </summary>
    Dim CompyPhone As String = ""
    Dim PMPolicyNo As String
    Dim PMPlanTermPPT As String
    Dim PMDOC As String
    Dim PMFUP As String
    Dim PMSA As String
    Dim PMMODE As String
    Dim PMStatus As String
    Dim PMPremium As String
    Dim PMDOCmonths As String

    ''' <summary>
    ''' Field initializers such as addcell = "No" run before this constructor body, so they already
    ''' hold their values when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
