Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class FrmDownload
    ''' <summary>
    ''' Count of rows that were ticked when the last download run started; Button1_Click uses it as
    ''' the denominator of the "remaining/total" progress label.
    ''' </summary>
    Public xTF As Integer = 0
    ''' <summary>
    ''' Completion flag shared by the download path: Button1_Click clears it before each xDownload,
    ''' pC2 sets it when that download finishes, and waitplease spins until it is True.
    ''' </summary>
    Public xWhait As Boolean = False
    ''' <summary>
    ''' Progress callback for the WebClient in xDownload; the percentage (0 to 100) maps directly
    ''' onto the progress bar.
    ''' </summary>
    Public Sub pC(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        ProgressBar1.Value = e.ProgressPercentage
    End Sub
    ''' <summary>
    ''' Completion callback for every download, including failed or cancelled ones: it resets the
    ''' bar, reports any error text, and always sets xWhait so the waiting loop in waitplease ends.
    ''' </summary>
    Public Sub pC2(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        ProgressBar1.Value = 0
        ProgressBar1.Visible = False
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        End If
        xWhait = True
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim chkdir As String = Application.StartupPath() + "\Support\dotnetfx2"
        Dim Di As DirectoryInfo = New DirectoryInfo(chkdir)
        Dim Afi() As FileInfo = Di.GetFiles
        For Each xfi As FileInfo In Afi
        Next
    End Sub

    ''' <summary>
    ''' dd is called directly as well, because CheckedChanged fires only when the value actually
    ''' changes, so setting Checked alone may not fill the grid.
    ''' </summary>
    Private Sub FrmDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PortalStandIn.Start()
        RadioButton1.Checked = True
        dd()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the list box matching the checked radio button (LB_ECircular when
    ''' none is checked), then colours the rows through Finds.
    ''' </summary>
    Public Sub dd()
        Dim LB As ListBox
        LB = LB_ECircular
        If RadioButton1.Checked = True Then
            LB = LB_ECircular
        End If
        If RadioButton2.Checked = True Then
            LB = LB_Forms
        End If
        If RadioButton3.Checked = True Then
            LB = LB_Support
        End If
        If RadioButton4.Checked = True Then
            LB = LB_Support_dotnetfx2
        End If
        If RadioButton5.Checked = True Then
            LB = LB_Other
        End If
        DataGridView1.Rows.Clear()
        For I As Integer = 0 To LB.Items.Count - 1
            Dim AA As String = LB.Items(I)
            ' Keeps only the text before the first dot; for example, "abc.v2.pdf" shows as "abc".
            Dim BB As String = AA.Split(".")(0)
            DataGridView1.Rows.Add(False, BB, AA)
        Next
        Finds(LB)
    End Sub
    ''' <summary>
    ''' Makes sure every local target folder exists before anything checks or downloads into it,
    ''' then colours each name cell green if the file is already present and pink if not.
    ''' </summary>
    Public Sub Finds(ByVal LB As ListBox)
        If Not IO.Directory.Exists(Application.StartupPath + "\ECircular") Then
            IO.Directory.CreateDirectory(Application.StartupPath + "\ECircular")
        End If
        If Not IO.Directory.Exists(Application.StartupPath + "\Forms") Then
            IO.Directory.CreateDirectory(Application.StartupPath + "\Forms")
        End If
        If Not IO.Directory.Exists(Application.StartupPath + "\Other") Then
            IO.Directory.CreateDirectory(Application.StartupPath + "\Other")
        End If
        If Not IO.Directory.Exists(Application.StartupPath + "\Support") Then
            IO.Directory.CreateDirectory(Application.StartupPath + "\Support")
        End If
        If Not IO.Directory.Exists(Application.StartupPath + "\Support\dotnetfx2") Then
            IO.Directory.CreateDirectory(Application.StartupPath + "\Support\dotnetfx2")
        End If
        ' AA becomes the folder fragment between StartupPath and the file name; for example, with
        ' RadioButton3 checked, "x.pdf" is looked up as StartupPath\Support\x.pdf.
        Dim AA As String = ""
        For I As Integer = 0 To LB.Items.Count - 1
            Dim bbb As Boolean = False
            Dim CC As String = LB.Items(I)
            If RadioButton1.Checked = True Then
                AA = "\ECircular\"
            End If
            If RadioButton2.Checked = True Then
                AA = "\Forms\"
            End If
            If RadioButton3.Checked = True Then
                AA = "\Support\"
            End If
            If RadioButton4.Checked = True Then
                AA = "\Support\dotnetfx2\"
            End If
            If RadioButton5.Checked = True Then
                AA = "\Other\"
            End If
            If System.IO.File.Exists(Application.StartupPath + AA + CC) Then
                bbb = True
            End If
            If bbb = True Then
                DataGridView1.Rows(I).Cells(1).Style.BackColor = Color.LightGreen
            Else
                DataGridView1.Rows(I).Cells(1).Style.BackColor = Color.LightPink
            End If
        Next
    End Sub
    ''' <summary>
    ''' Repeats the colouring pass of Finds without recreating folders or rebuilding rows;
    ''' Button1_Click uses it after downloads so the existing grid rows turn green in place.
    ''' </summary>
    Public Sub LLL()
        Dim LB As ListBox
        LB = LB_ECircular
        If RadioButton1.Checked = True Then
            LB = LB_ECircular
        End If
        If RadioButton2.Checked = True Then
            LB = LB_Forms
        End If
        If RadioButton3.Checked = True Then
            LB = LB_Support
        End If
        If RadioButton4.Checked = True Then
            LB = LB_Support_dotnetfx2
        End If
        If RadioButton5.Checked = True Then
            LB = LB_Other
        End If

        Dim AA As String = ""
        For I As Integer = 0 To LB.Items.Count - 1
            Dim bbb As Boolean = False
            Dim CC As String = LB.Items(I)
            If RadioButton1.Checked = True Then
                AA = "\ECircular\"
            End If
            If RadioButton2.Checked = True Then
                AA = "\Forms\"
            End If
            If RadioButton3.Checked = True Then
                AA = "\Support\"
            End If
            If RadioButton4.Checked = True Then
                AA = "\Support\dotnetfx2\"
            End If
            If RadioButton5.Checked = True Then
                AA = "\Other\"
            End If
            If System.IO.File.Exists(Application.StartupPath + AA + CC) Then
                bbb = True
            End If
            If bbb = True Then
                DataGridView1.Rows(I).Cells(1).Style.BackColor = Color.LightGreen
            Else
                DataGridView1.Rows(I).Cells(1).Style.BackColor = Color.LightPink
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies the master check box state into the tick column of every row; it also runs when
    ''' Button1_Click unchecks the box at the end, clearing the ticks again.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim bl As Boolean = False
        If CheckBox1.Checked = True Then bl = True
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(I).Cells(0).Value = bl
        Next
    End Sub
    ''' <summary>
    ''' Within one radio group, each switch raises CheckedChanged on both the button being cleared
    ''' and the button being set, so dd can run twice per switch; the results are identical because
    ''' dd reads only the final Checked states.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        dd()
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        dd()
    End Sub
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        dd()
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        dd()
    End Sub
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        dd()
    End Sub

    ''' <summary>
    ''' Downloads every ticked file into the folder of the current radio choice, one at a time,
    ''' because each xDownload call returns only after its transfer completes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Shows the total from the previous run until the first file finishes, because xTF is
        ' recounted only below.
        Label6.Text = xTF
        Dim CCC As Integer = 0
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim XX As Boolean = (DataGridView1.Rows(I).Cells(0).Value = True)
            If XX = True Then
                CCC += 1
            End If
        Next
        xTF = CCC
        ' CCC counts down from the total, so with three ticked rows the label reads "2/3", then
        ' "1/3", then "0/3".
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim XX As Boolean = (DataGridView1.Rows(I).Cells(0).Value = True)
            If XX = True Then
                CCC -= 1
                Dim XX2 As Boolean = FileExixt(DataGridView1.Rows(I).Cells(2).Value)
                If XX2 = False Then
                    xWhait = False
                    xDownload(DataGridView1.Rows(I).Cells(2).Value)
                Else
                    ' A file that already exists is deleted first, so every ticked file is fetched
                    ' fresh rather than skipped.
                    FileDelete(DataGridView1.Rows(I).Cells(2).Value)
                    ' xWhait must be cleared before the download starts; otherwise waitplease
                    ' would see the True left by the previous completion and return at once.
                    xWhait = False
                    xDownload(DataGridView1.Rows(I).Cells(2).Value)
                End If
                Label6.Text = CCC & "/" & xTF
            End If
        Next
        LLL()
        Label6.Text = ""
        For I As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(I).Cells(0).Value = False
        Next
        CheckBox1.Checked = False
        MessageBox.Show("Completed....")
    End Sub


    ''' <summary>
    ''' Reports whether the name exists in the folder chosen by the current radio button; the result
    ''' is returned by assigning to the function name.
    ''' </summary>
    Private Function FileExixt(ByVal FileName As String) As Boolean
        FileExixt = False
        If RadioButton1.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\ECircular\" + FileName) Then
                FileExixt = True
            End If
        End If
        If RadioButton2.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Forms\" + FileName) Then
                FileExixt = True
            End If
        End If
        If RadioButton3.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Support\" + FileName) Then
                FileExixt = True
            End If
        End If
        If RadioButton4.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Support\dotnetfx2\" + FileName) Then
                FileExixt = True
            End If
        End If
        If RadioButton5.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Other\" + FileName) Then
                FileExixt = True
            End If
        End If

    End Function
    Private Sub FileDelete(ByVal FileName As String)
        Dim BB As Boolean = False
        If RadioButton1.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\ECircular\" + FileName) Then
                IO.File.Delete(Application.StartupPath() + "\ECircular\" + FileName)
            End If
        End If
        If RadioButton2.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Forms\" + FileName) Then
                IO.File.Delete(Application.StartupPath() + "\Forms\" + FileName)
            End If
        End If
        If RadioButton3.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Support\" + FileName) Then
                IO.File.Delete(Application.StartupPath() + "\Support\" + FileName)
            End If
        End If
        If RadioButton4.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Support\dotnetfx2\" + FileName) Then
                IO.File.Delete(Application.StartupPath() + "\Support\dotnetfx2\" + FileName)
            End If
        End If
        If RadioButton5.Checked = True Then
            If System.IO.File.Exists(Application.StartupPath() + "\Other\" + FileName) Then
                IO.File.Delete(Application.StartupPath() + "\Other\" + FileName)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Blocks the caller until pC2 sets xWhait, pumping messages with DoEvents so the WebClient
    ''' progress and completion events can run on the UI thread.
    ''' </summary>
    Sub waitplease()
        On Error GoTo L0
        ' The radio buttons are disabled during the wait, because a switch would run dd, clear and
        ' rebuild the grid, and change the folder used for the next rows that Button1_Click is
        ' still processing.
        For Each rb As RadioButton In New RadioButton() {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5}
            rb.Enabled = False
        Next
        Do Until (xWhait = True)
            System.Windows.Forms.Application.DoEvents()
        Loop
' Reached both on normal exit and through On Error, so the radio buttons are re-enabled either
' way.
L0:
        For Each rb As RadioButton In New RadioButton() {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5}
            rb.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Starts an asynchronous fetch of My.Settings.DownloadUrl plus "/Folder/" plus the name into
    ''' the matching local folder, then waits synchronously through waitplease, so the WebClient is
    ''' disposed only after its completion event has fired.
    ''' </summary>
    Private Sub xDownload(ByVal FileName As String)
        ProgressBar1.Visible = True
        Dim wc As New WebClient()
        AddHandler wc.DownloadProgressChanged, New DownloadProgressChangedEventHandler(AddressOf pC)
        AddHandler wc.DownloadFileCompleted, New AsyncCompletedEventHandler(AddressOf pC2)
        If RadioButton1.Checked = True Then
            wc.DownloadFileAsync(New Uri(My.Settings.DownloadUrl + "/ECircular/" + FileName),
            Application.StartupPath() + "\ECircular\" + FileName)
        End If
        If RadioButton2.Checked = True Then
            wc.DownloadFileAsync(New Uri(My.Settings.DownloadUrl + "/Forms/" + FileName),
            Application.StartupPath() + "\Forms\" + FileName)
        End If
        If RadioButton3.Checked = True Then
            wc.DownloadFileAsync(New Uri(My.Settings.DownloadUrl + "/Support/" + FileName),
            Application.StartupPath() + "\Support\" + FileName)
        End If
        If RadioButton4.Checked = True Then
            wc.DownloadFileAsync(New Uri(My.Settings.DownloadUrl + "/Support/dotnetfx2/" + FileName),
            Application.StartupPath() + "\Support\dotnetfx2\" + FileName)
        End If
        If RadioButton5.Checked = True Then
            wc.DownloadFileAsync(New Uri(My.Settings.DownloadUrl + "/Other/" + FileName),
            Application.StartupPath() + "\Other\" + FileName)
        End If
        waitplease()
        wc.Dispose()
    End Sub
End Class
