Imports vb = Microsoft.VisualBasic
Imports System.Math
Imports System.Data.OleDB
Imports System.Data.SQLite
Imports System.Management
Imports PdfSharp
Imports PdfSharp.Drawing
Imports System.Net.Http

''' <summary>
''' Members added here are implicitly Shared and callable without the Module8 prefix.
''' </summary>
Module Module8
End Module
