' Partial Windows Forms form that declares its designer-placed controls and a block of private
' working fields, then constructs and disposes itself. The controls are grid text and check-box
' columns, check boxes, text boxes, combo boxes, a panel, a group box, buttons and labels. The
' constructor calls InitializeComponent before anything else touches the controls. The working
' fields are flags, rates and arrays, and only Penrate and NewSA are Public. Dispose frees the
' components container and then always hands off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets event handlers bind to these columns and controls through Handles
    ''' clauses, and lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerTax As System.Windows.Forms.CheckBox
    Friend WithEvents txtSerTax As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comsex As System.Windows.Forms.ComboBox
    Friend WithEvents Label61234 As System.Windows.Forms.Label
    Friend WithEvents ComPlanSts As System.Windows.Forms.ComboBox
    Friend WithEvents Label6343 As System.Windows.Forms.Label
    Friend WithEvents ComboAnnuityType As System.Windows.Forms.ComboBox
    Friend WithEvents gb818 As System.Windows.Forms.GroupBox
    Friend WithEvents txtM As System.Windows.Forms.TextBox
    Friend WithEvents txtQ As System.Windows.Forms.TextBox
    Friend WithEvents txtH As System.Windows.Forms.TextBox
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label6456 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents pensionType As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim fields are Private. Until code assigns them, the Boolean flags start False
    ''' and the Double and Integer fields start 0.
    ''' </summary>
    Dim ExRate As Double
    Dim DOBEnteredBit As Boolean
    ''' <summary>
    ''' The explicit = 0 matches the Integer default, so the field reads 0 even before anything
    ''' counts.
    ''' </summary>
    Dim Inputcount As Integer = 0
    Dim AgeEnteredBit As Boolean
    Dim AgeEnteredBit2 As Boolean
    Dim DOCenteredBit As Boolean
    Dim ItsDuplicate As Boolean
    Dim DOB2EnteredBit As Boolean
    ''' <summary>
    ''' Penrate and NewSA are Public, so code outside this form can read or overwrite them.
    ''' </summary>
    Public Penrate As Double
    Public NewSA As Integer
    Dim PenType As Integer
    Dim nbd2EnteredBIT As Boolean
    Dim FABrate As Double
    Dim TPrate As Double
    Dim TPrate186F As Double
    Dim TPrate186S As Double
    Dim TRiderRate As Double
    Dim DABrate As Double
    Dim cirRATE As Double
    Dim PWBRate As Double
    ''' <summary>
    ''' In Visual Basic, Mrate(0) gives an upper bound of 0, so the array holds exactly one element
    ''' at index 0 until it is ReDim'd.
    ''' </summary>
    Dim Mrate(0) As Double
    Dim GMArate As Double
    Dim FYprm186 As Double
    Dim SYprm186 As Double
    Dim IRR As String
    Dim NewMode As String

    Dim IrrDouble As Double
    ''' <summary>
    ''' safeHeaven has no bounds, so it is Nothing until assigned, and indexing it before then
    ''' throws NullReferenceException.
    ''' </summary>
    Dim safeHeaven() As Double
    Dim vals(0) As Double

    Dim SecondLifeEnteredBit As Boolean

    Dim AgeExtraAmt As Double
    Dim SelectedNodeIndexValue As Integer
    Dim ParentIndex As Integer

    Dim MC As Double
    Dim MR811 As Double


    Dim CIRclickinULIP As Integer
    Dim stopDisplayBit As Boolean
    ''' <summary>
    ''' Existing149SAenteredBIT is typed Object, so it starts as Nothing, not False like the Boolean
    ''' flags, and any use of it is late-bound.
    ''' </summary>
    Dim Existing149SAenteredBIT As Object
    Dim msg186 As Boolean

    ''' <summary>
    ''' TPrate913 is also an unsized array that stays Nothing until assigned.
    ''' </summary>
    Dim TPrate913() As Double
    Dim CIC As Double

    ''' <summary>
    ''' _Label6 is Private and lacks WithEvents, so no Handles clause can attach to it.
    ''' </summary>
    Private _Label6 As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose runs even if disposing the components container
        ' throws.
        Try
            ' Managed components are released only when disposing is True, meaning an explicit
            ' Dispose rather than finalization. The null check covers a form whose container was
            ' never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
