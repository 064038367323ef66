' Holds the designer-side setup and shared state of a Windows Forms window. The constructor builds
' its controls through InitializeComponent, and Dispose releases the designer's component
' container before the base form. The class declares the grid, combo boxes, text boxes and
' buttons, plus the instance fields that keep values between calls for the life of one form.
Imports System.Math
Imports System.Data.SQLite
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, so that the WithEvents controls exist before any handler
    ''' or field code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on managed disposal (disposing True), and only when
            ' one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally, so the base form is still disposed even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, assigning a new instance to one moves its
    ''' Handles-bound event handlers to that instance.
    ''' </summary>
    Friend WithEvents D1 As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents txtCustomerCode As TextBox
    Friend WithEvents ComboCustomer As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtFamilyCode As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboFamily As ComboBox
    Friend WithEvents ComboPolMasterPresent As ComboBox
    Friend WithEvents btnCalculateALL As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' Column14 is the grid's only checkbox column, and the other columns hold text.
    ''' </summary>
    Friend WithEvents Column14 As DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Button1 As Button

    ''' <summary>
    ''' Both arrays stay Nothing until assigned, so code that reads them must handle a null array.
    ''' </summary>
    Dim policynumbers() As String
    Dim SelectedCustomerCodes() As String

    ''' <summary>
    ''' Integer fields default to zero and Double fields to 0.0 until they are set.
    ''' </summary>
    Dim count As Integer
    Dim CustomerCount As Integer

    Dim AorJ As String
    Dim BTNumber As Integer
    Dim BTName As String
    Dim VBonDOC As Double
    Dim VBonFUP As Double
    Public VestedBonus As Double

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string.
    ''' </summary>
    Dim DD As String, MM As String, YYYY As String

    Dim SVrate As Double

    Dim PaidUpFactorMB As Double

    Dim stepcount As Integer, FUPforBonusCal As String, RN As Integer
    Dim VBsavedForMaturity As Double
    'form1880 variables
    Dim LA179_12 As Double
    Dim LA179_16 As Double
    Dim LA179_20 As Double

    Dim LA165 As Double

    'CANCER CARE T ICROPS
    Dim AgeToday As Integer
    Dim EntryAge As Integer

    'WL

    Dim SVfactorWL As Double
    '14PTB
    Dim gmv165 As Double
    Dim xModalprm As Double


    'ICROPS 805
    Dim DOBdd805 As Integer
    ''' <summary>
    ''' Date parts are stored as separate integers rather than as a Date, so any age or gap
    ''' calculation must combine them field by field.
    ''' </summary>
    Dim DOBmm805 As Integer
    Dim DOByyyy805 As Integer
    Dim DOCdd805 As Integer
    Dim DOCmm805 As Integer
    Dim DOCyyyy805 As Integer
    Dim EntryAge805 As Integer


    'variables for FORM 113 Euro Hospital Cash and E&F
    Dim DOBdd113 As Integer
    Dim DOBmm113 As Integer
    Dim DOByyyy113 As Integer
    Dim dobdd113x As String
    Dim dobmm113x As String
    Dim dobyyyy113x As String
    Dim docDD113 As Integer
    Dim docMM113 As Integer
    Dim docYYYY113 As Integer
    Dim EntryAge113 As Integer
    Dim diffDD As Integer
    Dim diffMM As Integer
    Dim diffYYYY As Integer

End Class
