' Declares part of a Windows Forms form that holds an OLE DB connection and per-form working
' fields, runs the designer's InitializeComponent on construction, and releases designer
' components on disposal.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Diagnostics
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ShowMoneyBackRevivals
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The connection is created with each form instance from u.strConnAgent but is not opened
    ''' here.
    ''' </summary>
    Public con As New Data.OleDb.OleDbConnection(u.strConnAgent)
    Dim rowNumber As Integer
    Dim intRate As Double
    Dim round2 As Boolean
    Dim dd2, mm2, yyyy2, modevalue As Integer
    Dim mode As String
    Dim CustomerCode As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base disposal still runs if component disposal throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
