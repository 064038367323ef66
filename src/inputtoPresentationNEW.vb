<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class inputtoPresentationNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control, so the WithEvents fields below stay Nothing until
    ''' it has run; code that touches controls must come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form still releases its handle even if disposing the
        ' component list throws.
        Try
            ' The component list is only disposed when disposing is True, because on the finalizer
            ' path other managed objects may already be gone; components can also be Nothing when
            ' no control needed a container.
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
    ''' Dim at class level makes this a Private field that starts at 0 and keeps its value between
    ''' events for the life of the form.
    ''' </summary>
    Dim RowNum As Integer

End Class
