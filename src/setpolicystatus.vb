''' <summary>
''' A form whose load handler adds one blank row to each of two grids and fills the combo cell at
''' row 0, column 1 of DataGridView2 with "3", "4", "5". Clicking Button1 replaces that cell's list
''' with "1", "2", "3", with AddVal choosing the list. Clicking a DataGridView2 cell stores its row
''' and column in v1 and v2. Each time a combo editor opens in DataGridView2, it gets a single
''' SelectedIndexChanged handler.
''' </summary>
Public Class SetPolicyStatus
    ''' <summary>
    ''' v1 and v2 hold the row and column last clicked in DataGridView2, and stay 9 until a click.
    ''' </summary>
    Dim v1 As Integer = 9
    Dim v2 As Integer = 9

    Private Sub SetPolicyStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Row 0 must exist before the next line reads Rows(0), and column 1 must be a combo column
        ' or DirectCast throws.
        Me.DataGridView2.Rows.Add("", "", "", "", "")
        Me.AddVal(DirectCast(Me.DataGridView2.Rows(0).Cells(1), DataGridViewComboBoxCell), "815")


        Me.DataGridView1.Rows.Add("", "", "", "", "", "", "", "", "", "")

    End Sub
    Private Sub jjj(ByRef comboboxColumn As DataGridViewComboBoxColumn)
        comboboxColumn.Items.Add("df")
        comboboxColumn.Items.Add("df")
        comboboxColumn.Items.Add("df")
        comboboxColumn.Items.Add("df")
        DataGridView1.Columns.Add(comboboxColumn)
    End Sub

    Private Shared Function CreateComboBox() As DataGridViewComboBoxColumn
        ' Create the combo box instance.
        Dim combo As New DataGridViewComboBoxColumn()

        combo.Name = "comboColumn"
        combo.HeaderText = "Selection"
        ' Binding the table makes the cell show Name and store Id, so picking "Name 2" stores 2.
        combo.DataSource = GetDataForComboBox()
        combo.DisplayMember = "Name"
        combo.ValueMember = "Id"

        Return combo
    End Function

    Private Shared Function GetDataForComboBox() As DataTable
        Dim table As New DataTable("ExampleData")

        table.Columns.Add("Id", GetType(Integer))
        table.Columns.Add("Name", GetType(String))

        table.Rows.Add(1, "Name 1")
        table.Rows.Add(2, "Name 2")
        table.Rows.Add(3, "Name 3")

        Return table
    End Function


    Private Sub dataGridView2_EditingControlShowing(
                ByVal sender As Object,
                ByVal e As DataGridViewEditingControlShowingEventArgs) _
                    Handles DataGridView2.EditingControlShowing

        ' Unsubscribe previously attached events in case of re-subscription.
        Dim comboBox As ComboBox = TryCast(e.Control, ComboBox)

        ' The grid reuses its editing control, so removing before adding keeps exactly one
        ' subscription instead of one more per edit.
        If comboBox IsNot Nothing Then
            RemoveHandler comboBox.SelectedIndexChanged, _
                            AddressOf ComboBox_SelectedIndexChanged
            AddHandler comboBox.SelectedIndexChanged, _
                        AddressOf ComboBox_SelectedIndexChanged
        End If

    End Sub

    Private Sub ComboBox_SelectedIndexChanged(
            ByVal sender As Object,
            ByVal e As EventArgs)
        Dim comboBox = DirectCast(sender, ComboBox)
        Dim selectedIndex As String = CType(comboBox.SelectedItem, String)
    End Sub
    ''' <summary>
    ''' Only "814" and "815" change the list, and Clear makes it a replacement; any other code
    ''' leaves the items as they were.
    ''' </summary>
    Private Sub AddVal(ByRef column As DataGridViewComboBoxCell, ByVal a As String)
        If a = "814" Then
            column.Items.Clear()
            column.Items.AddRange("1", "2", "3")
        End If
        If a = "815" Then
            column.Items.Clear()
            column.Items.AddRange("3", "4", "5")
        End If
    End Sub

    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        v1 = DataGridView2.CurrentCell.RowIndex
        v2 = DataGridView2.CurrentCell.ColumnIndex
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' This swaps the load-time "3", "4", "5" list for "1", "2", "3".
        Me.AddVal(DirectCast(Me.DataGridView2.Rows(0).Cells(1), DataGridViewComboBoxCell), "814")
    End Sub
End Class
