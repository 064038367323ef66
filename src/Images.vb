' Part of a Windows form that declares picture boxes and two fixed string arrays; the constructor
' runs the designer's InitializeComponent, and Dispose releases the component container before the
' base form.
Imports System.Management
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class images
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicEndo17 As System.Windows.Forms.PictureBox
    Friend WithEvents PicEndo18 As System.Windows.Forms.PictureBox
    Friend WithEvents PicEndo19 As System.Windows.Forms.PictureBox
    Friend WithEvents jeevanShanti As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' VB bounds are upper indices, so this holds 51 strings, indices 0 to 50.
    ''' </summary>
    Dim sss(50) As String
    ''' <summary>
    ''' Holds 16 strings, indices 0 to 15.
    ''' </summary>
    Dim Lines(15) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' Skipped when disposing is False and when no component container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
