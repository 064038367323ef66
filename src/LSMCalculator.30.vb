Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbException
Partial Public Class LSMCalculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the LA179_* values, LA165, RN and the D1 grid on every click, even when nothing is
    ''' selected, so each batch starts from the same state.
    ''' </summary>
    Private Sub btnCalculateALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculateALL.Click
        LA179_12 = 275
        LA179_16 = 325
        LA179_20 = 425
        LA165 = 8
        RN = -1
        D1.RowCount = 1

        ' Returns before any policy is read, so an empty selection touches no database.
        If count = 0 Then
            Dim msgboxresult As Integer
            msgboxresult = MsgBox("No Policy Masters selected for calculation", MsgBoxStyle.Information, u.strCompany)
            Exit Sub
        End If
        Dim update As Integer
        Dim Rnum As Integer


        Label13.Text = "Total Number of Policies : " + count.ToString
        Rnum = 1

        ' policynumbers is read from index 1 through count inclusive. Each policy gets the values
        ' Calculate Single gives it.
        Do While Rnum <= count
            PB()
            CalculatePolicy(policynumbers(Rnum))
            Rnum = Rnum + 1
        Loop
        ' The progress bar is cleared only after the whole batch has run.
        PB1.Value = 0
        update = MsgBox("Calculation Completed", MsgBoxStyle.Information, u.strCompany)
    End Sub


End Class
