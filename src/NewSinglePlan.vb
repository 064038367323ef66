' Declares the controls and form-level state of a Windows Forms form whose class is marked
' Partial, so these members compile into one NewSinglePlan class with any other Partial
' declarations of that name. The Imports line brings the System.Data.SQLite types into scope by
' short name for code in this file. The controls are Friend WithEvents fields, which lets event
' handlers bind to them with Handles clauses. The Dim fields are private to each form instance and
' start at their type defaults.
Imports System.Data.SQLite
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NewSinglePlan
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a different control to one of them
    ''' moves any Handles-bound handlers onto the new instance and detaches them from the old one.
    ''' Reassign these fields only where that rewiring is wanted.
    ''' </summary>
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
    Friend WithEvents Button12 As System.Windows.Forms.Button
    ''' <summary>
    ''' The five PWB text boxes appear with the CheckPWB check box. The declarations themselves
    ''' impose no link between the boxes and the check box, so none should be assumed from their
    ''' names alone.
    ''' </summary>
    Friend WithEvents txtSglPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtEcsPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyPWB As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyPWB As System.Windows.Forms.TextBox
    Friend WithEvents CheckPWB As System.Windows.Forms.CheckBox
    Friend WithEvents CirPanel As System.Windows.Forms.Panel
    Friend WithEvents ComboFor834 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl834 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1Pen As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button13 As System.Windows.Forms.Button
    ''' <summary>
    ''' The AD group has one more text box than the PWB group, txtSaAD, and its own check box,
    ''' CheckADSA.
    ''' </summary>
    Friend WithEvents txtSglAD As System.Windows.Forms.TextBox
    Friend WithEvents txtEcsAD As System.Windows.Forms.TextBox
    Friend WithEvents txtQlyAD As System.Windows.Forms.TextBox
    Friend WithEvents txtHlyAD As System.Windows.Forms.TextBox
    Friend WithEvents txtYlyAD As System.Windows.Forms.TextBox
    Friend WithEvents txtSaAD As System.Windows.Forms.TextBox
    Friend WithEvents CheckADSA As System.Windows.Forms.CheckBox
    Friend WithEvents toPension As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DGVPEN and DataGridView1Pen are separate grid controls, each owning its own set of column
    ''' fields.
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
    Friend WithEvents ComboFor905 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl905 As System.Windows.Forms.Label
    Friend WithEvents lblSex As System.Windows.Forms.Label
    Friend WithEvents ComboSex As System.Windows.Forms.ComboBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label

    ''' <summary>
    ''' A class-level Dim is Private to NewSinglePlan and shared by all methods of one form
    ''' instance. The safeHeaven array starts as Nothing, so indexing it before it is created or
    ''' assigned throws a NullReferenceException.
    ''' </summary>
    Dim safeHeaven() As Double
    Dim IRR As String
    Dim v1 As Integer
    Dim v2 As Integer
    ''' <summary>
    ''' Integer and Double fields start at 0 and the String IRR starts as Nothing. Reading one
    ''' before it is set yields that default rather than an error.
    ''' </summary>
    Dim Page As Integer
    Dim TRiderRate As Double
    Dim CirRate As Double
    Dim PWBrate As Double

    ''' <summary>
    ''' The vals array, like safeHeaven, is Nothing until it is created or assigned.
    ''' </summary>
    Dim vals() As Double
    ''' <summary>
    ''' These three Boolean fields start False for every new form instance and keep whatever value
    ''' is set for the life of that instance.
    ''' </summary>
    Dim DOBEnteredBit As Boolean
    Dim AGEEnteredBit As Boolean
    Dim DOCEnteredBit As Boolean
End Class
