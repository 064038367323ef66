' Part of a Windows Forms form class: it declares the designer's grid columns, group boxes and
' label, plus private numeric, flag and array fields and public connection and array members for
' the rest of the class to use. The constructor calls InitializeComponent, and Dispose releases
' the component container before the base form cleans up.
Imports System
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GS06
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class attach to these controls through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim fields in a class are Private; numeric ones start at zero and the Boolean starts at
    ''' False.
    ''' </summary>
    Dim MinTerm As Int32
    Dim MaxTerm As Int32
    Dim MaxMatAge As Int32
    Dim Years As Int32
    Dim DynamicFAB As Double
    Dim BonForThisPlan As Double
    Dim ArrivedMatAmount As Double
    Dim bcfwriteswitch As Boolean
    Dim YlyPremium As Double
    Dim HlyPremium As Double
    Dim QlyPremium As Double
    Dim MlyPremium As Double
    Dim TRrate As Double
    Dim TRSA As Double
    Dim Accsa As Double
    Dim TotalAccSA As Double
    Dim TotalTRsa As Double
    Dim Loanvalue As Double

    ''' <summary>
    ''' Arrays stay Nothing until assigned with ReDim or New, so indexing them earlier throws.
    ''' </summary>
    Dim planStore() As String
    Dim CountForArray As Int32
    Dim dobLength As Integer

    ''' <summary>
    ''' These members are Public, so code outside the form can set or read them directly.
    ''' </summary>
    Public con As OleDbConnection
    Public xIrr As Double

    Public ele() As Double
    Public savedEle() As Double

    Dim DR As Int32

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is disposed even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
