Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports System.Math
Imports System.Management
Imports System.Security.Cryptography

Imports System.Data.SQLite
Imports AxAcroPDFLib

Partial Public Class Common

#Region "Common"

#Region "Common Variable Declaration"
#End Region

#End Region

#Region "Global Used custom function and Procedure"



    ''' <summary>
    ''' Shared fields belong to the class rather than to an instance, so every caller in the process
    ''' reads and writes the same copy; String fields such as these stay Nothing until assigned.
    ''' </summary>
    Public Shared Frmyr, Toyr As String
    ''' <summary>
    ''' Double fields start at 0, so reading one before it is set gives 0 rather than an error.
    ''' </summary>
    Public Shared IntAmt, NoInst As Double

#Region " Calculate Days "
    ''' <summary>
    ''' Until assigned, DateTime fields hold DateTime.MinValue (1/1/0001), not Nothing.
    ''' </summary>
    Public Shared calc_date As System.DateTime
    Public Shared comm_date As System.DateTime
    ''' <summary>
    ''' commdate is a String kept apart from the DateTime comm_date; nothing here keeps the two in
    ''' step.
    ''' </summary>
    Public Shared commdate As String
    Public Shared field_188 As String
    Public Shared field_189 As String
    Public Shared date_vl As System.DateTime
    Public Shared date_vl1 As System.DateTime
    Public Shared day1 As String
    ''' <summary>
    ''' Integer fields start at 0 until assigned.
    ''' </summary>
    Public Shared day_val As Integer
    Public Shared day_val1 As String
    Public Shared daydiff As Integer
    Public Shared flag As Integer
    Public Shared mndiff As Integer
    Public Shared month As Integer
    Public Shared month1 As String
    Public Shared month_val As String
    Public Shared name As String
    Public Shared netprem As Double
    Public Shared numberOfDays As Integer
    Public Shared field_190 As String
    Public Shared sFinalAmt As Double
    Public Shared tPrd As Double
    Public Shared td1 As System.DateTime
    Public Shared td1_val As String
    Public Shared td2 As System.DateTime
    Public Shared td2_val As String
    Public Shared total As Double
    Public Shared year As Integer
    Public Shared year1 As String
    Public Shared yr_val As Integer
    Public Shared yrdiff As Integer

#End Region

#End Region

#Region "Common Variable Declaration - Calculator"

    ''' <summary>
    ''' Jagged array: each row can have its own length, and the array is Nothing until it is
    ''' assigned.
    ''' </summary>
    Public Shared plan_val As String()()

#End Region

#Region "Projection Design"

    Public Shared RepFr2 As String

#End Region

    ''' <summary>
    ''' Point is a structure, so LastPos holds (0, 0) until assigned and is never Nothing.
    ''' </summary>
    Public Shared LastPos As Point
    ''' <summary>
    ''' Both arrays are Nothing until assigned, and nothing here makes their lengths match.
    ''' </summary>
    Public Shared statusType As String()
    Public Shared statusCode As String()

End Class
