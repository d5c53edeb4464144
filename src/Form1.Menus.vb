' Handles the menu commands for the main form's file grid: sorting rows by index, filename, path
' or either of two date columns, running the simulate, undo-simulate, rename and clear commands,
' removing selected rows, and filling the current tab's inputs from the current row or the
' clipboard. Every sort and the row removal first check that nSimIndex is 0, and otherwise only
' show a message box, so the row order and membership cannot change while that counter is nonzero.
' Each sort marks one of columns 0 to 5 with an arrow, clears the other five, and enables the
' renumber menu item. Removal rewrites column 0 as 1-based positions, calls DoRenumber, refreshes
' the row-count label and resets the undo menu items.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sorts rows by column 4 from earliest to latest with a comparer, not a column sort. A
    ''' DataGridView only accepts a comparer sort when it has no DataSource. A cell that CDate
    ''' cannot read as a date throws from inside the sort.
    ''' </summary>
    Private Sub SortDateAscending()
        ' With an empty grid nothing happens at all, not even the simulation message, because this
        ' test comes before the nSimIndex check.
        If DataGridView1.Rows.Count > 0 Then
            ' Sorting is refused while nSimIndex is nonzero, so the grid keeps its order during
            ' that state.
            If nSimIndex = 0 Then
                ' The date cells hold text, so the rows are compared by the dates it reads as.
                DataGridView1.Sort(System.Collections.Generic.Comparer(Of DataGridViewRow).Create(Function(a, b) Date.Compare(CDate(a.Cells(4).Value), CDate(b.Cells(4).Value))))
                ' A comparer sort leaves no column marked as sorted, so the arrow for column 4 is
                ' set by hand and every other column's arrow is cleared.
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.Ascending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.None
                ' The row order has just changed, so renumbering is offered.
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                ' This is reached only when rows exist and nSimIndex is nonzero.
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub ByLastSavedDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByLastSavedDateToolStripMenuItem.Click
        SortDate2Ascending()
    End Sub

    ''' <summary>
    ''' Same as SortDateAscending but keyed on column 5. Both date sorts rely on CDate, so the order
    ''' follows the dates read from the text, not the text itself.
    ''' </summary>
    Private Sub SortDate2Ascending()
        If DataGridView1.Rows.Count > 0 Then
            If nSimIndex = 0 Then
                ' Date.Compare(a, b) gives a negative result when a is earlier, which puts earlier
                ' dates first.
                DataGridView1.Sort(System.Collections.Generic.Comparer(Of DataGridViewRow).Create(Function(a, b) Date.Compare(CDate(a.Cells(5).Value), CDate(b.Cells(5).Value))))
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.Ascending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.None
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub ByFilenameToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByFilenameToolStripMenuItem1.Click
        SortFilenameDescending()
    End Sub

    ''' <summary>
    ''' Uses the grid's own column sort, which compares the stored cell values. For text this means
    ''' character order, not natural number order within names, so "file10" sorts before "file9".
    ''' </summary>
    Private Sub SortFilenameDescending()
        If DataGridView1.Rows.Count > 0 Then
            If nSimIndex = 0 Then
                ' A column sort also records the sorted column and its direction on the grid
                ' itself. The lines below still set the arrows on columns 0 to 5 explicitly.
                DataGridView1.Sort(Column3, System.ComponentModel.ListSortDirection.Descending)
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.Descending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.None
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub ByFilenameToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByFilenameToolStripMenuItem3.Click
        SortPathDescending()
    End Sub

    ''' <summary>
    ''' Orders rows by Column4's values from last to first, with the same built-in comparison and
    ''' the same nSimIndex guard as the filename sort.
    ''' </summary>
    Private Sub SortPathDescending()
        If DataGridView1.Rows.Count > 0 Then
            If nSimIndex = 0 Then
                DataGridView1.Sort(Column4, System.ComponentModel.ListSortDirection.Descending)
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.Descending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.None
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub ByIndexToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByIndexToolStripMenuItem1.Click
        SortIndexDescending()
    End Sub

    ''' <summary>
    ''' Sorts on Column1. After a removal the code below writes integers into column 0, and those
    ''' values compare as numbers.
    ''' </summary>
    Private Sub SortIndexDescending()
        If DataGridView1.Rows.Count > 0 Then
            If nSimIndex = 0 Then
                DataGridView1.Sort(Column1, System.ComponentModel.ListSortDirection.Descending)
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.Descending
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.None
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub ByDateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByDateToolStripMenuItem1.Click
        SortDateDescending()
    End Sub

    ''' <summary>
    ''' The comparer passes b before a, which reverses Date.Compare. For example, a row dated later
    ''' gets a negative result and moves ahead of an earlier one.
    ''' </summary>
    Private Sub SortDateDescending()
        If DataGridView1.Rows.Count > 0 Then
            If nSimIndex = 0 Then
                DataGridView1.Sort(System.Collections.Generic.Comparer(Of DataGridViewRow).Create(Function(a, b) Date.Compare(CDate(b.Cells(4).Value), CDate(a.Cells(4).Value))))
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.Descending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.None
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub ByLastSavedDateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByLastSavedDateToolStripMenuItem1.Click
        SortDate2Descending()
    End Sub

    ''' <summary>
    ''' Uses the same swapped-argument comparer as SortDateDescending, applied to column 5.
    ''' </summary>
    Private Sub SortDate2Descending()
        If DataGridView1.Rows.Count > 0 Then
            If nSimIndex = 0 Then
                DataGridView1.Sort(System.Collections.Generic.Comparer(Of DataGridViewRow).Create(Function(a, b) Date.Compare(CDate(b.Cells(5).Value), CDate(a.Cells(5).Value))))
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.Descending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.None
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub


    ' toolstrip

    Private Sub SimulateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimulateToolStripMenuItem.Click
        Simulate()
    End Sub

    Private Sub UndoSimulateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoSimulateToolStripMenuItem.Click
        ' Passes one below the current counter: with nSimIndex at 3 the call gets 2, and at 0 it
        ' gets -1.
        Undo_Simulate(nSimIndex - 1)
    End Sub

    Private Sub PerformRenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformRenameToolStripMenuItem.Click
        Perform_Rename()
    End Sub

    Private Sub ClearListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearListToolStripMenuItem.Click
        Clear_List()
    End Sub


    ' rightclick to main form datagridview

    Private Sub RemoveSelectedFilesFromListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedFilesFromListToolStripMenuItem.Click

        ' iCount is captured before any removal, because SelectedRows shrinks as rows are removed.
        ' The message below needs the original number.
        Dim iCount, i As Integer
        Dim sPlural As String

        iCount = DataGridView1.SelectedRows.Count
        sPlural = ""

        If iCount > 0 Then
            If nSimIndex = 0 Then
                ' Walks the selection from its last item down. Each removal drops one entry from
                ' SelectedRows, so index i always stays in range. With 3 selected rows, items 2, 1
                ' and 0 are removed in turn.
                For i = iCount - 1 To 0 Step -1
                    DataGridView1.Rows.Remove(DataGridView1.SelectedRows.Item(i))
                Next
                ' The confirmation is shown only when CheckBox2 on the Settings form is ticked.
                ' The removal itself happens either way.
                If Settings.CheckBox2.Checked = True Then
                    ' Only the count decides the plural: 1 gives "1 file removed", while 0 never
                    ' reaches here and 4 gives "4 files removed".
                    If iCount <> 1 Then
                        sPlural = "s"
                    End If
                    MessageBox.Show(iCount.ToString + " file" + sPlural + " removed", "FFR Plus Selected Files", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
                ' Rewrites column 0 with 1-based positions in the current display order, which
                ' closes the gaps left by removed rows. For example, rows numbered 1 to 5 with 2
                ' and 4 removed become 1, 2, 3.
                For i = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(i).Cells(0).Value = i + 1
                Next
                DoRenumber()
                ' Label23 shows the row count left after the removal.
                Me.Label23.Text = DataGridView1.Rows.Count.ToString
                ' After a removal, undoing a rename or a renumber is switched off, while
                ' renumbering is switched on again.
                UndoRenameToolStripMenuItem.Enabled = False
                RenumberListToolStripMenuItem1.Enabled = True
                UndoRenumberToolStripMenuItem1.Enabled = False
                bDoScrollBar = True
            Else
                ' Removal is refused while nSimIndex is nonzero. The selected rows stay in place.
                MessageBox.Show(sRemoveMessage, sRemoveCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies values from the current row into the inputs of whichever tab is selected. Tabs 0 to 2
    ''' take the column 2 text, tab 5 takes both date columns, and tabs 3, 4 and any other index
    ''' leave everything unchanged.
    ''' </summary>
    Private Sub SelectedFilenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedFilenameToolStripMenuItem.Click

        ' With an empty list there is no current row to copy from.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub

        Select Case TabControl1.SelectedIndex
            Case 0
                ' The cell value is an Object, and it is converted to text when it is assigned to
                ' the box.
                TextBox1.Text = DataGridView1.CurrentRow.Cells(2).Value
            Case 1
                TextBox3.Text = DataGridView1.CurrentRow.Cells(2).Value
            Case 2
                TextBox4.Text = DataGridView1.CurrentRow.Cells(2).Value
            Case 3
            Case 4
            Case 5
                ' The columns are crossed: picker 1 gets column 5 and picker 2 gets column 4. The
                ' cell value is converted to Date on assignment, so text that cannot be read as a
                ' date throws here.
                DateTimePicker1.Value = DataGridView1.CurrentRow.Cells(5).Value
                DateTimePicker2.Value = DataGridView1.CurrentRow.Cells(4).Value
        End Select

    End Sub

    ''' <summary>
    ''' Pastes the clipboard text into the same box the row-copy command fills for tabs 0 to 2. Tab
    ''' 3 and any other index leave the boxes unchanged.
    ''' </summary>
    Private Sub ClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClipboardToolStripMenuItem.Click
        Select Case TabControl1.SelectedIndex
            Case 0
                TextBox1.Text = My.Computer.Clipboard.GetText
            Case 1
                TextBox3.Text = My.Computer.Clipboard.GetText
            Case 2
                TextBox4.Text = My.Computer.Clipboard.GetText
            Case 3
        End Select
    End Sub

End Class
