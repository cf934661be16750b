''' <summary>
''' Lets the user build a multi-level sort as grid rows, each holding a column header text and a
''' sort direction, then checks it and applies it through the parent RRsheet. The constructor turns
''' the given columns into header texts for the field combo. AddRow, the delete and reset buttons
''' change the rows. HaveUnAssignedCells and GetRepeatedColumn must both pass before sorting. With
''' the close-on-sort box unchecked, btnSort calls PerformSort on the parent with SortOrderList and
''' the dialog stays open; with it checked, the form closes with DialogResult OK instead.
''' </summary>
Public Class SortColumnsForm
    Private _allColumnsList As List(Of String)
    Private _parentForm As RRsheet
    Private _dgvColumnList As List(Of DataGridViewColumn)

    Private Const SORT_MODE_ASCENDING As String = "Ascending"
    Private Const SORT_MODE_DESCENDING As String = "Descending"

    Public Sub New(ByVal form As RRsheet, ByVal dgvColumnList As List(Of DataGridViewColumn))
        Me.InitializeComponent()
        _dgvColumnList = dgvColumnList
        _parentForm = form
        _allColumnsList = New List(Of String)
        For Each column As DataGridViewColumn In dgvColumnList
            _allColumnsList.Add(column.HeaderText)
        Next
        ' The combo lists header texts only, so two columns with the same header text can't be
        ' told apart; SortOrderList maps such a choice to the first matching column.
        cmbField.DataSource = _allColumnsList
    End Sub

    Private Sub SortColumnsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid opens with a single "Sort by" row unless it already holds rows.
        If (dgvSortColumns.Rows.Count = 0) Then
            AddRow()
        End If

    End Sub

    Private Sub AddRow()
        Dim dgvRow As New DataGridViewRow
        ' The row header shows the level: the first row is "Sort by" and every later one is "Then
        ' by", so a third added row reads "Then by".
        If (dgvSortColumns.Rows.Count = 0) Then
            dgvRow.HeaderCell.Value = "Sort by"
        Else
            dgvRow.HeaderCell.Value = "Then by"
        End If
        dgvSortColumns.Rows.Add(dgvRow)
        ' Only the direction cell (index 1) gets a default. The column cell (index 0) stays empty,
        ' so HaveUnAssignedCells blocks sorting until a column is chosen.
        dgvSortColumns.Rows(dgvSortColumns.Rows.Count - 1).Cells(1).Value = SORT_MODE_ASCENDING
    End Sub

    Private Function GetRepeatedColumn() As String
        Dim columnList As New List(Of String)
        For Each dgvRow As DataGridViewRow In dgvSortColumns.Rows
            ' Returns the first header text seen a second time, e.g. rows A, B, A give "A". It
            ' relies on every cell having a value, which btnSort checks first through
            ' HaveUnAssignedCells.
            If (columnList.Contains(dgvRow.Cells(0).Value.ToString())) Then
                Return dgvRow.Cells(0).Value.ToString()
            Else
                columnList.Add(dgvRow.Cells(0).Value.ToString())
            End If
        Next
        Return String.Empty
    End Function

    Private Function HaveUnAssignedCells() As Boolean
        For Each dgvRow As DataGridViewRow In dgvSortColumns.Rows
            For Each dgvCell As DataGridViewCell In dgvRow.Cells
                ' Convert.ToString turns Nothing into an empty string, so cleared and never-set
                ' cells both count as unassigned, in either column.
                If Convert.ToString(dgvCell.Value) = String.Empty OrElse dgvCell.Value Is Nothing Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function


    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' Rows are copied to a separate list first because removing them while enumerating the
        ' grid's own Rows collection would change that collection mid-loop.
        Dim cellList As New List(Of DataGridViewRow)
        For Each dgvRow As DataGridViewRow In dgvSortColumns.Rows
            cellList.Add(dgvRow)
        Next

        For Each dgvRow As DataGridViewRow In cellList
            dgvSortColumns.Rows.Remove(dgvRow)
        Next
    End Sub
    Private Sub dataGridViewSortColumns_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSortColumns.CellClick
        ' Clicks on the row header (-1 column) or column header (-1 row) are ignored.
        If (e.ColumnIndex = -1) Then
            Return
        End If
        If (e.RowIndex = -1) Then
            Return
        End If
        If (e.ColumnIndex = 0 OrElse e.ColumnIndex = 1) Then
            ' Entering edit mode and then dropping the combo down opens the list in one click
            ' instead of two.
            dgvSortColumns.BeginEdit(False)
            If (Not dgvSortColumns.EditingControl Is Nothing AndAlso TypeOf dgvSortColumns.EditingControl Is ComboBox) Then
                Dim comboBox As ComboBox = TryCast(dgvSortColumns.EditingControl, ComboBox)
                comboBox.DroppedDown = True
            End If
        End If

    End Sub
    Friend ReadOnly Property SortOrderList() As List(Of KeyValuePair(Of DataGridViewColumn, Boolean))
        Get
            Dim sortMap As New List(Of KeyValuePair(Of DataGridViewColumn, Boolean))

            For Each dgvRow As DataGridViewRow In dgvSortColumns.Rows
                Dim header As DataGridViewColumn = Nothing
                For Each value As DataGridViewColumn In _dgvColumnList
                    ' Rows are matched back to columns by header text. If nothing matches, the
                    ' pair holds Nothing as its column.
                    If value.HeaderText = dgvRow.Cells(0).Value.ToString() Then
                        header = value
                        Exit For
                    End If
                Next
                ' True means ascending; any other direction text is taken as descending.
                Dim isAsc As Boolean = If(dgvRow.Cells(1).Value.ToString() = SORT_MODE_ASCENDING, True, False)
                sortMap.Add(New KeyValuePair(Of DataGridViewColumn, Boolean)(header, isAsc))
            Next
            Return sortMap
        End Get
    End Property

    Private Sub btnAddLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLevel.Click
        AddRow()
    End Sub

    Private Sub btnDeleteLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLevel.Click
        Dim selectedRows As DataGridViewSelectedRowCollection = dgvSortColumns.SelectedRows
        If (selectedRows.Count = 0) Then
            MessageBox.Show("Please select a row.", "Sort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        For Each dgvRow As DataGridViewRow In selectedRows
            dgvSortColumns.Rows.Remove(dgvRow)
        Next
        ' The first remaining row is relabelled "Sort by" in case the original first row was
        ' deleted.
        If (dgvSortColumns.Rows.Count > 0) Then
            If (dgvSortColumns.Rows(0).HeaderCell.Value.ToString() <> "Sort by") Then
                dgvSortColumns.Rows(0).HeaderCell.Value = "Sort by"
            End If
        End If
    End Sub

    Private Sub btnSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSort.Click
        ' With no rows, a checked close box asks for confirmation and closes with OK on Yes. An
        ' unchecked box shows a message and stops.
        If (dgvSortColumns.Rows.Count = 0 AndAlso chkCloseSort.Checked = True) Then
            If (MessageBox.Show("No Sort criteria defined, Please press 'Yes' to confirm.", "Sort", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Yes) Then
                Return
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        ElseIf (dgvSortColumns.Rows.Count = 0 AndAlso chkCloseSort.Checked = False) Then
            MessageBox.Show("No Sort criteria defined. Please complete the sort criteria and try again.", "Sort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If (HaveUnAssignedCells()) Then
            MessageBox.Show("Sort criteria contains unassigned columns. Please complete the sort criteria and try again.", "Sort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        If (GetRepeatedColumn() <> String.Empty) Then
            MessageBox.Show("'" & GetRepeatedColumn() & "' is being sorted more than once. Delete the duplicate sort criteria and try again.", "Sort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        Else : If (chkCloseSort.Checked = True) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                _parentForm.PerformSort(SortOrderList)
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
