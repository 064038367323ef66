' Partial designer half of a Windows Forms form that holds form-level working values, a set of
' grid column fields and the component container, with a constructor that runs InitializeComponent
' and a Dispose override that releases the container before the base form.
#Region "Option Settings"
Option Explicit On
Option Infer Off
Option Strict On
#End Region

Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GeneratePensionPresentation
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
    ''' <summary>
    ''' New String(50) {} creates 51 slots, indices 0 through 50, each Nothing until assigned.
    ''' </summary>
    Dim sss() As String = New String(50) {}
    Dim PlanCode As String
    Dim PolTerm As Integer
    ''' <summary>
    ''' Lock is set to 0 explicitly, while the other fields take their defaults: Nothing for
    ''' PlanCode and 0 for the integers.
    ''' </summary>
    Dim Lock As Integer = 0
    Dim PPT As Integer

#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These columns are declared WithEvents so that handlers declared with Handles can bind to
    ''' them.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, as from a finalizer, the container is left alone, and it is
            ' also skipped if it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
