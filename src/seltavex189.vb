' Declares a Windows Forms form: its controls, several Integer, Double and String fields, a
' constructor and a Dispose override. Each control is a Friend WithEvents field, so other code in
' the assembly can reach it by name and any method with a Handles clause for it stays attached.
' The constructor builds the controls through InitializeComponent. Dispose releases the components
' container before the base form disposes itself and its children. The class is Partial, so the
' compiler merges these members with any other Partial declaration of the same class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class seltavex189
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means assigning a new control to one of these fields moves every Handles-bound
    ''' handler to the new instance, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid columns are fields too, so code can refer to a column by name instead of by index.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCSRNo1 As System.Windows.Forms.TextBox
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The names ending in _T, _C and _P come in matching groups (TSA, TACCSA, TCIRSA, TTRSA),
    ''' which makes them easy to fill or read together.
    ''' </summary>
    Friend WithEvents txtTSA_T As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTACCSA_T As System.Windows.Forms.TextBox
    Friend WithEvents txtPen1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTCIRSA_T As System.Windows.Forms.TextBox
    Friend WithEvents txtST1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTTRSA_T As System.Windows.Forms.TextBox
    Friend WithEvents txtTACCSA_C As System.Windows.Forms.TextBox
    Friend WithEvents txtTCIRSA_P As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the txt prefix, this is a DateTimePicker rather than a TextBox, so its date comes
    ''' from Value as a DateTime. txtDOC1 below works the same way.
    ''' </summary>
    Friend WithEvents txtDOB1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnModifyPP As System.Windows.Forms.Button
    Friend WithEvents txtTSA_C As System.Windows.Forms.TextBox
    Friend WithEvents txtTTRSA_C As System.Windows.Forms.TextBox
    Friend WithEvents txtTCIRSA_C As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTotalAP As System.Windows.Forms.TextBox
    Friend WithEvents txtTSA_P As System.Windows.Forms.TextBox
    Friend WithEvents txtTACCSA_P As System.Windows.Forms.TextBox
    Friend WithEvents txtTTRSA_P As System.Windows.Forms.TextBox
    Friend WithEvents btnGenerationPresentation As System.Windows.Forms.Button
    Friend WithEvents btnDoModification As System.Windows.Forms.Button
    Friend WithEvents txtTSinglePremium As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboTaxRate and ComboTaxRate1 are separate ComboBox fields, so code that changes one does
    ''' not change the other.
    ''' </summary>
    Friend WithEvents ComboTaxRate As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowULIP As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnCLOSE As System.Windows.Forms.Button
    Friend WithEvents btnJSWorking As System.Windows.Forms.Button
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    ''' <summary>
    ''' D1, D121, PensionView and PensionView2 are separate DataGridView fields, each with its own
    ''' columns and rows.
    ''' </summary>
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents D121 As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtYlyPenRate1 As System.Windows.Forms.TextBox
    Friend WithEvents PB011 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAge1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboTaxRate1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveAndshow1 As System.Windows.Forms.Button
    Friend WithEvents ComboPensionMode1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Radio buttons that share a parent container clear each other automatically, so only one of
    ''' them can be checked at a time.
    ''' </summary>
    Friend WithEvents RBJeevanSeltavexSinglePremium As System.Windows.Forms.RadioButton
    Friend WithEvents ComboAnnuityType1 As System.Windows.Forms.ComboBox
    Friend WithEvents RBCalPensionAmount As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnCal141 As System.Windows.Forms.Button
    Friend WithEvents ComboNameTitle1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDOC1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GDComboAgencyCode As System.Windows.Forms.ComboBox
    Friend WithEvents PensionView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PensionView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PicCover As System.Windows.Forms.PictureBox
    Friend WithEvents PicPDF As System.Windows.Forms.PictureBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A VB array bound of 50 gives 51 slots, indexed 0 to 50. Each slot starts as Nothing, so a
    ''' loop over it that stops at 49 skips the last slot.
    ''' </summary>
    Private sss(50) As String
    Private Lines(50) As String
    ''' <summary>
    ''' These four counters are set to 0 explicitly. Field initializers run after the base
    ''' constructor and before InitializeComponent, so they already hold 0 when the controls are
    ''' built.
    ''' </summary>
    Private YPen As Integer = 0
    Private HPen As Integer = 0
    Private QPen As Integer = 0
    Private MPen As Integer = 0
    ''' <summary>
    ''' At class level, Dim means Private. These fields start at 0 and keep their values between
    ''' event handler calls for as long as the form exists.
    ''' </summary>
    Dim LA913 As Double
    Dim xSOcount As Integer
    Dim MR811 As Double
    ''' <summary>
    ''' Penrate and Penrate1 are Public, so code outside the form can set or read them, for example
    ''' before showing it or after it closes.
    ''' </summary>
    Public Penrate As Double
    Dim dobLength As Integer
    Public Penrate1 As Double
    Dim RowNum As Integer
    Dim PenType As Integer

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so anything that touches a
    ''' control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from the finalizer, where other managed
            ' objects must not be touched. components can also be Nothing if no component was ever
            ' added to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and disposes the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
