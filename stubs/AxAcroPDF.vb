' Stand-in for Adobe Reader's "Adobe PDF Reader" ActiveX control (AxAcroPDFLib.AxAcroPDF).
' Adobe Reader and its ActiveX control can't be had here: this plain control takes the
' members the program calls and shows which PDF file it holds.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Global.AxAcroPDFLib
    Public Class AxAcroPDF
        Inherits Control
        Implements ISupportInitialize

        Private fileName As String = ""

        ''' <summary>The PDF file the viewer holds.</summary>
        Public Property src As String
            Get
                Return fileName
            End Get
            Set(ByVal value As String)
                fileName = value
                Text = "PDF: " & value
                Invalidate()
            End Set
        End Property

        ''' <summary>Opens the named file in the viewer, as setting src does.</summary>
        Public Sub LoadFile(ByVal name As String)
            src = name
        End Sub

        ''' <summary>Designer state of the ActiveX control; kept but not used.</summary>
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak)
        End Sub
    End Class
End Namespace

Namespace Global.AcroPDFLib
End Namespace
