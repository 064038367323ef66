Imports System.Reflection
Imports Perfect_Agent_Plus
Imports Xunit.Sdk

''' <summary>
''' All test classes form one collection, "Program", and run one at a time on the runner's thread: the forms'
''' default instances (My.Forms) belong to the thread that made them, and Mono's forms keep to one thread.
''' ProgramStart does once what the program's start does before any form (My Project/ApplicationEvents.vb):
''' it gives PDFsharp its font resolver. Without it the first PDF routine a test reaches fails Pdfpages'
''' type initializer for the rest of the run.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramStart)
End Class

Public Class ProgramStart
    Implements IDisposable

    Public Sub New()
        PdfFontResolver.Register()
    End Sub

    ' The forms' fonts left to the finalizer are freed here, while GDI+ still runs: freed by the finalizer
    ' thread during Mono's exit, libgdiplus now and then aborts the runner after the results are written.
    Public Sub Dispose() Implements IDisposable.Dispose
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub
End Class

''' <summary>
''' A message box (or any modal window) that nobody answers would stop the run. The guard closes one that has
''' waited three seconds and fails the test that left it; a test answers the boxes it expects with Answering.
''' </summary>
<AttributeUsage(AttributeTargets.Class)>
Public Class MessageBoxGuardAttribute
    Inherits BeforeAfterTestAttribute

    Private Shared ReadOnly waiting As New Dictionary(Of Form, Date)
    Private Shared ReadOnly unanswered As New List(Of String)
    Private Shared guard As System.Windows.Forms.Timer

    Public Overrides Sub Before(methodUnderTest As MethodInfo)
        unanswered.Clear()
        waiting.Clear()
        If guard Is Nothing Then
            guard = New System.Windows.Forms.Timer() With {.Interval = 500}
            AddHandler guard.Tick, AddressOf CloseWaitingBoxes
        End If
        guard.Start()
    End Sub

    Public Overrides Sub After(methodUnderTest As MethodInfo)
        guard.Stop()
        If unanswered.Count > 0 Then
            Throw New Exception("A message box waited for an answer: " & String.Join(" | ", unanswered))
        End If
    End Sub

    Private Shared Sub CloseWaitingBoxes(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            If Not waiting.ContainsKey(box) Then
                waiting(box) = Now
            ElseIf (Now - waiting(box)).TotalSeconds >= 3 Then
                unanswered.Add(TextOf(box))
                box.Close()
            End If
        Next
    End Sub

    Friend Shared Function TextOf(ByVal box As Form) As String
        Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(text Is Nothing, box.Text, CStr(text.GetValue(box)))
    End Function
End Class

''' <summary>Helpers of the test classes: the program's database through its own OleDb engine, its forms' members.</summary>
Public Module TestSupport

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ' System.Data holds OleDb classes of the same names, so the program's own are taken from its assembly.
    Private Function NewOleDb(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(Common).Assembly.GetType("System.Data.OleDb." & name), args)
    End Function

    ''' <summary>The rows of a select on PerfectNDB.mdb, its "?" bound in order.</summary>
    Public Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim da As Object = NewOleDb("OleDbDataAdapter", sql, Common.strConnAgent)
        For Each v As Object In values
            da.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim dt As New DataTable
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>Runs a statement on PerfectNDB.mdb, its "?" bound in order.</summary>
    Public Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cn As Object = NewOleDb("OleDbConnection", Common.strConnAgent)
        cn.Open()
        Try
            Dim cmd As Object = NewOleDb("OleDbCommand", sql, cn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", If(v, DBNull.Value))
            Next
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>Puts a table back to the rows Query("select * from " &amp; table) gave before.</summary>
    Public Sub Restore(ByVal table As String, ByVal saved As DataTable)
        Execute("delete from " & table)
        Dim names As String() = saved.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray()
        For Each row As DataRow In saved.Rows
            Execute("insert into " & table & " (" & String.Join(", ", names) & ") values (" & String.Join(", ", names.Select(Function(n) "?")) & ")", row.ItemArray)
        Next
    End Sub

    ''' <summary>Runs a private routine of a form, as its button or event would.</summary>
    Public Function Invoke(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Members).Invoke(target, args)
    End Function

    ''' <summary>A control or field of a form.</summary>
    Public Function Member(ByVal o As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = o.GetType().GetProperty(name, Members)
        If p IsNot Nothing Then Return p.GetValue(o)
        Return o.GetType().GetField(name, Members).GetValue(o)
    End Function

    ''' <summary>
    ''' Runs action and answers every message box it shows, with the button captioned caption where the box has
    ''' one and else by closing it; returns the texts of those boxes.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal caption As String = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim answer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler answer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                    texts.Add(MessageBoxGuardAttribute.TextOf(box))
                    Dim button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = caption)
                    If button IsNot Nothing Then button.PerformClick() Else box.Close()
                Next
            End Sub
        answer.Start()
        Try
            action()
        Finally
            answer.Stop()
            answer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>The text of a written PDF, as pdftotext -layout reads it.</summary>
    Public Function PdfText(ByVal path As String) As String
        Assert.True(IO.File.Exists(path), path)
        Using p As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & path & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

End Module
