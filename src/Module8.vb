Imports vb = Microsoft.VisualBasic
Imports System.Math
Imports System.Data.OleDB
Imports System.Data.SQLite
Imports System.Management
Imports PdfSharp
Imports PdfSharp.Drawing
Imports System.Net.Http

Module Module8
    ''' <summary>
    ''' Shared Cls_Module1 instance; AgentMaster takes its connection string and message title here.
    ''' </summary>
    Public u As New Cls_Module1
End Module
