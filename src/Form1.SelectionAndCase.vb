' Holds the parts of the main form that manage the file grid and the rename options. Menu items
' and buttons share helpers that select, invert or scroll rows, resize rows and restore the window
' size. Column header clicks are routed to sort routines. Checkbox handlers show, hide and clear
' one another to keep the option groups consistent, and each handler's effect depends on the order
' in which it sets other boxes. Load_* methods copy string lists into form-level arrays, and the
' Smart functions then read those arrays to rewrite a filename string step by step.
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

        Select_All()

    End Sub

    ''' <summary>
    ''' Does nothing unless CheckBox29 is ticked, so both the menu item and Button21 are inert while
    ''' it is clear. After SelectAll every row is selected, so Rows.Count is also the selected count
    ''' shown in Label23.
    ''' </summary>
    Private Sub Select_All()

        If CheckBox29.Checked = True Then

            DataGridView1.SelectAll()

            Label23.Text = DataGridView1.Rows.Count.ToString

        End If

    End Sub

    Private Sub InvertSelectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvertSelectionToolStripMenuItem.Click

        Invert_Selection()

    End Sub

    ''' <summary>
    ''' Flips the Selected flag of each row one at a time. With rows 0 and 2 of four selected, rows
    ''' 1 and 3 end up selected. Like Select_All, it is gated by CheckBox29.
    ''' </summary>
    Private Sub Invert_Selection()

        Dim i As Integer

        If CheckBox29.Checked = True Then

            For i = 0 To DataGridView1.Rows.Count - 1

                If DataGridView1.Rows(i).Selected = True Then

                    DataGridView1.Rows(i).Selected = False

                Else

                    DataGridView1.Rows(i).Selected = True

                End If

            Next

            ' Counted after the loop, so the label reflects the inverted selection and not the row
            ' total.
            Label23.Text = DataGridView1.SelectedRows.Count.ToString

        End If

    End Sub

    Private Sub Button22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Click

        Invert_Selection()

    End Sub

    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Click

        Select_All()

    End Sub

    ''' <summary>
    ''' Double-clicking the bare form restores the saved default size, whatever size the user
    ''' dragged it to.
    ''' </summary>
    Private Sub Form1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

        Me.Height = Default_Height
        Me.Width = Default_Width

    End Sub

    ''' <summary>
    ''' Does the same as the form double-click and also clears the panel's tooltip, because the
    ''' window is already back at its default size.
    ''' </summary>
    Private Sub TableLayoutPanel1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableLayoutPanel1.DoubleClick

        Me.Height = Default_Height
        Me.Width = Default_Width
        ToolTip1.SetToolTip(TableLayoutPanel1, "")

    End Sub

    ''' <summary>
    ''' Double-clicking the row-height label resets the height and saves it back into nRowHeight
    ''' before applying it.
    ''' </summary>
    Private Sub Label19_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.DoubleClick

        nRowHeight = nRowDefaultHeight
        ChangeRowHeight(nRowHeight)

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click

    End Sub

    ''' <summary>
    ''' Applies the height to the grid, then shows it in Label19 as an offset from nRowMinHeight.
    ''' </summary>
    Private Sub ChangeRowHeight(ByVal nHeight As Integer)

        Set_Row_Height(nHeight)

        ' Keeps the label two digits wide. With nRowMinHeight 20, a height of 25 shows "05" and a
        ' height of 32 shows "12".
        If nHeight - nRowMinHeight > 9 Then

            Label19.Text = (nHeight - nRowMinHeight).ToString

        Else

            Label19.Text = "0" & (nHeight - nRowMinHeight).ToString

        End If

        MoveRow(0)    'Bounce row so display scrolls to left

    End Sub

    ''' <summary>
    ''' Scrolls the grid down just far enough that the highest selected row is inside the visible
    ''' area. It acts only when at least one row is selected and Settings.RadioButton6 is checked.
    ''' </summary>
    Private Sub Check_Display_Selected_Row()

        Dim i As Double
        Dim nRow As Integer
        Dim nArray() As Integer
        Dim nDisplayedRows As Integer
        Dim nCount As Integer

        nRow = 0

        ' This is the last index into SelectedCells, so it counts cells and not rows.
        nDisplayedRows = DataGridView1.SelectedCells.Count - 1

        ReDim nArray(0)

        nCount = 0

        If DataGridView1.SelectedRows.Count > 0 Then    'Must be an existing selected Cell!

            If Settings.RadioButton6.Checked = True Then    'Column "Index" is checked in the Settings menu so DataGridView1 should be displayed

                nCount = 0

                ' Samples every fourth selected cell, starting at cell 0, and records its row
                ' index. The array grows by one slot per sample.
                For nRow = 0 To nDisplayedRows Step 4
                    ReDim Preserve nArray(nCount)
                    nArray(nCount) = DataGridView1.SelectedCells(nRow).RowIndex
                    nCount += 1
                Next

                ' SelectedCells carries no guaranteed order, so sorting puts the largest sampled
                ' row index in the last slot.
                Array.Sort(nArray)

                Dim scrollbar As HScrollBar = DataGridView1.Controls.OfType(Of HScrollBar)() _
                                              .SingleOrDefault()

                ' Works out how many rows fit between the column header and the bottom edge, minus
                ' the horizontal scrollbar when it is shown. It divides by RowTemplate.Height,
                ' which Set_Row_Height keeps equal to the actual row height.
                i = DataGridView1.Height - DataGridView1.ColumnHeadersHeight

                If scrollbar.Visible = True Then

                    i = (i - scrollbar.Height) / DataGridView1.RowTemplate.Height

                Else

                    i = i / DataGridView1.RowTemplate.Height

                End If

                ' A partly visible last row counts as a full row only when the visible fraction
                ' exceeds nRowHidden. For example, 277 / 22 = 12.59; with nRowHidden at 0.5 the
                ' result is 13, and at 0.7 it is 12.
                If (i - Int(i)) > nRowHidden Then 'Ignore drawing visible line

                    i = Int(i) + 1

                Else

                    i = Int(i)

                End If

                ' Only scrolls forward. With the highest selected row at 40 and 13 visible rows,
                ' the first displayed row becomes 28 unless the view is already at 28 or later.
                If DataGridView1.FirstDisplayedScrollingRowIndex < ((nArray(nArray.Length - 1)) - i + 1) Then

                    DataGridView1.FirstDisplayedScrollingRowIndex = ((nArray(nArray.Length - 1)) - i + 1)

                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Resizes every existing row one by one, then the template.
    ''' </summary>
    Private Sub Set_Row_Height(ByVal nRowHeight As Integer)

        Dim i As Integer
        Dim k As DataGridViewRow

        For i = 0 To (DataGridView1.Rows.Count - 1)

            k = DataGridView1.Rows(i)

            k.Height = nRowHeight

        Next

        ' The template height is what new rows receive, and Check_Display_Selected_Row divides by
        ' it, so it must change together with the existing rows.
        DataGridView1.RowTemplate.Height = nRowHeight

    End Sub

    ''' <summary>
    ''' Re-runs the scroll check so the highest selected row stays in view after the visible area
    ''' changes.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Check_Display_Selected_Row()

    End Sub

    ''' <summary>
    ''' ReDim with nLength creates nLength + 1 slots, so sArray keeps one trailing element that is
    ''' never filled and stays Nothing.
    ''' </summary>
    Public Sub Load_sArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sArray(nLength)

        For i = 0 To nLength - 1

            sArray(i) = sListArray(i)

        Next

    End Sub

    ''' <summary>
    ''' Sized exactly to the input, with no spare slot. An empty input gives an empty array. The
    ''' menu is rebuilt only after the copy is complete.
    ''' </summary>
    Public Sub Load_sRegExSearchArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sRegExSearchArray(nLength - 1)

        For i = 0 To nLength - 1

            sRegExSearchArray(i) = sListArray(i)

        Next

        LoadRegExSearchMenu()

    End Sub

    Public Sub Load_sRegExReplaceArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sRegExReplaceArray(nLength - 1)

        For i = 0 To nLength - 1

            sRegExReplaceArray(i) = sListArray(i)

        Next

        LoadRegExReplaceMenu()

    End Sub

    ''' <summary>
    ''' Copies the list into sDateArray at exact size, then rebuilds the date menu.
    ''' </summary>
    Public Sub Load_sDateArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sDateArray(nLength - 1)

        For i = 0 To nLength - 1

            sDateArray(i) = sListArray(i)

        Next

        LoadDateMenu()

    End Sub

    ''' <summary>
    ''' Copies the list into sTagArray at exact size, then rebuilds the tag menu.
    ''' </summary>
    Public Sub Load_sTagArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sTagArray(nLength - 1)

        For i = 0 To nLength - 1

            sTagArray(i) = sListArray(i)

        Next

        LoadTagMenu()

    End Sub

    ''' <summary>
    ''' Copies the list into sReformatArray at exact size, then rebuilds the reformat menu. The same
    ''' menu is also reloaded when CheckBox1 turns template mode on.
    ''' </summary>
    Public Sub Load_sReformatArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sReformatArray(nLength - 1)

        For i = 0 To nLength - 1

            sReformatArray(i) = sListArray(i)

        Next

        LoadReformatMenu()

    End Sub

    ''' <summary>
    ''' Like Load_sArray, this leaves one extra trailing slot holding Nothing. Loops over the array
    ''' therefore see one more element than the list supplied.
    ''' </summary>
    Public Sub Load_sWordCaseArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sWordCaseArray(nLength)

        For i = 0 To nLength - 1

            sWordCaseArray(i) = sListArray(i)

        Next

    End Sub

    ''' <summary>
    ''' Leaves one extra trailing Nothing slot. SmartProperCase walks every slot of sCaseArray.
    ''' </summary>
    Public Sub Load_sCaseArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sCaseArray(nLength)

        For i = 0 To nLength - 1

            sCaseArray(i) = sListArray(i)

        Next

    End Sub

    ''' <summary>
    ''' Leaves one extra trailing Nothing slot. CamelCase treats it as an empty word, which fails
    ''' its non-empty test and is skipped.
    ''' </summary>
    Public Sub Load_sCamelArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sCamelArray(nLength)

        For i = 0 To nLength - 1

            sCamelArray(i) = sListArray(i)

        Next

    End Sub

    ''' <summary>
    ''' Leaves one extra trailing Nothing slot. VB compares Nothing as equal to "", so SmartSubst's
    ''' empty-entry check skips it.
    ''' </summary>
    Public Sub Load_sSubstArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sSubstArray(nLength)

        For i = 0 To nLength - 1

            sSubstArray(i) = sListArray(i)

        Next

    End Sub

    ''' <summary>
    ''' Leaves one extra trailing Nothing slot, which Unicode skips through the same empty-entry
    ''' check as SmartSubst.
    ''' </summary>
    Public Sub Load_sUnicodeArray(ByVal sListArray() As String)

        Dim nLength As Integer
        Dim i As Integer

        i = 0

        nLength = sListArray.Length
        ReDim sUnicodeArray(nLength)

        For i = 0 To nLength - 1

            sUnicodeArray(i) = sListArray(i)

        Next

    End Sub

    Private Sub Button25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button25.Click

        DoRenumber()

    End Sub

    ''' <summary>
    ''' When the window is maximized the double-click hint is removed. When it returns to normal
    ''' size the grid is re-laid out and the hint is restored. A minimized window changes nothing.
    ''' </summary>
    Private Sub Form1_Resize_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim frm As Form = DirectCast(sender, Form)
        Select Case frm.WindowState
            Case FormWindowState.Maximized
                ToolTip1.SetToolTip(TableLayoutPanel1, "")
            Case FormWindowState.Normal
                ResizeGrid()
                ToolTip1.SetToolTip(TableLayoutPanel1, "Double Click to restore default window size")
        End Select

    End Sub

    ''' <summary>
    ''' Only columns 0, 2, 3, 4 and 5 are sortable here. The direction comes from the header's
    ''' current glyph: Ascending leads to a descending sort, and None or Descending leads to an
    ''' ascending sort, so the first click sorts ascending.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick

        If e.ColumnIndex = 0 Then

            If DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then

                SortIndexDescending()

            Else

                SortIndexAscending()

            End If

        End If

        If e.ColumnIndex = 2 Then

            If DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then

                SortFilenameDescending()

            Else

                SortFilenameAscending()

            End If

        End If

        If e.ColumnIndex = 3 Then

            If DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then

                SortPathDescending()

            Else

                SortPathAscending()

            End If

        End If

        If e.ColumnIndex = 4 Then 'File Creation Date/Time

            If DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then

                SortDateDescending()

            Else

                SortDateAscending()

            End If

        End If

        If e.ColumnIndex = 5 Then 'File Modified Date/Time

            If DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.Ascending Then

                SortDate2Descending()

            Else

                SortDate2Ascending()

            End If

        End If

    End Sub

    Private Sub RenumberListToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenumberListToolStripMenuItem1.Click

        DoRenumber()

    End Sub

    ''' <summary>
    ''' Writes the saved numbers back into column 0 by row position. sRenumber must hold at least as
    ''' many entries as there are rows, and the rows must still be in the order they had when the
    ''' numbers were saved.
    ''' </summary>
    Private Sub UndoRenumberToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoRenumberToolStripMenuItem1.Click

        Dim i As Integer

        If DataGridView1.Rows.Count > 0 Then

            For i = 0 To (DataGridView1.Rows.Count - 1)

                DataGridView1.Rows(i).Cells(0).Value = sRenumber(i)

            Next

            ' Disabled after one restore, so the same undo cannot be applied twice.
            UndoRenumberToolStripMenuItem1.Enabled = False

        End If

    End Sub


    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click

        Undo_Simulate(0)

    End Sub

    ''' <summary>
    ''' Ticking CheckBox16 forces both date checks on, copies picker 1's value into picker 2 and
    ''' locks picker 2 and Button29. Clearing it unlocks them again.
    ''' </summary>
    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged

        If CheckBox16.Checked = True Then

            CheckBox17.Checked = True
            CheckBox18.Checked = True
            CheckBox18.Enabled = False
            DateTimePicker1.Enabled = True
            DateTimePicker2.Value = DateTimePicker1.Value
            ' Must come after CheckBox18 is set to True, because CheckBox18's own handler
            ' re-enables picker 2 when it changes to checked.
            DateTimePicker2.Enabled = False
            Button29.Enabled = False

        Else

            CheckBox17.Checked = True
            CheckBox18.Checked = True
            CheckBox18.Enabled = True
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
            Button29.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Picker 1 is editable only while CheckBox17 is ticked.
    ''' </summary>
    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged

        If CheckBox17.Checked = True Then

            DateTimePicker1.Enabled = True

        Else

            DateTimePicker1.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Picker 2 is editable only while CheckBox18 is ticked.
    ''' </summary>
    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged

        If CheckBox18.Checked = True Then

            DateTimePicker2.Enabled = True

        Else

            DateTimePicker2.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Resets the date options to their starting state: both dates enabled and set to now, and the
    ''' related option boxes cleared.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

        ' If CheckBox16 was ticked, clearing it runs that box's handler, which also unlocks
        ' CheckBox18, picker 2 and Button29.
        CheckBox16.Checked = False
        CheckBox17.Checked = True
        CheckBox18.Checked = True
        CheckBox18.Enabled = True
        DateTimePicker1.Enabled = True
        DateTimePicker2.Enabled = True
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now
        CheckBox20.Checked = False
        CheckBox21.Checked = False
        CheckBox22.Checked = False
        CheckBox23.Checked = False
        CheckBox30.Checked = False

    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click

        DateTimePicker1.Value = Now

    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        DateTimePicker2.Value = Now

    End Sub

    ''' <summary>
    ''' Turning on template mode swaps the find and replace text boxes for the template combo boxes
    ''' and radio buttons, and clears the options that conflict with it.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked = True Then

            ' Clearing CheckBox4 first runs its unchecked branch, which shows the text boxes and
            ' buttons. The lines below then hide them again, so this order must be kept.
            CheckBox4.Checked = False
            CheckBox4.Visible = False
            CheckBox2.Checked = True
            Label1.Text = "Old Template"
            Label2.Text = "New Template"
            CheckBox5.Visible = False
            ComboBox5.Visible = False
            ComboBox6.Visible = False
            TextBox1.Visible = False
            TextBox2.Visible = False
            ComboBox7.Visible = True
            ComboBox8.Visible = True
            RadioButton9.Visible = True
            RadioButton10.Visible = True
            RadioButton11.Visible = True
            CheckBox24.Checked = False
            CheckBox25.Visible = False
            CheckBox25.Checked = False
            CheckBox27.Visible = False
            CheckBox27.Checked = False
            CheckBox31.Checked = False
            CheckBox35.Visible = False
            CheckBox35.Checked = False
            Button33.Visible = False
            Button34.Visible = False
            LoadReformatMenu()

        Else

            Label1.Text = "Find Text"
            Label2.Text = "Replace Text"
            ComboBox7.Visible = False
            ComboBox8.Visible = False
            TextBox1.Visible = True
            TextBox2.Visible = True
            CheckBox4.Visible = True
            CheckBox5.Visible = False
            CheckBox25.Visible = True
            CheckBox27.Visible = True
            CheckBox35.Visible = True
            RadioButton9.Visible = False
            RadioButton10.Visible = False
            RadioButton11.Visible = False
            Button33.Visible = True
            Button34.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' CheckBox4 and CheckBox1 clear each other, so at most one of the two modes is on at a time.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged

        If CheckBox4.Checked = True Then

            ' If template mode was on, its unchecked branch runs here and re-shows the text boxes
            ' and buttons. The lines below hide them afterwards.
            CheckBox1.Checked = False
            Label1.Text = "Search Pattern"
            Label2.Text = "Replace Pattern"
            CheckBox5.Visible = True
            CheckBox24.Checked = False
            CheckBox25.Visible = False
            CheckBox25.Checked = False
            CheckBox27.Visible = False
            CheckBox27.Checked = False
            CheckBox31.Checked = False
            CheckBox35.Visible = False
            CheckBox35.Checked = False
            ComboBox5.Visible = True
            ComboBox6.Visible = True
            TextBox1.Visible = False
            TextBox2.Visible = False
            ComboBox7.Visible = False
            ComboBox8.Visible = False
            RadioButton9.Visible = False
            RadioButton10.Visible = False
            RadioButton11.Visible = False
            Button33.Visible = False
            Button34.Visible = False

        Else

            Label1.Text = "Find Text"
            Label2.Text = "Replace Text"
            CheckBox5.Visible = False
            CheckBox25.Visible = True
            CheckBox27.Visible = True
            CheckBox35.Visible = True
            ComboBox5.Visible = False
            ComboBox6.Visible = False
            TextBox1.Visible = True
            TextBox2.Visible = True
            Button33.Visible = True
            Button34.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Switches the two pattern combo menus between the list loaded for CheckBox5's ticked state
    ''' and the regex lists.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

        If CheckBox5.Checked = True Then

            LoadDosSourceMenu()
            LoadDosReplaceMenu()

        Else

            LoadRegExSearchMenu()
            LoadRegExReplaceMenu()

        End If

    End Sub

    ''' <summary>
    ''' CheckBox24 excludes the template mode, the pattern mode and the other option boxes listed
    ''' here.
    ''' </summary>
    Private Sub CheckBox24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged

        If CheckBox24.Checked = True Then

            CheckBox1.Checked = False
            CheckBox4.Checked = False
            CheckBox25.Checked = False
            CheckBox27.Checked = False
            CheckBox31.Checked = False
            CheckBox35.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' CheckBox25, CheckBox24, CheckBox27, CheckBox31 and CheckBox35 clear one another. CheckBox1
    ''' and CheckBox4 are not touched here, but those modes hide CheckBox25 when they turn on.
    ''' </summary>
    Private Sub CheckBox25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged

        If CheckBox25.Checked = True Then

            CheckBox24.Checked = False
            CheckBox27.Checked = False
            CheckBox31.Checked = False
            CheckBox35.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Forms the same exclusive group as CheckBox25, seen from CheckBox27's side.
    ''' </summary>
    Private Sub CheckBox27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox27.CheckedChanged

        If CheckBox27.Checked = True Then

            CheckBox24.Checked = False
            CheckBox25.Checked = False
            CheckBox31.Checked = False
            CheckBox35.Checked = False

        End If

    End Sub

#Region "Smart Functions"

    ''' <summary>
    ''' Lowercases the first letter of each listed word when it stands between separators. It undoes
    ''' a proper-case pass for words such as short joining words.
    ''' </summary>
    Private Function SmartProperCase(ByVal sFilename As String) As String

        Dim i, j, nCaseStart As Integer
        Dim sWord As String = ""    'As a string
        Dim eCaseMethod As CompareMethod

        nCaseStart = -1 'All Words to be changed
        eCaseMethod = CompareMethod.Binary  'Case Sensitive

        For i = 0 To sCaseArray.Length - 1

            sWord = StrConv(sCaseArray(i), VbStrConv.ProperCase)

            ' The proper-cased word is compared case-sensitively, so only a capitalised occurrence
            ' is changed. For example, "and" becomes "And" before the scan.
            If Len(sFilename) >= Len(sWord) And sWord <> "" Then

                ' The scan starts at position 2, so the first character of the name is never
                ' lowercased.
                For j = 2 To Len(sFilename)

                    ' Inside brackets, Like treats # as a literal character, so the separators are
                    ' space, underscore, period and '#'. A word that ends the string qualifies
                    ' only if it is a single character, because j = Len(sFilename) holds only in
                    ' that case.
                    If StrComp(Mid(sFilename, j, Len(sWord)), sWord, eCaseMethod) = 0 AndAlso Mid(sFilename, j - 1, 1) Like ("[ _.#]") AndAlso (Mid(sFilename, j + Len(sWord), 1) Like ("[ _.#]") Or j = Len(sFilename)) Then

                        ' Worked example: with "and" listed, "The Cat And The Hat.mp3" matches at
                        ' position 9 and becomes "The Cat and The Hat.mp3". The length of the
                        ' string does not change.
                        sFilename = Mid(sFilename, 1, j - 1) & Mid(sFilename, j, 1).ToLower & Mid(sFilename, j + 1) 'ToLower to camel

                    End If

                Next

            End If

        Next

        Return sFilename

    End Function

    ''' <summary>
    ''' Removes a listed separator where it sits just before a capital letter or a digit, joining
    ''' the words together.
    ''' </summary>
    Private Function CamelCase(ByVal sFilename As String) As String

        Dim i, j, nCamelStart As Integer
        Dim sWord As String = ""    'As a string
        Dim sTag As String = ""
        Dim eCamelMethod As CompareMethod

        nCamelStart = -1 'All Words to be changed
        eCamelMethod = CompareMethod.Binary  'Case Sensitive

        For i = 0 To sCamelArray.Length - 1

            sWord = sCamelArray(i)

            If Len(sFilename) >= Len(sWord) And sWord <> "" Then

                ' VB evaluates the For bound once, so after characters are removed j can pass the
                ' new end. Mid then returns "" and nothing more matches.
                For j = 2 To Len(sFilename) - 1

                    ' Outside brackets, Like "#" matches any single digit. The character tested is
                    ' the one right after position j, whatever the word's length.
                    If StrComp(Mid(sFilename, j, Len(sWord)), sWord, eCamelMethod) = 0 And (Mid(sFilename, j + 1, 1) Like ("[A-Z]") Or Mid(sFilename, j + 1, 1) Like ("#")) Then

                        ' Only the one character at position j is dropped. For example, with " "
                        ' listed, "My File" becomes "MyFile".
                        sFilename = Mid(sFilename, 1, j - 1) & Mid(sFilename, j + 1)

                    End If

                Next

            End If

        Next

        Return sFilename

    End Function

    ''' <summary>
    ''' Applies each "find|replace" pair from sSubstArray in list order, so later pairs see the
    ''' results of earlier ones.
    ''' </summary>
    Private Function SmartSubst(ByVal sFilename As String) As String

        Dim i, nCaseStart As Integer
        Dim sReplaceWord As String
        Dim eCaseMethod As CompareMethod
        ' This local array hides the form-level sArray that Load_sArray fills, so that field is
        ' not touched here.
        Dim sArray(2) As String


        nCaseStart = -1 'All Words to be changed
        eCaseMethod = CompareMethod.Binary  'Case Sensitive

        For i = 0 To sSubstArray.Length - 1

            If sSubstArray(i) <> "" Then

                ' Text after a second "|" is ignored. An entry with no "|" has an empty
                ' replacement, so its find text is deleted.
                sArray = Split(sSubstArray(i), "|")
                sReplaceWord = ""

                If sArray.Count > 1 Then

                    sReplaceWord = sArray(1)

                End If

                ' Count -1 replaces every occurrence, and the binary compare makes it
                ' case-sensitive. For example, "&|and" turns "Tom & Jerry" into "Tom and Jerry".
                sFilename = Replace(sFilename, sArray(0), sReplaceWord, 1, nCaseStart, eCaseMethod)

            End If

        Next

        Return sFilename

    End Function

    ''' <summary>
    ''' Builds a new string character by character, inserting a separator at each
    ''' lowercase-to-uppercase boundary.
    ''' </summary>
    Private Function SmartSpace(ByVal sFilename As String) As String

        Dim i, nLen As Integer
        Dim sNewString As String = ""

        nLen = sFilename.Length

        For i = 1 To nLen
            sNewString = sNewString & Mid(sFilename, i, 1)
            If i < nLen Then
                ' Only ASCII a–z followed by A–Z counts as a boundary. Digits and other characters
                ' never trigger an insert, so "MyFileName" gets two inserts and "file2Name" gets
                ' none.
                If Mid(sFilename, i, 1) Like ("[a-z]") And Mid(sFilename, i + 1, 1) Like ("[A-Z]") Then

                    ' The separator comes from Settings.TextBox9, with each Settings.sSpace marker
                    ' turned into a real space.
                    sNewString = sNewString & Replace(Settings.TextBox9.Text, Settings.sSpace, " ")

                End If
            End If
        Next

        Return sNewString

    End Function

    ''' <summary>
    ''' Each sAccent entry is a space-separated list. The first token is the replacement and every
    ''' later token is replaced by it, for example "e é è ê".
    ''' </summary>
    Private Function SmartAccent(ByVal sFilename As String) As String
        'Normalise/Convert accented Characters to common equivalents
        Dim i, j, nStart As Integer
        Dim arrElement() As String
        Dim sElement As String = ""
        Dim eCaseMethod As CompareMethod
        nStart = -1
        eCaseMethod = CompareMethod.Binary

        For i = 0 To sAccent.Count - 1
            ReDim arrElement(sAccent(i).Split(" ").Length)
            arrElement = sAccent(i).Split(" ")    '(Only) spaces allowed in accent letter array
            sElement = arrElement(0)
            For j = 1 To arrElement.Length - 1
                ' Each variant is replaced everywhere, case-sensitively. Later entries work on
                ' text that earlier entries have already changed.
                sFilename = Replace(sFilename, arrElement(j), sElement, 1, nStart, eCaseMethod)
            Next
        Next

        Return sFilename

    End Function

    ''' <summary>
    ''' Each character typed in Settings.TextBox17 is replaced by one space. Runs are not merged, so
    ''' with "_" listed, "a__b" becomes "a  b".
    ''' </summary>
    Private Function Whitespace(ByVal sFilename As String) As String
        'allow user to specify whitespace characters to replace with single space
        Dim i, nStart As Integer
        Dim nLen As Integer = Settings.TextBox17.TextLength

        nStart = -1

        For i = 1 To nLen
            ' Mid takes the i-th listed character, so each character is handled on its own even if
            ' the box contains repeats.
            sFilename = Replace(sFilename, Mid(Settings.TextBox17.Text, i, 1), " ", 1, nStart, CompareMethod.Binary)
        Next

        Return sFilename

    End Function

    ''' <summary>
    ''' Works exactly like SmartSubst, but with the pipe-separated pairs from sUnicodeArray.
    ''' </summary>
    Private Function Unicode(ByVal sFilename As String) As String

        Dim i, nCaseStart As Integer
        Dim sReplaceWord As String
        Dim eCaseMethod As CompareMethod
        Dim sArray(2) As String

        nCaseStart = -1 'All Words to be changed
        eCaseMethod = CompareMethod.Binary  'Case Sensitive

        For i = 0 To sUnicodeArray.Length - 1

            If sUnicodeArray(i) <> "" Then

                sArray = Split(sUnicodeArray(i), "|")
                sReplaceWord = ""

                If sArray.Count > 1 Then

                    sReplaceWord = sArray(1)

                End If

                sFilename = Replace(sFilename, sArray(0), sReplaceWord, 1, nCaseStart, eCaseMethod)

            End If

        Next

        Return sFilename

    End Function

    ''' <summary>
    ''' The source bracket type comes from RadioButton14, 15 or curly by default, and the target
    ''' from RadioButton17, 18 or curly by default. Choosing the same type for both leaves the name
    ''' unchanged.
    ''' </summary>
    Private Function Brackets(ByVal sFilename As String) As String
        'To Swap round the bracket types from ( to [ or { from [ to (etc.
        Dim nStart As Integer
        Dim sFindLB, sFindRB As String
        Dim sReplaceLB, sReplaceRB As String
        nStart = -1
        Dim eMethod As CompareMethod = CompareMethod.Binary
        If RadioButton14.Checked Then
            sFindLB = "("
            sFindRB = ")"
        ElseIf RadioButton15.Checked Then
            sFindLB = "["
            sFindRB = "]"
        Else
            sFindLB = "{"
            sFindRB = "}"
        End If
        If RadioButton17.Checked Then
            sReplaceLB = "("
            sReplaceRB = ")"
        ElseIf RadioButton18.Checked Then
            sReplaceLB = "["
            sReplaceRB = "]"
        Else
            sReplaceLB = "{"
            sReplaceRB = "}"
        End If

        ' The left and right brackets are replaced in two separate passes. For example, round to
        ' square turns "Song (Live)" into "Song [Live]".
        sFilename = Replace(sFilename, sFindLB, sReplaceLB, 1, nStart, eMethod)
        sFilename = Replace(sFilename, sFindRB, sReplaceRB, 1, nStart, eMethod)

        Return sFilename

    End Function

#End Region


End Class
