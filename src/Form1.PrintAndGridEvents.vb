' Prints the grid page by page and manages in-place editing of the name column, its undo
' snapshots, the right-click file menu and list renumbering. The print engine calls
' PrintDocument1_PrintPage once per page. Form-level nPageNo, nRowPos, NewPage and nRowsPerPage
' carry the position between calls, so nPageNo must be 1, nRowPos must point at the first row and
' NewPage must be True before the first page. A name edit runs through the events in order:
' double-click, then CellBeginEdit snapshot, then CellValidating, then CellEndEdit.
' bEditingFilename is the flag that links those steps. DoRenumber saves column 0 into sRenumber
' before overwriting it, and the undo handler writes it back.
Imports System.IO

Partial Public Class Form1
    Inherits Form

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Static lists survive between PrintPage calls, so later pages reuse the column positions,
        ' widths and types measured on page 1; they are cleared only when nPageNo is 1.
        Static fX As New ArrayList
        Static fw As New ArrayList
        Static fColType As New ArrayList
        Dim nRowCount As Int16
        Dim nTopMargin As Int16
        Dim nLeftMargin As Int16
        Dim nCount As Int16
        Dim nColumnWidth As Int16
        Dim iSelectedCount As Integer
        Dim c As DataGridViewColumn
        Dim r As DataGridViewRow
        Dim sValue As String
        Dim col As DataGridViewColumn
        Dim cs As DataGridViewCell
        Dim bmA As Bitmap
        Dim bmB As Bitmap
        Dim bmp As Bitmap
        Dim g2 As Graphics

        nTopMargin = e.MarginBounds.Top
        nLeftMargin = e.MarginBounds.Left
        ' When any row is selected only the selected rows are printed; with no selection every row
        ' is printed.
        iSelectedCount = DataGridView1.SelectedRows.Count

        If nPageNo = 1 Then
            fX.Clear()
            fw.Clear()
            fColType.Clear()

            For Each c In DataGridView1.Columns
                ' Scales the column's share of nTotalWidth to the printable width (the multiply
                ' and divide by nTotalWidth cancel out), e.g. width 100 of 400 on a 650-pixel
                ' margin gives Floor(0.25 * 650) = 162.
                nColumnWidth = Math.Floor((((c.Width / nTotalWidth) * nTotalWidth) * (e.MarginBounds.Width / nTotalWidth)))
                ' nRowsPerPage is set here to a height in pixels: the header text wrapped to the
                ' column width plus 11. It is overwritten for each column, so the last column's
                ' header decides the height of every printed row.
                nRowsPerPage = CShort(e.Graphics.MeasureString(c.HeaderText, DataGridView1.DefaultCellStyle.Font, nColumnWidth).Height + 11)
                fX.Add(nLeftMargin)
                fw.Add(nColumnWidth)
                fColType.Add(c.GetType)
                nLeftMargin = nLeftMargin + nColumnWidth
            Next
        End If

        'Loop till all the grid rows not get printed
        Do While nRowPos < DataGridView1.Rows.Count

            r = DataGridView1.Rows(nRowPos)

            ' Or evaluates both sides, but the row check is cheap; a row is processed when nothing
            ' is selected or this row is selected.
            If iSelectedCount = 0 Or DataGridView1.Rows(nRowPos).Selected Then


                ' Page break when the next row would reach the bottom margin, e.g. top 100 and
                ' height 900 give a limit of 1000, so a row of 30 starting at 975 breaks. nRowPos
                ' is not advanced, so the same row is printed first on the next page.
                If (nTopMargin + nRowsPerPage) >= (e.MarginBounds.Height + e.MarginBounds.Top) Then

                    'Draw the footer
                    DrawFooter(e, nRowCount)

                    NewPage = True
                    nPageNo = nPageNo + 1
                    e.HasMorePages = True
                    Exit Sub

                Else

                    ' On a new page the title is drawn just above the top margin and the shaded
                    ' column header row at the margin itself, using the widths stored on page 1.
                    If NewPage Then

                        e.Graphics.DrawString(Header, New Font(DataGridView1.Font,
                                          FontStyle.Bold), Brushes.Black, e.MarginBounds.Left,
                                          e.MarginBounds.Top - e.Graphics.MeasureString(Header,
                                          New Font(DataGridView1.Font, FontStyle.Bold),
                                          e.MarginBounds.Width).Height - 13)

                        'Draw columns
                        nTopMargin = e.MarginBounds.Top
                        nCount = 0
                        For Each col In DataGridView1.Columns
                            e.Graphics.FillRectangle(New SolidBrush(Drawing.Color.LightGray), New Rectangle(fX(nCount), nTopMargin, fw(nCount), nRowsPerPage))
                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(fX(nCount), nTopMargin, fw(nCount), nRowsPerPage))
                            e.Graphics.DrawString(col.HeaderText, DataGridView1.DefaultCellStyle.Font, New SolidBrush(DataGridView1.DefaultCellStyle.ForeColor), New RectangleF(fX(nCount), nTopMargin, fw(nCount), nRowsPerPage), oStringFormat)
                            nCount = nCount + 1
                        Next
                        NewPage = False
                    End If

                    ' The position is advanced before the row is drawn, so the first data row
                    ' lands below the header row.
                    nTopMargin = nTopMargin + nRowsPerPage
                    nCount = 0

                    For Each cs In r.Cells
                        If cs.Value IsNot Nothing Then
                            sValue = cs.Value.ToString
                        Else
                            sValue = ""
                        End If

                        ' Cells are matched to the stored column types by position, so the cell
                        ' order must follow the column order measured on page 1.
                        If fColType(nCount) Is GetType(DataGridViewTextBoxColumn) OrElse
                            fColType(nCount) Is GetType(DataGridViewLinkColumn) Then

                            e.Graphics.DrawString(sValue, cs.InheritedStyle.Font,
                            New SolidBrush(cs.InheritedStyle.ForeColor),
                            New RectangleF(fX(nCount), nTopMargin, fw(nCount), nRowsPerPage), oStringFormat)

                        ElseIf fColType(nCount) Is GetType(DataGridViewButtonColumn) Then

                            ' Button, check box and combo cells are rendered by sizing a hidden
                            ' control and drawing it to a bitmap, which is copied onto the page
                            ' and then disposed.
                            oButton.Text = sValue
                            oButton.Size = New Size(CInt(fw(nCount)), nRowsPerPage)
                            bmA = New Bitmap(oButton.Width, oButton.Height)
                            oButton.DrawToBitmap(bmA, New Rectangle(0, 0, bmA.Width, bmA.Height))
                            e.Graphics.DrawImage(bmA, New Point(CInt(fX(nCount)), nTopMargin))
                            bmA.Dispose()

                        ElseIf fColType(nCount) Is GetType(DataGridViewCheckBoxColumn) Then

                            ' The 14x14 box is centred on a white cell-sized bitmap, e.g. a 60x30
                            ' cell puts it at (23, 8).
                            oCheckbox.Size = New Size(14, 14)
                            oCheckbox.Checked = CType(cs.Value, Boolean)
                            bmp = New Bitmap(CInt(fw(nCount)), nRowsPerPage)
                            g2 = Graphics.FromImage(bmp)
                            g2.FillRectangle(Brushes.White, New Rectangle(0, 0, bmp.Width, bmp.Height))
                            oCheckbox.DrawToBitmap(bmp, New Rectangle(CInt((bmp.Width - oCheckbox.Width) / 2), CInt((bmp.Height - oCheckbox.Height) / 2), oCheckbox.Width, oCheckbox.Height))
                            e.Graphics.DrawImage(bmp, New Point(CInt(fX(nCount)), nTopMargin))
                            g2.Dispose()
                            bmp.Dispose()

                        ElseIf fColType(nCount) Is GetType(DataGridViewComboBoxColumn) Then

                            oComboBox.Size = New Size(CInt(fw(nCount)), nRowsPerPage)
                            bmB = New Bitmap(oComboBox.Width, oComboBox.Height)
                            oComboBox.DrawToBitmap(bmB, New Rectangle(0, 0, bmB.Width, bmB.Height))
                            e.Graphics.DrawImage(bmB, New Point(CInt(fX(nCount)), nTopMargin))
                            bmB.Dispose()
                            ' The value is drawn over the combo image in a rectangle 16 pixels
                            ' narrower, leaving the drop-down arrow area uncovered.
                            e.Graphics.DrawString(sValue, cs.InheritedStyle.Font, New SolidBrush(cs.InheritedStyle.ForeColor), New RectangleF(fX(nCount) + 1, nTopMargin, fw(nCount) - 16, nRowsPerPage), oStringFormatComboBox)

                        ElseIf fColType(nCount) Is GetType(DataGridViewImageColumn) Then

                            ' Images are drawn at their own size, centred in the cell rectangle
                            ' rather than scaled to it.
                            Dim rec As New Rectangle(CInt(fX(nCount)), nTopMargin, fw(nCount), nRowsPerPage)
                            Dim rec1 As Size = DirectCast(cs.Value, Image).Size
                            e.Graphics.DrawImage(cs.Value,
                                         New Rectangle(fX(nCount) + CInt((rec.Width - rec1.Width) / 2),
                                         nTopMargin + CInt((rec.Height - rec1.Height) / 2),
                                         DirectCast(cs.Value, Image).Width,
                                         DirectCast(cs.Value, Image).Height))

                        End If

                        ' Every cell gets a border whatever its column type.
                        e.Graphics.DrawRectangle(Pens.Black,
                        New Rectangle(CInt(fX(nCount)), nTopMargin, CInt(fw(nCount)), nRowsPerPage))

                        nCount = CShort(nCount + 1)

                    Next

                End If

                ' nRowCount counts only rows actually drawn on this page, which DrawFooter uses to
                ' estimate the page total.
                nRowCount = CShort(nRowCount + 1)

            End If

            ' nRowPos is form-level, so the scan resumes here on the next PrintPage call.
            nRowPos = CShort(nRowPos + 1)

        Loop

        'Draw the footer
        DrawFooter(e, nRowCount)

        ' Reached only after the last row, so this page's footer ends the job.
        e.HasMorePages = False

    End Sub

    ''' <summary>
    ''' Builds the "n of m" text, where the total m is estimated once on page 1 as the ceiling of
    ''' rows to print divided by rows that fitted on page 1, and kept in lPageNo for later pages.
    ''' For example, 95 rows with 40 on page 1 gives "1 of 3". With no rows at all the text is fixed
    ''' at "1 of 1".
    ''' </summary>
    Private Sub DrawFooter(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal RowsPerPage As Int32)

        Dim sPageNo As String
        Dim iSelectedCount As Integer
        Dim sDateTime As String

        iSelectedCount = DataGridView1.SelectedRows.Count

        sPageNo = nPageNo.ToString + " of "

        sDateTime = Now.ToLongDateString + " " + Now.ToShortTimeString

        If DataGridView1.Rows.Count > 0 Then
            If nPageNo = "1" Then
                If iSelectedCount = 0 Then
                    lPageNo = Math.Ceiling(DataGridView1.Rows.Count / RowsPerPage).ToString
                Else
                    lPageNo = Math.Ceiling(iSelectedCount / RowsPerPage).ToString
                End If
                sPageNo = nPageNo.ToString + " of " + lPageNo
            Else
                sPageNo = nPageNo.ToString + " of " + lPageNo
            End If
        Else
            sPageNo = "1 of 1"
        End If

        ' Three footer strings: SaveOptions text at the left and the date and time right-aligned,
        ' both 7 pixels below the margin, with the page text centred 31 pixels below.
        e.Graphics.DrawString(SaveOptions.TextBox1.Text, DataGridView1.Font, System.Drawing.Brushes.Black, e.MarginBounds.Left, (e.MarginBounds.Top + e.MarginBounds.Height + 7))
        e.Graphics.DrawString(sPageNo, DataGridView1.Font, System.Drawing.Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(sPageNo, DataGridView1.Font, e.MarginBounds.Width).Width) / 2, (e.MarginBounds.Top + e.MarginBounds.Height + 31))
        e.Graphics.DrawString(sDateTime, DataGridView1.Font, System.Drawing.Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(sDateTime, DataGridView1.Font, e.MarginBounds.Width).Width), (e.MarginBounds.Top + e.MarginBounds.Height + 7))

    End Sub

    Private Sub SaveSetupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

        ' The SaveOptions dialog supplies the text that DrawFooter prints at the left of each
        ' footer.
        SaveOptions.ShowDialog()

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' With CheckBox29 unchecked any selection is undone at once and the label shows the total
        ' row count; otherwise it shows how many rows are selected.
        If CheckBox29.Checked = False And DataGridView1.SelectedCells.Count > 0 Then

            DataGridView1.ClearSelection()

            Label23.Text = DataGridView1.RowCount.ToString

        Else

            Label23.Text = DataGridView1.Rows.GetRowCount(DataGridViewElementStates.Selected).ToString

        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' Only column 2 can be edited, only while bEditOn is set and no name edit is already
        ' running. Setting the flag before BeginEdit is what lets CellBeginEdit accept the edit.
        If e.ColumnIndex = 2 And bEditOn = True And bEditingFilename = False Then

            bEditingFilename = True

            Me.DataGridView1.BeginEdit(False)

        End If

    End Sub

    Private Sub DataGridView1_CellMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick


        'Find out if the file is Read only - via Attributes

        If e.Button = MouseButtons.Right And DataGridView1.Rows.Count > 0 Then

            Dim sFilename As String
            Dim sMenuItem As String = ""
            Dim MenuPositionPoint As System.Drawing.Point
            sFilename = ""

            ' The menu opens to the right of the first three columns, level with the row below the
            ' click, e.g. row index 3 with 22-pixel rows gives Y = 88. It assumes every row has
            ' the current row's height.
            MenuPositionPoint.X = DataGridView1.CurrentRow.Cells(0).Size.Width + DataGridView1.CurrentRow.Cells(1).Size.Width + DataGridView1.CurrentRow.Cells(2).Size.Width
            MenuPositionPoint.Y = (DataGridView1.CurrentRow.Height * (e.RowIndex + 1))
            nContextRowIndex = e.RowIndex
            nContextColIndex = e.ColumnIndex


            If e.RowIndex >= 0 Then

                DataGridView1.Rows(e.RowIndex).Selected = True

                ' The path is column 3 text followed by column 2 text with no separator added, so
                ' column 3 must already end with one for File.Exists to find the file.
                sFilename = DataGridView1.Rows(e.RowIndex).Cells(3).Value.ToString + DataGridView1.Rows(e.RowIndex).Cells(2).Value.ToString

                sAttributes = ""

                ' The menu is rebuilt from scratch on each right click.
                ContextMenuStrip2.Items.Clear()

                'Check is file exists
                If File.Exists(sFilename) Then

                    ' The attributes become four flags, R A H S, each replaced by "-" when absent,
                    ' e.g. a read-only archived file gives "R A - -".
                    Dim attributes As FileAttributes = File.GetAttributes(sFilename)

                    ' Check for read-only attribute.
                    If (attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then

                        sAttributes = "R "

                    Else

                        sAttributes = "- "

                    End If

                    ' Check for archive attribute.
                    If (attributes And FileAttributes.Archive) = FileAttributes.Archive Then

                        sAttributes = sAttributes + "A "

                    Else

                        sAttributes = sAttributes + "- "

                    End If

                    ' Check for hidden attribute.
                    If (attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then

                        sAttributes = sAttributes + "H "

                    Else

                        sAttributes = sAttributes + "- "

                    End If

                    ' Check for system attribute.
                    If (attributes And FileAttributes.System) = FileAttributes.System Then

                        sAttributes = sAttributes + "S"

                    Else

                        sAttributes = sAttributes + "-"

                    End If

                    ' The first item depends on the active tab; tab 3 gets no item at all.
                    Select Case TabControl1.SelectedIndex

                        Case 0

                            sMenuItem = "Use Filename as Find Text"

                        Case 1

                            sMenuItem = "Use Filename as Remove Text"

                        Case 2

                            sMenuItem = "Use Filename as Insert Text"

                        Case 3

                        Case 4

                            sMenuItem = "Show MP3 Tag Details"

                        Case 5

                            sMenuItem = "Use File Attributes as Attribute values"

                    End Select

                    If TabControl1.SelectedIndex = 4 Then

                        'Only MP3 Files

                        If Mid(sFilename, InStrRev(sFilename, ".") + 1) = "mp3" Then

                            ContextMenuStrip2.Items.Add(New ToolStripMenuItem(sMenuItem, My.Resources.rarrow, New EventHandler(AddressOf ContextMenu2_Click)))

                        End If

                    Else

                        If TabControl1.SelectedIndex <> 3 Then

                            ContextMenuStrip2.Items.Add(New ToolStripMenuItem(sMenuItem, My.Resources.arrow, New EventHandler(AddressOf ContextMenu2_Click)))

                        End If
                    End If

                    ' The attributes line appears unless CheckBox45 on the Settings form is
                    ' checked.
                    If Settings.CheckBox45.Checked = False Then

                        ContextMenuStrip2.Items.Add(New ToolStripMenuItem("Attributes: " + sAttributes, My.Resources.attrib, New EventHandler(AddressOf ContextMenu2_Click)))

                    End If

                Else

                    ' A missing file still gets the "Remove file from list" item, so it can be
                    ' taken out of the list.
                    MessageBox.Show(sFilename + " could not be found.", "File problem", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If
                ' All items share ContextMenu2_Click; the clicked row and column were stored
                ' before in nContextRowIndex and nContextColIndex.
                ContextMenuStrip2.Items.Add(New ToolStripMenuItem("Remove file from list", My.Resources.clear, New EventHandler(AddressOf ContextMenu2_Click)))
                ContextMenuStrip2.Show(DataGridView1, MenuPositionPoint)

            End If

        End If

    End Sub
    Private Sub DataGridView1_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        ' Clicking anywhere other than a cell while a name edit is open commits the edit with the
        ' same steps as the CellEndEdit handler.
        Dim ht As DataGridView.HitTestInfo = DataGridView1.HitTest(e.X, e.Y)

        If ht.Type <> DataGridViewHitTestType.Cell AndAlso bEditingFilename Then

            DataGridView1.EndEdit()

            If CheckBox6.Checked = True Then

                ' Puts back the extension that CellBeginEdit split off before the edit.
                DataGridView1.CurrentRow.Cells(2).Value = DataGridView1.CurrentRow.Cells(2).Value + "." + sSavedFileExt

            End If

            ' Column 1 is set to "*" to mark the row as changed.
            DataGridView1.CurrentRow.Cells(1).Value = "*"

            ' Moving past the current undo slot keeps the snapshot taken in CellBeginEdit at the
            ' previous index.
            nSimIndex = nSimIndex + 1

            Button4.Enabled = True
            Button26.Enabled = True
            UndoSimulateToolStripMenuItem.Enabled = True

            Label6.Text = nSimIndex.ToString

            ' Reaching nUndoMax disables Simulate, since no further snapshot slot is free.
            If nSimIndex = nUndoMax Then

                Button3.Enabled = False
                SimulateToolStripMenuItem.Enabled = False

                If Settings.CheckBox3.Checked = True Then

                    MessageBox.Show(sMaxSimMessage, sMaxSimCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

            bEditingFilename = False

        End If


    End Sub

    Private Sub dataGridView1_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

        Dim x As Integer

        ' Only an edit started by a double-click on a name is tracked; any other is refused.
        If bEditingFilename = False Then
            e.Cancel = True
        ElseIf nSimIndex < nUndoMax Then

            ' Only the last dimension can change under ReDim Preserve, so the undo depth stays at
            ' nMax while the row dimension follows the grid.
            ReDim Preserve sSimulate(nMax, DataGridView1.Rows.Count)
            ReDim Preserve dSimulate1(nMax, DataGridView1.Rows.Count)
            ReDim Preserve dSimulate2(nMax, DataGridView1.Rows.Count)

            For x = 0 To DataGridView1.Rows.Count - 1

                ' A snapshot of every column-2 name and both dates is taken before the edit starts
                ' and stored at the current undo index.
                sSimulate(nSimIndex, x) = DataGridView1.Rows(x).Cells(2).Value.ToString
                dSimulate1(nSimIndex, x) = DataGridView1.Rows(x).Cells(4).Value.ToString
                dSimulate2(nSimIndex, x) = DataGridView1.Rows(x).Cells(5).Value.ToString

            Next

            ' iSimulate grows to nSimIndex + 1, keeping earlier entries, and records how many rows
            ' the snapshot holds.
            ReDim Preserve iSimulate(nSimIndex + 1)

            iSimulate(nSimIndex) = DataGridView1.Rows.Count

            ' With CheckBox6 checked the user edits the name without its extension, e.g.
            ' "song.mp3" becomes "song" with "mp3" saved. "a.b.c" splits at the last dot, and a
            ' name with no dot is left alone with an empty saved extension.
            If CheckBox6.Checked = True Then

                Dim a As String = DataGridView1.Rows(e.RowIndex).Cells(2).Value.ToString

                sSavedFileExt = ""

                If InStrRev(a, ".") > 0 Then

                    sSavedFileExt = Mid(a, InStrRev(a, ".") + 1)
                    DataGridView1.Rows(e.RowIndex).Cells(2).Value = Mid(a, 1, InStrRev(a, ".") - 1)

                End If

            End If

        Else

            ' At the undo limit there is no slot for the snapshot, so the edit is refused.
            e.Cancel = True
            ' Clearing the flag lets a later double-click start a fresh edit attempt.
            bEditingFilename = False

            If Settings.CheckBox3.Checked = True Then

                MessageBox.Show(sSimLimitMessage, sSimLimitCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End If

    End Sub

    Private Sub dataGridView1_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating

        ' An empty name is refused with a warning, and cancelling keeps the editor open until a
        ' name is typed.
        If bEditingFilename AndAlso
            String.IsNullOrEmpty(e.FormattedValue.ToString()) Then

            MessageBox.Show(sFilenameMessage, sFilenameCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning)

            e.Cancel = True

        End If

    End Sub

    ''' <summary>
    ''' Runs on CellEndEdit only for tracked name edits. It reattaches a saved extension only if one
    ''' was split off, marks the row and advances the undo index. At nUndoMax it disables Simulate
    ''' and may show a notice.
    ''' </summary>
    Private Sub CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        If bEditingFilename = True Then

            If CheckBox6.Checked = True And sSavedFileExt <> "" Then

                DataGridView1.Rows(e.RowIndex).Cells(2).Value = DataGridView1.Rows(e.RowIndex).Cells(2).Value + "." + sSavedFileExt

            End If

            DataGridView1.Rows(e.RowIndex).Cells(1).Value = "*"

            nSimIndex = nSimIndex + 1

            Button4.Enabled = True
            Button26.Enabled = True
            UndoSimulateToolStripMenuItem.Enabled = True

            Label6.Text = nSimIndex.ToString


            If nSimIndex = nUndoMax Then

                Button3.Enabled = False
                SimulateToolStripMenuItem.Enabled = False

                If Settings.CheckBox3.Checked = True Then

                    MessageBox.Show(sMaxSimMessage, sMaxSimCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If

            ' Clearing the flag ends the edit sequence so the next double-click can start another.
            bEditingFilename = False

        End If

    End Sub

    Private Sub dataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

    End Sub

    Private Sub DataGridView1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp

        If DataGridView1.Rows.Count > 0 Then

            Dim rect As System.Drawing.Rectangle = DataGridView1.GetRowDisplayRectangle(DataGridView1.Rows.Count - 1, True)

            If e.Y > rect.Y + rect.Height Then

            End If

        End If

    End Sub

    Private Sub RenumberListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

        DoRenumber()

    End Sub

    ''' <summary>
    ''' Saves the current column 0 values in sRenumber by row position and then numbers the rows 1
    ''' to n. Only one level of undo is kept, since a second renumber would overwrite the saved
    ''' values, so Renumber is disabled until undone.
    ''' </summary>
    Private Sub DoRenumber()

        Dim x As Integer

        If DataGridView1.Rows.Count > 0 Then

            ReDim sRenumber(DataGridView1.Rows.Count)

            For x = 0 To DataGridView1.Rows.Count - 1

                sRenumber(x) = DataGridView1.Rows(x).Cells(0).Value.ToString

                DataGridView1.Rows(x).Cells(0).Value = x + 1

            Next

            RenumberListToolStripMenuItem1.Enabled = False
            UndoRenumberToolStripMenuItem1.Enabled = True
            Clear_Selections()

        End If

    End Sub

    ''' <summary>
    ''' Writes the saved values back by row position, so the rows must still be in the same order
    ''' and number as when they were renumbered.
    ''' </summary>
    Private Sub UndoRenumberToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

        If DataGridView1.Rows.Count > 0 Then


            Dim x As Integer

            For x = 0 To DataGridView1.Rows.Count - 1

                DataGridView1.Rows(x).Cells(0).Value = sRenumber(x)

            Next

            UndoRenumberToolStripMenuItem1.Enabled = False

        End If

    End Sub


End Class
