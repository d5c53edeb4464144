' Connects Form1's two context menus and its file grid to the tag and rename fields. Menu clicks
' find their target row in nContextRowIndex. They then copy values into the template fields,
' splitting the "Label: value" item text with SplitTagMenuItem, or load grid cells into the active
' tab's fields, or strip a file's ID3 tag. Alt+Up/Down in DataGridView1_KeyDown reorders rows,
' with bAltFlag tracking Alt between KeyDown and KeyUp. MoveRow then does the move, and
' Make_Selected_Row_Visible with Get_Num_Rows_Displayed keeps the moved block in view. Moving
' rows, removing them and the Delete key all require nSimIndex to be 0.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Linq
Imports Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Opens the first menu at the top-left corner of TextBox1, because the point given to Show
        ' is relative to that control, not to the screen.
        Dim pPoint As Point
        pPoint.X = 0 : pPoint.Y = 0
        ContextMenuStrip1.Show(TextBox1, pPoint)
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim pPoint As Point
        pPoint.X = 0 : pPoint.Y = 0
        ContextMenuStrip2.Show(TextBox2, pPoint)

    End Sub
    ''' <summary>
    ''' Handles clicks on items of the first context menu and chooses the action from the clicked
    ''' item's text, which is read from sender through late binding.
    ''' </summary>
    Private Sub ContextMenu1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'manage the context menu
        Dim sNewFilename As String
        Dim oID3 As New ID3
        ' Stays True unless the user cancels the confirmation, and the confirmation is only asked
        ' when Settings.CheckBox7 is checked.
        Dim bContinue As Boolean = True
        If Mid(sender.Text, 1, 6) = "Remove" Then
            'need to remove the appropriate data
            sNewFilename = DataGridView1.Rows.Item(nContextRowIndex).Cells(3).Value.ToString + DataGridView1.Rows.Item(nContextRowIndex).Cells(2).Value.ToString
            ' The file path is column 3 followed by column 2 of the context row, joined as they
            ' stand with no separator added.
            oID3.Filename = sNewFilename
            If Settings.CheckBox7.Checked Then
                If MessageBox.Show(sRemoveTagMessage, sRemoveTagCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                    bContinue = False
                End If
            End If
            If bContinue Then
                ' Runs only when bContinue is still True: the tag is removed, then the picture and
                ' its related buttons and counter label are hidden.
                oID3.RemoveId3()
                PictureBox1.Visible = False
                Button19.Visible = False
                Button20.Visible = False
                Button38.Visible = False
                Label25.Visible = False
            End If
        ElseIf sender.Text = "Copy All To Template" Then
            ' Items 1 and 3 to 7 are copied, each as the value after its label (see
            ' SplitTagMenuItem). Item 2 is not copied.
            Dim sSplit As String() = SplitTagMenuItem(ContextMenuStrip1.Items.Item(1).Text)
            TextBox9.Text = sSplit(1)
            sSplit = SplitTagMenuItem(ContextMenuStrip1.Items.Item(3).Text)
            TextBox8.Text = sSplit(1)
            sSplit = SplitTagMenuItem(ContextMenuStrip1.Items.Item(4).Text)
            TextBox5.Text = sSplit(1)
            sSplit = SplitTagMenuItem(ContextMenuStrip1.Items.Item(5).Text)
            TextBox6.Text = sSplit(1)
            sSplit = SplitTagMenuItem(ContextMenuStrip1.Items.Item(6).Text)
            ComboBox4.Text = sSplit(1)
            sSplit = SplitTagMenuItem(ContextMenuStrip1.Items.Item(7).Text)
            TextBox7.Text = sSplit(1)
            ' The picture display is updated only when the current tag holds at least one picture;
            ' otherwise nothing about images changes here.
            If nNumPicsInTag > 0 Then
                PictureBox1.Visible = True
                If CheckBox29.Checked Then
                    Button38.Visible = True
                End If
                bImageFromFile = False
                ' Records the grid's current row in nTagImageFile as the row the tag image came
                ' from.
                nTagImageFile = Me.DataGridView1.CurrentCell.RowIndex
                ' Button19 and the counter label appear only for more than one picture. Label25
                ' shows nImageNum counted from one, so an nImageNum of 0 shows "1".
                If nNumPicsInTag > 1 Then
                    Button19.Visible = True
                    Button20.Visible = False
                    Label25.Text = (nImageNum + 1).ToString()
                    Label25.Visible = True
                Else
                    Button19.Visible = False
                    Button20.Visible = False
                    Label25.Visible = False
                End If
            End If
        Else
            'need to get the actual menu item which has been clicked
            Dim sSplit As String() = SplitTagMenuItem(sender.Text.ToString)
            ' The label before ": " picks the target field, so an item such as "Artist: <null>"
            ' empties TextBox8. Labels not listed here do nothing.
            Select Case sSplit(0)
                Case "Track"
                    TextBox9.Text = sSplit(1)
                Case "Artist"
                    TextBox8.Text = sSplit(1)
                Case "Album"
                    TextBox5.Text = sSplit(1)
                Case "Year"
                    TextBox6.Text = sSplit(1)
                Case "Genre"
                    ComboBox4.Text = sSplit(1)
                Case "Comment"
                    TextBox7.Text = sSplit(1)
                Case "Image"
                    If nNumPicsInTag > 0 Then
                        PictureBox1.Visible = True
                        If CheckBox29.Checked Then
                            Button38.Visible = True
                        End If
                        bImageFromFile = False
                        If nNumPicsInTag > 1 Then
                            Button19.Visible = True
                            Button20.Visible = False
                            Label25.Text = (nImageNum + 1).ToString()
                            Label25.Visible = True
                        Else
                            Button19.Visible = False
                            Button20.Visible = False
                            Label25.Visible = False
                        End If
                    Else
                        'no image in tag so open from file
                        OpenImage()
                    End If
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Splits a tag menu item's "Label: value" text into the label and the value after the first
    ''' ": ". The "&lt;null&gt;" that marks an empty field gives an empty value.
    ''' </summary>
    Private Function SplitTagMenuItem(ByVal sText As String) As String()
        ' The limit of 2 keeps any later ": " inside the value, so "Comment: a: b" gives
        ' {"Comment", "a: b"}. A text without ": " gives a one-element array.
        Dim sSplit As String() = Split(sText, ": ", 2)
        ' UBound picks the last element, which is the value, or the label itself when the text had
        ' no separator.
        If sSplit(UBound(sSplit)) = "<null>" Then sSplit(UBound(sSplit)) = ""
        Return sSplit
    End Function
    ''' <summary>
    ''' Fills the active tab's fields from the context row when the item text starts with "Use" or
    ''' "Sho", and removes that row when it starts with "Remove". Any other item does nothing.
    ''' </summary>
    Private Sub ContextMenu2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'manage the context menu
        If Mid(sender.Text, 1, 3) = "Use" Or Mid(sender.Text, 1, 3) = "Sho" Then
            Select Case TabControl1.SelectedIndex
                Case 0     'numerical
                    ' Column 2 of the row feeds the numerical, prefix or suffix field, depending
                    ' on which tab is selected.
                    TextBox1.Text = DataGridView1.Rows.Item(nContextRowIndex).Cells(2).Value
                Case 1     'prefix
                    TextBox3.Text = DataGridView1.Rows.Item(nContextRowIndex).Cells(2).Value
                Case 2     'suffix
                    TextBox4.Text = DataGridView1.Rows.Item(nContextRowIndex).Cells(2).Value
                ' Tab 3 takes nothing from the row.
                Case 3      'media information
                Case 4    'id3
                    LoadMP3Details(nContextRowIndex, nContextColIndex)
                Case 5    'attributes
                    ' Cells 5 and 4 are converted to dates implicitly when assigned, so a cell
                    ' that does not hold a date raises an exception here.
                    DateTimePicker1.Value = DataGridView1.Rows.Item(nContextRowIndex).Cells(5).Value
                    DateTimePicker2.Value = DataGridView1.Rows.Item(nContextRowIndex).Cells(4).Value
                    ' InStr ignores case here, and each letter found only ever ticks its checkbox.
                    ' A missing letter leaves its box as it was rather than clearing it.
                    If InStr(sAttributes, "R", CompareMethod.Text) > 0 Then
                        CheckBox21.Checked = True
                    End If
                    If InStr(sAttributes, "A", CompareMethod.Text) > 0 Then
                        CheckBox22.Checked = True
                    End If
                    If InStr(sAttributes, "H", CompareMethod.Text) > 0 Then
                        CheckBox23.Checked = True
                    End If
                    If InStr(sAttributes, "S", CompareMethod.Text) > 0 Then
                        CheckBox30.Checked = True
                    End If
            End Select
        ElseIf Mid(sender.Text, 1, 6) = "Remove" Then
            RemoveRow(nContextRowIndex)
        End If
    End Sub
  
    ''' <summary>
    ''' Toggles grid editing only when Settings.CheckBox12 is checked. bEditOn holds the current
    ''' state and the button colour shows it.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If Settings.CheckBox12.Checked Then
            If bEditOn Then
                DataGridView1.ReadOnly = True
                Button14.BackColor = SystemColors.Control
                bEditOn = False
            Else
                DataGridView1.ReadOnly = False
                Column3.ReadOnly = False ' the name column, read-only in the designer
                ' With EditProgrammatically, a cell enters edit mode only when code calls
                ' BeginEdit, not when the user types or clicks.
                DataGridView1.EditMode = DataGridViewEditMode.EditProgrammatically
                Button14.BackColor = SystemColors.ActiveCaption
                bEditOn = True
            End If
        End If
    End Sub
 
    ''' <summary>
    ''' Moves the selected rows one place up for a negative i and down for a positive i; for zero it
    ''' only scrolls. It moves each unselected neighbour to the other side instead of moving the
    ''' selected rows, so the selection shifts as a block and a block at the grid's edge stays put.
    ''' </summary>
    Public Sub MoveRow(ByVal i As Integer)
        ' Any exception ends the move without a message, and the rows stay as far as they had been
        ' moved.
        Try
            If DataGridView1.SelectedRows.Count > 0 And DataGridView1.RowCount > 1 Then
                Dim nRowIndex As Integer = 0
                Dim nSource As Integer = 0
                Dim nMax As Integer = DataGridView1.SelectedCells.Count - 1
                Dim nRowIndexArray(0) As Integer
                'sort the submitted rows so that the hightlighted region moves as a block in the datagridview
                Dim nIndex As Integer = 0
                If nSimIndex = 0 Then
                    nIndex = 0
                    ' Takes one row index from every fourth selected cell. With two rows of four
                    ' selected cells, nMax is 7 and cells 0 and 4 are read, which gives one index
                    ' per row only when each row's cells come in groups of four.
                    For nSource = 0 To nMax Step 4
                        ReDim Preserve nRowIndexArray(nIndex)
                        nRowIndexArray(nIndex) = DataGridView1.SelectedCells(nSource).RowIndex
                        nIndex += 1
                    Next nSource
                    ' Ascending order lets the upward pass run from the top and the downward pass
                    ' from the bottom, so one unselected neighbour can be pushed past every
                    ' selected row in turn.
                    Array.Sort(nRowIndexArray, 0, nRowIndexArray.Length)
                    If i < 0 Then
                        For nSource = 0 To nRowIndexArray.Length - 1
                            nRowIndex = nRowIndexArray(nSource)
                            ' Row 0 has no row above it, and a selected neighbour is skipped, so a
                            ' block already at the top does not move.
                            If nRowIndex > 0 Then
                                ' Example moving up with rows 3 and 4 selected and row 2 not: row
                                ' 2 is reinserted at 3, below the first selected row, then at 4,
                                ' below the second, which leaves the selection at rows 2 and 3.
                                Dim MovingRow As DataGridViewRow = DataGridView1.Rows(nRowIndex - 1)
                                If Not MovingRow.Selected Then  'row being pushed from above is not highlighted so insert it lower
                                    DataGridView1.Rows.Remove(MovingRow)
                                    DataGridView1.Rows.Insert(nRowIndex, MovingRow)
                                End If
                            End If
                        Next nSource
                        If Not Settings.RadioButton7.Checked Then   'moving is synchonize to selection
                            If Not Settings.RadioButton6.Checked Then  'keep start off screen
                                ' The array still holds the indices from before the move.
                                ' Make_Selected_Row_Visible keeps the row above its argument in
                                ' view, and after an upward move that is where the first selected
                                ' row now sits.
                                Make_Selected_Row_Visible(nRowIndexArray(0))
                            Else
                                Make_Selected_Row_Visible(nRowIndexArray(nRowIndexArray.Length - 1))
                            End If
                        End If
                    ElseIf i > 0 Then
                        For nSource = nRowIndexArray.Length - 1 To 0 Step -1
                            nRowIndex = nRowIndexArray(nSource)
                            ' The last row has nothing below it, so a block already at the bottom
                            ' does not move.
                            If nRowIndex < DataGridView1.RowCount - 1 Then
                                Dim MovingRow As DataGridViewRow = DataGridView1.Rows(nRowIndex + 1)
                                If Not MovingRow.Selected Then  'row being pushed from below is not highlighted so insert it higher
                                    DataGridView1.Rows.Remove(MovingRow)
                                    ' Inserting at nRowIndex puts the lower neighbour above the
                                    ' selected row, which moves the selected row down one place.
                                    DataGridView1.Rows.Insert(nRowIndex, MovingRow)
                                End If
                            End If
                        Next nSource
                        If Not Settings.RadioButton7.Checked Then   'moving is synchonize to selection
                            If Not Settings.RadioButton4.Checked Then   'lower on screen
                                Make_Selected_Row_Visible(nRowIndexArray(nRowIndexArray.Length - 1))
                            Else
                                Make_Selected_Row_Visible(nRowIndexArray(0))
                            End If
                        End If
                    Else
                        If Not Settings.RadioButton7.Checked Then   'moving is synchonize to selection
                            If Settings.RadioButton6.Checked Then  'keep start off screen
                                Make_Selected_Row_Visible(nRowIndexArray(nRowIndexArray.Length - 1))
                            Else
                                Make_Selected_Row_Visible(nRowIndexArray(0))
                            End If
                        End If
                    End If
                    RenumberListToolStripMenuItem1.Enabled = True
                Else
                    MessageBox.Show(sMoveMessage, sMoveCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes row i and renumbers the list, but only when nSimIndex is 0. An index outside the
    ''' grid ends in the error message from the Catch.
    ''' </summary>
    Public Sub RemoveRow(ByVal i As Integer)
        Try
            If nSimIndex = 0 Then
                DataGridView1.Rows.Remove(DataGridView1.Rows.Item(i))
                DoRenumber()
                UndoRenumberToolStripMenuItem1.Enabled = False
                bDoScrollBar = True
            Else
                MessageBox.Show(sRemoveMessage, sRemoveCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("Unable to remove entry.", "Problem", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Scrolls only as far as needed to keep row nIndex in view with one row of margin. Above the
    ''' view, row nIndex - 1 becomes the top row (never below 0); below it, the top row is set so
    ''' nIndex is second from the bottom. For 12 visible rows and nIndex 30, a top row under 20
    ''' becomes 20, showing rows 20 to 31.
    ''' </summary>
    Private Sub Make_Selected_Row_Visible(ByVal nIndex As Integer)
        If DataGridView1.FirstDisplayedScrollingRowIndex > nIndex - 1 Then
            DataGridView1.FirstDisplayedScrollingRowIndex = Math.Max(nIndex - 1, 0)
        Else
            Dim nNumRows As Integer = Get_Num_Rows_Displayed()
            If DataGridView1.FirstDisplayedScrollingRowIndex < nIndex - nNumRows + 2 Then
                DataGridView1.FirstDisplayedScrollingRowIndex = nIndex - nNumRows + 2
            End If
        End If
    End Sub
    ''' <summary>
    ''' Estimates how many rows fit in the grid from its height, taking every row to be the
    ''' template's height.
    ''' </summary>
    Private Function Get_Num_Rows_Displayed() As Integer
        Dim nNumRows As Double
        nNumRows = DataGridView1.Height - DataGridView1.ColumnHeadersHeight
        ' The horizontal scroll bar is found among the grid's child controls, and its height is
        ' subtracted only while it is shown.
        If DataGridView1.Controls.OfType(Of HScrollBar)().SingleOrDefault().Visible Then
            ' For example, (300 - 23 - 17) / 22 = 11.8, whose fraction is then checked below.
            nNumRows = (nNumRows - DataGridView1.Controls.OfType(Of HScrollBar)().SingleOrDefault().Height) / DataGridView1.RowTemplate.Height
        Else
            nNumRows = nNumRows / DataGridView1.RowTemplate.Height
        End If
        ' A partial row counts only when its visible fraction exceeds nRowHidden. With 11.8 rows,
        ' the result is 12 if nRowHidden is under 0.8 and 11 otherwise.
        If (nNumRows - Int(nNumRows)) > nRowHidden Then
            nNumRows = Int(nNumRows) + 1
        Else
            nNumRows = Int(nNumRows)
        End If
        Return nNumRows
    End Function
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
    End Sub
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        CheckRenameButton()
    End Sub
    ''' <summary>
    ''' Switches Button5 and the perform menu item between saving tags (CheckBox10 checked) and
    ''' renaming. Button38 stays visible only in tag mode with the picture shown and CheckBox29
    ''' checked. In every other case it is hidden, and its colours, its tooltip and iImageNum (set
    ''' to -1) are reset.
    ''' </summary>
    Private Sub CheckRenameButton()
        If CheckBox10.Checked Then
            Button5.Text = "Save MP3 Tag"
            PerformRenameToolStripMenuItem.Text = "Save MP3 Tag"
            ToolTip1.SetToolTip(Button5, "Save Tag information to filenames on disk (No Undo)")
            If PictureBox1.Visible And CheckBox29.Checked Then
                Button38.Visible = True
            Else
                Button38.Visible = False
                iImageNum = -1
                Button38.ForeColor = SystemColors.ControlText
                Button38.BackColor = SystemColors.Control
                ToolTip1.SetToolTip(Button38, "Click to remove this image from tag")
            End If
        Else
            Button5.Text = sDoButton
            PerformRenameToolStripMenuItem.Text = "Perform Rename"
            ToolTip1.SetToolTip(Button5, "Commit changes to filenames on disk (Undo from Action Menu)")
            Button38.Visible = False
            iImageNum = -1
            Button38.ForeColor = SystemColors.ControlText
            Button38.BackColor = SystemColors.Control
            ToolTip1.SetToolTip(Button38, "Click to remove this image from tag")
        End If
    End Sub
    ''' <summary>
    ''' Alt+Up and Alt+Down move the selected rows. Delete is passed on to the grid only when there
    ''' are rows and nSimIndex is 0.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        'intercept deletion key here and update as required
        If e.KeyValue = Keys.Delete Then
            If DataGridView1.RowCount > 0 And nSimIndex = 0 Then
                RenumberListToolStripMenuItem1.Enabled = True
                ' Leaving Handled False lets the grid's own Delete handling run after this
                ' handler.
                e.Handled = False
            Else
                MessageBox.Show(sRemoveMessage, sRemoveCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Setting Handled to True stops the grid from acting on the key.
                e.Handled = True
            End If
        ElseIf e.KeyValue = nAlt Then
            ' nAlt is compared with the raw key value, and the flag stays set until
            ' DataGridView1_KeyUp sees the same key.
            bAltFlag = True
        ElseIf e.KeyValue = Keys.Up And bAltFlag Then
            MoveRow(-1)
            ' Marked as handled so the grid does not also move its current cell up or down.
            e.Handled = True
        ElseIf e.KeyValue = Keys.Down And bAltFlag Then
            MoveRow(1)
            e.Handled = True
        End If
      
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyValue = nAlt Then
            bAltFlag = False
        End If
    End Sub
 
    ''' <summary>
    ''' Clears the template fields and both checkboxes. If CheckBox10 was checked, unchecking it
    ''' raises CheckedChanged, which restores the rename labels through CheckRenameButton.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        CheckBox9.CheckState = CheckState.Unchecked
        CheckBox10.CheckState = CheckState.Unchecked
        ComboBox2.Text = "" : ComboBox3.Text = "" : ComboBox4.Text = ""
        TextBox4.Text = "" : TextBox5.Text = "" : TextBox6.Text = ""
        TextBox7.Text = "" : TextBox8.Text = "" : TextBox9.Text = ""
    End Sub
  
End Class
