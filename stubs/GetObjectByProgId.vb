' Stand-in for COM's GetObject (Microsoft.VisualBasic.Interaction.GetObject), which binds a COM
' moniker such as "winmgmts:\\.\root\cimv2". There is no COM here. This GetObject stands in the
' program's root namespace, so an unqualified call finds it before the Visual Basic one and the
' callers stay as they are. It makes the class of the program whose ProgId attribute (or full
' name) fits the class asked for or, without one, the moniker's name before ":"; anything else
' goes on to the Visual Basic GetObject.
Imports System.Reflection
Imports System.Runtime.InteropServices

Public Module GetObjectByProgId

    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        Dim name As String = [Class]
        If String.IsNullOrEmpty(name) AndAlso PathName IsNot Nothing Then
            name = PathName.Split(":"c)(0)
        End If
        Dim types() As Type
        Try
            types = GetType(GetObjectByProgId).Assembly.GetTypes()
        Catch ex As ReflectionTypeLoadException
            types = ex.Types
        End Try
        For Each t As Type In types
            If t Is Nothing Then Continue For
            Dim id As ProgIdAttribute = CType(Attribute.GetCustomAttribute(t, GetType(ProgIdAttribute)), ProgIdAttribute)
            If (id IsNot Nothing AndAlso String.Equals(id.Value, name, StringComparison.OrdinalIgnoreCase)) OrElse String.Equals(t.FullName, name, StringComparison.OrdinalIgnoreCase) Then
                Return Activator.CreateInstance(t)
            End If
        Next
        Return Interaction.GetObject(PathName, [Class])
    End Function

End Module
