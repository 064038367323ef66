Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Module ModuleEP2

    Friend NotInheritable Class z
        Public Shared IndexNode0 As Integer = 0
        Public Shared IndexNode1 As Integer = 0

        ''' <summary>
        ''' Depth first, each combo box is listed before its own children; the parent itself is left
        ''' out.
        ''' </summary>
        Public Shared Function GetChildComboControls(ByVal parent As Control) As ArrayList
            Dim childControls As New ArrayList()
            For Each childControl As Control In parent.Controls
                If TypeOf childControl Is ComboBox Then childControls.Add(childControl)
                childControls.AddRange(GetChildComboControls(childControl))
            Next
            Return childControls
        End Function
        Public Shared Function GetChildControls(ByVal parent As Control) As ArrayList
            Dim childControls As New ArrayList()
            For Each childControl As Control In parent.Controls
                childControls.Add(childControl)
                childControls.AddRange(GetChildControls(childControl))
            Next
            GetChildControls = childControls
        End Function
        ''' <summary>
        ''' Returns True for a key to reject: a non-digit, a second dot, or a third decimal digit typed
        ''' after the dot with nothing selected.
        ''' </summary>
        Public Shared Function NumbersOnly(ByVal pstrChar As Char, ByVal oTextBox As TextBox) As Boolean
            Dim Foundit As Integer = 0
            ' True converts to -1, so blah is 1 for a dot and 0 otherwise.
            Dim blah As Integer = (Convert.ToString(pstrChar) = Chr(46)) * -1
            If Foundit - blah And InStr(oTextBox.Text, Chr(46)) Then
                NumbersOnly = True
            ElseIf Not ((Not (Convert.ToString(pstrChar) = Chr(46))) And (Not (pstrChar = vbBack))) Then
                NumbersOnly = False
            ElseIf (InStr(oTextBox.Text, Chr(46)) = 0) Or Len(Mid(oTextBox.Text, InStr(oTextBox.Text, Chr(46)) + 1, 3)) < 2 Or oTextBox.SelectionLength > 0 Or oTextBox.SelectionStart < InStr(oTextBox.Text, Chr(46)) Then
                NumbersOnly = IIf(IsNumeric(pstrChar), False, True)
            Else
                NumbersOnly = True
            End If
        End Function


        Public Shared Function restoreoldcolour()
            Return 0

        End Function
    End Class
End Module
