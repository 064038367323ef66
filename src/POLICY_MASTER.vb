' Declares the designer-side half of a Windows Forms form: its buttons, text boxes, labels, panel
' and picture box, plus per-instance fields for totals, age parts, rates and an OLE DB connection.
' The constructor builds the controls through InitializeComponent, and Dispose releases the
' component container before the base form.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POLICY_MASTER
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls, and Friend exposes
    ''' them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents btnUpdateRiders As System.Windows.Forms.Button
    Friend WithEvents btnBCM As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btn_printlist As System.Windows.Forms.Button
    Friend WithEvents txtSrchFamCode As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtpolicyNoHunted As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SrchPlanCode As System.Windows.Forms.TextBox
    Friend WithEvents btnCLEAR As System.Windows.Forms.Button
    Friend WithEvents txtSrchCusCode As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnDELETE As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSAVE As System.Windows.Forms.Button
    Friend WithEvents txtPMCustomerCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Public fields can be read and written by any code holding the form instance.
    ''' </summary>
    Public total As Double
    Public modex As Double
    Public errorbit As Boolean
    Public workCounter As Double
    ''' <summary>
    ''' These private fields start at their defaults: zero for the numbers, False for validBit, and
    ''' Nothing for the strings and conn.
    ''' </summary>
    Private DOB As String
    Private validBit As Boolean
    Private Age As Integer
    Private diffdd As Integer
    Private diffmm As Integer
    Private diffyyyy As Integer
    Private conn As OleDbConnection
    Private TPrate As Double
    Private TRrate As Double
    Private CIRate As Double
    Private PWBRate As Double
    Private abRate168 As Double
    Private TRrate168 As Double
    Private TRrate178 As Double
    Private EntryAge As String

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False (the finalizer path), the components container is left
            ' untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
