' Lists insurance plans for the typed entry age and sex in ComboBox2 and draws its items so that
' rows starting with a digit show as black plans and all other rows as red headings. Choosing
' running or closed plans in ComPlanSts fills the list through ShowPlans. Selecting a plan row
' copies its code into the form and resets three dependent combo boxes.
Imports System
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports Microsoft.VisualBasic

Imports System.Media
Imports System.Data.Sql
Imports System.Management
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Font
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class Mainpr
    Inherits System.Windows.Forms.Form


    Private Sub doTempStore()


    End Sub


    Private Sub DoScanning()

    End Sub
    Private Sub ShowPlans()

        ' Only the first character of the sex text is passed on, so "Male" becomes "M".
        Dim Sex As String = Mid(Comsex.Text, 1, 1)

        ' Val reads leading digits only, so "35 yrs" gives 35 and non-numeric text gives 0.
        Dim Age As Integer = Val(txtEntryAge.Text)


        If ComPlanSts.Text = "Running Plans" Then
            perfectDBnew.PlanDB.comboBoxPlansInforce(ComboBox2, Age, Sex)
        Else
            perfectDBnew.PlanDB.comboBoxPlansClose(ComboBox2, Age, Sex)
        End If
        ' Owner drawing hands the painting of every entry to ComboBox2_DrawItem.
        ComboBox2.DrawMode = DrawMode.OwnerDrawFixed

    End Sub

  

    Private Sub ComPlanSts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComPlanSts.SelectedIndexChanged

        ' Plans are listed only once an entry age has been typed.
        If txtEntryAge.Text = "" Then Exit Sub

        ShowPlans()

    End Sub

    Private Sub ComboBox2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ComboBox2.DrawItem
        ' An index of -1 has no item to paint, so only the background is drawn.
        If e.Index < 0 Then
            e.DrawBackground()
            Exit Sub
        End If
        Dim dfont As Font = ComboBox2.Font
        Dim dcolor As Color = Nothing
        Dim Bfont As Font = New Font("Arial", 12, FontStyle.Regular)
        ' A leading digit marks a plan row; any other row is drawn as a red 12pt Arial heading,
        ' which the selection handler rejects.
        If Mid(ComboBox2.Items(e.Index), 1, 1) = "1" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "2" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "3" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "4" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "5" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "6" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "7" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "8" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "9" Or Mid(ComboBox2.Items(e.Index), 1, 1) = "0" Then
            dcolor = Color.Black
        Else
            dcolor = Color.Red
            dfont = Bfont
        End If

        Dim dbrush As SolidBrush = New SolidBrush(dcolor)
        e.DrawBackground()
        e.Graphics.DrawString(ComboBox2.Items(e.Index), dfont, dbrush, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        e.DrawFocusRectangle()
        dbrush.Dispose()
        ' The Arial font is created for each item and disposed here whether or not it was used.
        Bfont.Dispose()

    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        gb818.Visible = False
        ComboMode.Enabled = True
        If Mid(ComboBox2.SelectedItem, 1, 1) = "1" Or Mid(ComboBox2.SelectedItem, 1, 1) = "2" Or Mid(ComboBox2.SelectedItem, 1, 1) = "3" Or Mid(ComboBox2.SelectedItem, 1, 1) = "4" Or Mid(ComboBox2.SelectedItem, 1, 1) = "5" Or Mid(ComboBox2.SelectedItem, 1, 1) = "6" Or Mid(ComboBox2.SelectedItem, 1, 1) = "7" Or Mid(ComboBox2.SelectedItem, 1, 1) = "8" Or Mid(ComboBox2.SelectedItem, 1, 1) = "9" Or Mid(ComboBox2.SelectedItem, 1, 1) = "0" Then
            ' The plan code is the first three characters, so "814 Endowment" gives "814".
            txtPlanCode.Text = Mid(ComboBox2.Text, 1, 3)
            InsertDataInForm()


            ' Index 0 needs each of these boxes to hold at least one item, or an
            ' ArgumentOutOfRangeException is thrown.
            ComboPolTerm.SelectedIndex = 0
            ComboPPT.SelectedIndex = 0
            ComboMode.SelectedIndex = 0

        Else

            MsgBox("Please Select Plan Only")

        End If

    End Sub

End Class
