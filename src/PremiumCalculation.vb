' Partial Windows Forms class declaring a premium-calculation form's controls and its form-level
' working state. The controls include day/month/year text boxes for pmdob and pmdoc, plan and mode
' combo boxes, term and sum-assured inputs, rider check boxes paired with sum-assured and premium
' boxes, total and entry-age fields, and a calculate button. The fields below hold the age, date
' differences, an OLE DB connection and rate values that the form's calculation code shares.
Imports System.Data.OleDb

Imports System.Net.Http
Imports System.Net.Http.Headers


Imports System.Globalization.CultureInfo
Imports System.Net.Configuration


Imports System.Security.Cryptography

Imports System.Data.SQLite
Imports System.ComponentModel
Imports System.Net.NetworkInformation
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Math

Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PremiumCalculation
    Inherits System.Windows.Forms.Form

    Dim DOB As String
    Dim validBit As Boolean
    ''' <summary>
    ''' Age and the day, month and year differences are class-level, so any method of the form can
    ''' read and change them.
    ''' </summary>
    Dim Age, diffdd, diffmm, diffyyyy As Integer
    Dim conn As OleDbConnection
    ''' <summary>
    ''' Per-rider rate values are kept on the form so they stay available after the code that sets
    ''' them has run.
    ''' </summary>
    Dim TPrate, TRrate, CIRate, PWBRate, abRate168, TRrate168, TRrate178, PWBrates178, cirRate As Double

    ''' <summary>
    ''' InitializeComponent creates the controls, so every control field below is Nothing until this
    ''' constructor has run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone; components may also be Nothing if no designer components were added.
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
    ''' Because these fields are WithEvents, any Handles clauses on them stay bound, and assigning a
    ''' new control to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pmdobyyyy As System.Windows.Forms.TextBox
    Friend WithEvents pmdobmm As System.Windows.Forms.TextBox
    Friend WithEvents pmdobdd As System.Windows.Forms.TextBox
    Friend WithEvents pmdocyyyy As System.Windows.Forms.TextBox
    Friend WithEvents pmdocmm As System.Windows.Forms.TextBox
    Friend WithEvents pmdocdd As System.Windows.Forms.TextBox
    Friend WithEvents TabPrmModal As System.Windows.Forms.Label
    Friend WithEvents txtBasicSAModalPremium As System.Windows.Forms.TextBox
    Friend WithEvents txtAgeExtraPrm As System.Windows.Forms.TextBox
    Friend WithEvents cbAgeExtra As System.Windows.Forms.CheckBox
    Friend WithEvents txtPWBsa As System.Windows.Forms.TextBox
    Friend WithEvents txtPWBprm As System.Windows.Forms.TextBox
    Friend WithEvents cbPWB As System.Windows.Forms.CheckBox
    Friend WithEvents txtCIRsa As System.Windows.Forms.TextBox
    Friend WithEvents txtCIRprm As System.Windows.Forms.TextBox
    Friend WithEvents cbCIR As System.Windows.Forms.CheckBox
    Friend WithEvents txtTRSA As System.Windows.Forms.TextBox
    Friend WithEvents txtTRprm As System.Windows.Forms.TextBox
    Friend WithEvents cbTRsa As System.Windows.Forms.CheckBox
    Friend WithEvents cbAB As System.Windows.Forms.CheckBox
    Friend WithEvents txtABprm As System.Windows.Forms.TextBox
    Friend WithEvents txtABsa As System.Windows.Forms.TextBox
    Friend WithEvents btncAL As System.Windows.Forms.Button
    Friend WithEvents lblST As System.Windows.Forms.Label
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents EntryAge As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents txtTotalModalPremium As System.Windows.Forms.TextBox
    Friend WithEvents pmpremiumterm As System.Windows.Forms.TextBox
    Friend WithEvents pmpolicyterm As System.Windows.Forms.TextBox
    Friend WithEvents PMSumAssured As System.Windows.Forms.TextBox
    Friend WithEvents pmMODE As System.Windows.Forms.ComboBox
    Friend WithEvents pmPLANCODE As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
