' Computes proposed new names, or new date texts, for the rows of DataGridView1 without renaming
' any file. Simulate_Rename picks one operation from the selected tab of TabControl1, writes each
' changed result back into the grid, marks changed rows with "*" in cell 1, and returns how many
' rows it marked. Before the rows are altered, each row's name (cell 2) and its two date cells (4
' and 5) are copied into layer nSimIndex of the shared sSimulate, dSimulate1 and dSimulate2
' arrays, and iSimulate(nSimIndex) records the row count. When a file must be read for its write
' time or MP3 tags, the path is the prefix in cell 3 joined to the name in layer 0 of sSimulate.
' The shared flag bChangeCase is cleared on entry and raised only by the case, tag and list
' operations.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.Win32


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns n. n rises by one exactly where a row receives its "*" marker, so it counts the rows
    ''' marked during this call. Nothing is marked when a tab's gate fails.
    ''' </summary>
    Public Function Simulate_Rename() As Integer

        Dim n As Integer = 0
        Dim orig_Filename, working_Filename, temp_suffix, tempFilename As String
        Dim fSelected, fClash As Boolean
        Dim CompareMethod As Microsoft.VisualBasic.CompareMethod
        ' x and y are scratch values. Some tabs load them from controls and then reuse them as
        ' match positions or change flags within the row loop.
        Dim j, k, h, x, y, q, p As Integer
        Dim p1, oldFn, s, t, scheck, sStem, stem1 As String
        Dim newFilename As String = ""
        Dim sPlural As String = ""
        ' This flag is set True as soon as any row passes the row filter. If it is still False
        ' after a loop, the "none selected" message is shown.
        Dim fAllNotSelected As Boolean
        Dim rxOptions As Text.RegularExpressions.RegexOptions
        Dim Direction As Integer
        fAllNotSelected = False
        ' work out how many occurrences to replace - all or just one
        If RadioButton8.Checked = True Then
            ' Direction is only passed to Replace, and Replace runs only when RadioButton8 is
            ' checked. The count Replace receives is therefore always -1, which means every
            ' occurrence.
            Direction = -1 'use the VB6 Replace routine
        Else
            Direction = 1 'use the VB6 Mid() and Right()$ commands
        End If
        ' work out the comparison method to use - case sensitive or not
        If CheckBox2.Checked = True Then
            ' vbTextCompare makes InStr, InStrRev and Replace ignore letter case. rxOptions gives
            ' the regular expression path the same choice.
            CompareMethod = vbTextCompare
            rxOptions = RegexOptions.IgnoreCase
        Else
            CompareMethod = vbBinaryCompare
            rxOptions = RegexOptions.None
        End If

        ' check the number of selected rows
        p = Me.DataGridView1.SelectedRows.Count

        'flag to last change case action if used as a base for the extensions
        bChangeCase = False

        ' Each tab index selects one operation. Any other index changes nothing and returns 0.
        Select Case Me.TabControl1.SelectedIndex

            Case 0
                'Replace textbox 1 with textbox 2 in file names
                If CheckBox4.Checked = True Then
                    ' With CheckBox4, the pattern comes from ComboBox5 and the replacement from
                    ' ComboBox6. With CheckBox5 also checked, the pattern is first passed through
                    ' WildcardToRegex.
                    orig_Filename = ComboBox5.Text
                    working_Filename = ComboBox6.Text
                    If CheckBox5.Checked = True Then
                        orig_Filename = WildcardToRegex(orig_Filename)
                    End If
                ElseIf CheckBox1.Checked = True Then
                    ' In this method, ComboBox7 and ComboBox8 are only tested for being non-empty.
                    ' The date work itself is done by GetDateParts and ReformatDateInFilename.
                    orig_Filename = ComboBox7.Text
                    working_Filename = ComboBox8.Text
                Else
                    orig_Filename = TextBox1.Text
                    working_Filename = TextBox2.Text
                End If


                ' The step proceeds when there is search text, or when one of CheckBox24, 25, 27,
                ' 31 or 35 is checked, since those branches never read the search text. Otherwise
                ' nothing is snapshotted and 0 is returned.
                If Not String.IsNullOrEmpty(orig_Filename) Or CheckBox24.Checked = True Or CheckBox25.Checked = True Or CheckBox27.Checked = True Or CheckBox31.Checked = True Or CheckBox35.Checked = True Then

                    ' In regex mode the replacement text skips CheckReservedChars. In every other
                    ' mode, a replacement that CheckReservedChars rejects stops the whole step
                    ' with an error message.
                    If CheckBox4.Checked = True Or CheckReservedChars(working_Filename) Then
                        'expand replacement matrix
                        ReDim Preserve sSimulate(nMax, Me.DataGridView1.Rows.Count)
                        ' With Preserve, only the last bound of a two-dimensional array may
                        ' change. nMax must therefore equal the first bound these arrays already
                        ' have. The second bound is the row count, which leaves one spare slot
                        ' beyond the last row index.
                        ReDim Preserve dSimulate1(nMax, Me.DataGridView1.Rows.Count)
                        ReDim Preserve dSimulate2(nMax, Me.DataGridView1.Rows.Count)

                        ' iSimulate grows so that index nSimIndex exists, and that slot records
                        ' how many row entries this layer holds.
                        ReDim Preserve iSimulate(nSimIndex + 1)
                        iSimulate(nSimIndex) = Me.DataGridView1.Rows.Count


                        For k = 0 To Me.DataGridView1.Rows.Count - 1
                            ' Every row is copied into layer nSimIndex before the filter is
                            ' tested, so the layer holds the whole grid as it stood before this
                            ' step. s keeps the pre-step name for the change test.
                            s = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                            sSimulate(nSimIndex, k) = s
                            dSimulate1(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(4).Value.ToString
                            dSimulate2(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(5).Value.ToString
                            ' do the simulation
                            If p = 0 And CheckBox29.Checked = False Or Me.DataGridView1.Rows(k).Selected Then
                                scheck = s
                                fSelected = False
                                fClash = False
                                fAllNotSelected = True
                                temp_suffix = ""
                                ' remove the extension (if its set to be ignored on the rename)
                                If CheckBox6.Checked = True Then
                                    ' The split is made at the last dot: "a.b.txt" gives suffix
                                    ' "txt" and stem "a.b". A name with no dot is processed whole,
                                    ' fSelected stays False, and no dot is added back. s is cut to
                                    ' the stem as well, so the change test compares stem with
                                    ' stem.
                                    If InStrRev(scheck, ".") > 0 Then
                                        fSelected = True
                                        temp_suffix = Mid(scheck, InStrRev(scheck, ".") + 1)
                                        scheck = Mid(scheck, 1, InStrRev(scheck, ".") - 1)
                                        s = scheck
                                    End If
                                End If

                                If CheckBox4.Checked = True Then
                                    Try
                                        If CheckBox2.Checked Then
                                            ' ignore case
                                        End If
                                        ' Regex.Replace replaces every match. The match test comes
                                        ' first so that a row without a match only has its marker
                                        ' cleared and is not rewritten.
                                        If Regex.IsMatch(scheck, orig_Filename, rxOptions) = True Then
                                            tempFilename = Regex.Replace(scheck, orig_Filename, working_Filename, rxOptions)
                                            ' A match whose replacement gives back the same stem
                                            ' is not counted. Setting fClash then stops an
                                            ' extension being appended to a cell that was never
                                            ' altered.
                                            If tempFilename <> s Then
                                                Me.DataGridView1.Rows(k).Cells(2).Value = tempFilename
                                                Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                                n += 1
                                            Else
                                                ' Unchanged, the cell still holds the full name.
                                                fClash = True
                                            End If
                                        Else
                                            ' With no match, fClash keeps the extension step below
                                            ' from touching the cell, which still holds the full
                                            ' original name.
                                            Me.DataGridView1.Rows(k).Cells(1).Value = ""
                                            fClash = True
                                        End If

                                        ' add the extension back on if necessary
                                        If fSelected = True And fClash = False Then
                                            ' This runs only after a written change. For example,
                                            ' "song.mp3" with pattern "o" and replacement "0"
                                            ' gives the stem "s0ng" and then "s0ng.mp3".
                                            Me.DataGridView1.Rows(k).Cells(2).Value = Me.DataGridView1.Rows(k).Cells(2).Value & "." & temp_suffix
                                        End If

                                    Catch ex1 As System.Exception
                                        ' Any exception lands here, such as a pattern that Regex
                                        ' rejects. The exception is raised before this row is
                                        ' written. With Settings.CheckBox6, the user is asked
                                        ' whether to continue. Without that setting, the row is
                                        ' left as it was and the loop carries on.
                                        If Settings.CheckBox6.Checked Then
                                            fClash = True
                                            If MessageBox.Show(sRegExProblem1 & orig_Filename & sRegExProblem2, sRegExCaption, MessageBoxButtons.OKCancel, MessageBoxIcon.Error) = DialogResult.Cancel Then
                                                ' Setting k to Rows.Count makes Next step past the
                                                ' loop bound, so no further row is processed.
                                                k = Me.DataGridView1.Rows.Count
                                            End If
                                        End If
                                    End Try
                                ElseIf CheckBox1.Checked = True Then

                                    ' Both date boxes must be filled. Otherwise the message
                                    ' appears once, and k jumps to the last index so that Next
                                    ' ends the loop after this row.
                                    If String.Equals(Me.ComboBox7.Text, "") <> True And String.Equals(Me.ComboBox8.Text, "") <> True Then

                                        ' ReformatDateInFilename takes no argument and is called
                                        ' only after GetDateParts(scheck) returns True, so the two
                                        ' calls must stay in this order. A row whose name yields
                                        ' no date, or whose result equals s, keeps both its name
                                        ' and its marker cell as they were.
                                        If GetDateParts(scheck) Then
                                            scheck = ReformatDateInFilename()
                                            If scheck <> s Then
                                                If fSelected = True Then
                                                    scheck = scheck & "." & temp_suffix
                                                End If
                                                Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                                Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                                n += 1
                                            End If
                                        End If
                                    Else
                                        MessageBox.Show(sNoTemplateMessage, sNoTemplateCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        k = Me.DataGridView1.Rows.Count - 1
                                    End If
                                Else
                                    ' The smart options form one chain. Only the first checked of
                                    ' CheckBox24, 25, 27, 31 and 35 runs, in that order.
                                    ' orig_Filename is reused here to hold the converted stem.
                                    If CheckBox24.Checked = True Then
                                        orig_Filename = SmartSubst(scheck)

                                        ' StrComp with vbBinaryCompare is case-sensitive. A
                                        ' conversion that changes only letter case therefore still
                                        ' counts as a change, whatever CheckBox2 says.
                                        If StrComp(scheck, orig_Filename, vbBinaryCompare) <> 0 Then
                                            scheck = orig_Filename
                                            If fSelected = True Then
                                                scheck = scheck & "." & temp_suffix
                                            End If
                                            Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                            n += 1
                                        End If
                                    ElseIf CheckBox25.Checked = True Then
                                        ' This branch follows the SmartSubst pattern: convert the
                                        ' stem, then write the name, rejoin the extension and
                                        ' count the row only when the result differs.
                                        orig_Filename = SmartAccent(scheck)

                                        If StrComp(scheck, orig_Filename, vbBinaryCompare) <> 0 Then
                                            scheck = orig_Filename
                                            If fSelected = True Then
                                                scheck = scheck & "." & temp_suffix
                                            End If
                                            Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                            n += 1
                                        End If
                                    ElseIf CheckBox27.Checked = True Then
                                        orig_Filename = Whitespace(scheck)

                                        If StrComp(scheck, orig_Filename, vbBinaryCompare) <> 0 Then
                                            scheck = orig_Filename
                                            If fSelected = True Then
                                                scheck = scheck & "." & temp_suffix
                                            End If
                                            Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                            n += 1
                                        End If
                                    ElseIf CheckBox31.Checked = True Then
                                        orig_Filename = Unicode(scheck)

                                        If StrComp(scheck, orig_Filename, vbBinaryCompare) <> 0 Then
                                            scheck = orig_Filename
                                            If fSelected = True Then
                                                scheck = scheck & "." & temp_suffix
                                            End If
                                            Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                            n += 1
                                        End If
                                    ElseIf CheckBox35.Checked = True Then
                                        orig_Filename = Brackets(scheck)

                                        If StrComp(scheck, orig_Filename, vbBinaryCompare) <> 0 Then
                                            scheck = orig_Filename
                                            If fSelected = True Then
                                                scheck = scheck & "." & temp_suffix
                                            End If
                                            Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                            n += 1
                                        End If
                                    Else
                                        ' This is the plain text search using CompareMethod. With
                                        ' "abcabc", search "bc" and replacement "X", the first
                                        ' occurrence gives "aXabc", RadioButton7 (last occurrence)
                                        ' gives "abcaX", and RadioButton8 gives "aXaX".
                                        If InStr(scheck, orig_Filename, CompareMethod) > 0 Then
                                            ' x is used only by the Mid splice. Replace, used when
                                            ' RadioButton8 is checked, never reads it.
                                            x = InStr(scheck, orig_Filename, CompareMethod)
                                            If Me.RadioButton7.Checked = True Then
                                                x = InStrRev(scheck, orig_Filename, -1, CompareMethod)
                                            End If
                                            If RadioButton8.Checked = True Then
                                                Me.DataGridView1.Rows(k).Cells(2).Value = _
                                                    Replace(scheck, orig_Filename, working_Filename, 1, Direction, CompareMethod)
                                            Else
                                                ' Mid(scheck, 1, x - 1) is the text before the match
                                                ' and the second Mid is the text after it. Mid
                                                ' returns an empty string when its start lies past
                                                ' the end, so a match at the very end works.
                                                Me.DataGridView1.Rows(k).Cells(2).Value = Mid(scheck, 1, x - 1) & working_Filename & _
                                                    Mid(scheck, x + Len(orig_Filename))
                                            End If

                                            ' The row is counted whenever the search text is
                                            ' found, even when the replacement equals the text it
                                            ' replaces.
                                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                            n += 1
                                        Else
                                            ' Here the cell is rewritten with the stem alone.
                                            ' fClash is never set in this branch, so the step
                                            ' below appends the extension for matched and
                                            ' unmatched rows alike, which restores the original
                                            ' full name when nothing matched.
                                            Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                            Me.DataGridView1.Rows(k).Cells(1).Value = ""
                                        End If
                                        ' add the extension back on if necessary
                                        If fSelected = True And fClash = False Then
                                            Me.DataGridView1.Rows(k).Cells(2).Value = Me.DataGridView1.Rows(k).Cells(2).Value & "." & temp_suffix
                                        End If
                                    End If

                                End If
                            End If
                        Next k
                        ' A single processed row sets the flag, so this message appears only when
                        ' the filter let no row through.
                        If fAllNotSelected = False Then
                            MessageBox.Show(sNoneSelectedProblem, sNoneSelectedCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        MessageBox.Show(sReservedCharProblem1 & sReservedCharProblem2, sReservedCharCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If

                End If

            Case 1
                'Strip out characters from the filenames
                orig_Filename = Me.TextBox3.Text
                ' x is the number of characters to cut (NumericUpDown3) and y is the start
                ' position (NumericUpDown4). Both variables are overwritten for each row, so the
                ' removal step below reads the controls again.
                x = Convert.ToInt32(Me.NumericUpDown3.Value)
                y = Convert.ToInt32(Me.NumericUpDown4.Value)
                tempFilename = Me.TextBox11.Text
                ' The step runs when there is a string to remove, a count above zero, or a marker
                ' word in TextBox11. A position with a zero count is not enough on its own.
                If Not String.IsNullOrEmpty(orig_Filename) Or x > 0 Or tempFilename <> "" Then

                    'expand replacement matrix
                    ReDim Preserve sSimulate(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve dSimulate1(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve dSimulate2(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve iSimulate(nSimIndex + 1)
                    iSimulate(nSimIndex) = Me.DataGridView1.Rows.Count

                    For k = 0 To Me.DataGridView1.Rows.Count - 1
                        sSimulate(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                        dSimulate1(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(4).Value.ToString
                        dSimulate2(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(5).Value.ToString
                        ' do the simulation
                        If p = 0 And CheckBox29.Checked = False Or Me.DataGridView1.Rows(k).Selected Then
                            scheck = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                            fSelected = False
                            fAllNotSelected = True
                            temp_suffix = ""
                            ' remove the extension 
                            If CheckBox6.Checked = True Then
                                If InStrRev(scheck, ".") > 0 Then
                                    fSelected = True
                                    temp_suffix = Mid(scheck, InStrRev(scheck, ".") + 1)
                                    scheck = Mid(scheck, 1, InStrRev(scheck, ".") - 1)
                                End If
                            End If
                            ' y now serves as a change flag: 0 means untouched and -1 means one of
                            ' the three removal steps applied. Only a row flagged -1 is written
                            ' and counted.
                            y = 0

                            ' string to remove
                            If InStr(scheck, orig_Filename, CompareMethod) > 0 And orig_Filename <> "" Then
                                x = InStr(scheck, orig_Filename, CompareMethod)
                                If RadioButton7.Checked = True Then
                                    x = InStrRev(scheck, orig_Filename, -1, CompareMethod)
                                End If
                                If RadioButton8.Checked = True Then
                                    scheck = Replace(scheck, orig_Filename, "", 1, Direction, CompareMethod)
                                Else
                                    ' One occurrence is cut. With "abcabc" and "bc", the first
                                    ' occurrence gives "aabc" and the last gives "abca".
                                    scheck = Mid(scheck, 1, x - 1) & Mid(scheck, x + Len(orig_Filename))
                                End If

                                y = -1
                            End If


                            ' remove a set number of chars
                            If Convert.ToInt32(Me.NumericUpDown3.Value) > 0 Then
                                ' A positive position counts from 1 at the start. "abcdef" with
                                ' position 2 and count 3 keeps "a" and "ef", giving "aef". A count
                                ' that reaches past the end removes the rest. A position of 0
                                ' removes nothing and leaves y alone.
                                If Convert.ToInt32(Me.NumericUpDown4.Value) > 0 Then
                                    scheck = Mid(scheck, 1, Convert.ToInt32(Me.NumericUpDown4.Value) - 1) & _
                                Mid(scheck, Convert.ToInt32(Me.NumericUpDown3.Value) + Convert.ToInt32(Me.NumericUpDown4.Value))
                                    y = -1
                                ElseIf Convert.ToInt32(Me.NumericUpDown4.Value) < 0 Then
                                    ' A negative position counts from the end, with -1 meaning the
                                    ' last character, and the cut runs rightwards from there.
                                    ' "abcdef" with position -2 and count 1 gives q = 4 and
                                    ' "abcdf". q is clamped at 0 because Mid raises an error for a
                                    ' negative length; the cut then starts at the first character.
                                    q = Len(scheck) + Convert.ToInt32(Me.NumericUpDown4.Value)
                                    If q < 0 Then q = 0
                                    scheck = Mid(scheck, 1, q) & _
                                    Mid(scheck, q + Convert.ToInt32(Me.NumericUpDown3.Value) + 1)
                                    y = -1
                                End If
                            End If

                            'now use the after FromWord

                            If tempFilename <> "" And _
                            (CheckBox12.Checked = True Or CheckBox13.Checked = True Or CheckBox14.Checked = True) Then
                                ' h packs the options into one case number: +1 for the last
                                ' occurrence (RadioButton7), +2 for CheckBox14, +4 for CheckBox13
                                ' and +8 for CheckBox12. The examples below use the stem
                                ' "one-two-three" with the marker "-".
                                h = 0
                                If Me.RadioButton7.Checked = True Then
                                    h += 1
                                End If
                                If CheckBox14.Checked = True Then
                                    h += 2
                                End If
                                If CheckBox13.Checked = True Then
                                    h += 4
                                End If
                                If CheckBox12.Checked = True Then
                                    h += 8
                                End If
                                Select Case h
                                    Case 0 ' a string is required
                                        scheck = ""
                                        y = -1
                                    Case 1
                                        scheck = ""
                                        y = -1
                                    Case 2
                                        ' With CheckBox14 alone, the whole stem becomes the marker
                                        ' text itself.
                                        scheck = tempFilename
                                        y = -1
                                    Case 3
                                        scheck = tempFilename
                                        y = -1
                                    Case 4
                                        ' CheckBox13 alone keeps the text before the marker:
                                        ' "one", or "one-two" for the last occurrence. If the
                                        ' marker is absent, the stem and y stay as the earlier
                                        ' steps left them; the same holds for every case below.
                                        If InStr(scheck, tempFilename, CompareMethod) > 0 Then
                                            scheck = Mid(scheck, 1, InStr(scheck, tempFilename, CompareMethod) - 1)
                                            y = -1
                                        End If
                                    Case 5
                                        If InStrRev(scheck, tempFilename, -1, CompareMethod) > 0 Then
                                            scheck = Mid(scheck, 1, InStrRev(scheck, tempFilename, -1, CompareMethod) - 1)
                                            y = -1
                                        End If
                                    Case 6
                                        If InStr(scheck, tempFilename, CompareMethod) > 0 Then
                                            ' CheckBox13 with CheckBox14 also keeps the marker:
                                            ' "one-", or "one-two-" for the last occurrence.
                                            scheck = Mid(scheck, 1, InStr(scheck, tempFilename, CompareMethod) - 1 + Len(tempFilename))
                                            y = -1
                                        End If
                                    Case 7
                                        If InStrRev(scheck, tempFilename, , CompareMethod) > 0 Then
                                            scheck = Mid(scheck, 1, InStrRev(scheck, tempFilename, , CompareMethod) - 1 + Len(tempFilename))
                                            y = -1
                                        End If
                                    Case 8
                                        If InStr(scheck, tempFilename, CompareMethod) > 0 Then
                                            ' CheckBox12 alone keeps the text after the marker:
                                            ' "two-three", or "three" for the last occurrence.
                                            scheck = Mid(scheck, InStr(scheck, tempFilename, CompareMethod) + Len(tempFilename))
                                            y = -1
                                        End If
                                    Case 9
                                        If InStrRev(scheck, tempFilename, , CompareMethod) > 0 Then
                                            scheck = Mid(scheck, InStrRev(scheck, tempFilename, , CompareMethod) + Len(tempFilename))
                                            y = -1
                                        End If
                                    Case 10
                                        If InStr(scheck, tempFilename, CompareMethod) > 0 Then
                                            ' CheckBox12 with CheckBox14 keeps the marker and
                                            ' everything after it: "-two-three", or "-three" for
                                            ' the last occurrence.
                                            scheck = Mid(scheck, InStr(scheck, tempFilename, CompareMethod))
                                            y = -1
                                        End If
                                    Case 11
                                        If InStrRev(scheck, tempFilename, -1, CompareMethod) > 0 Then
                                            scheck = Mid(scheck, InStrRev(scheck, tempFilename, , CompareMethod))
                                            y = -1
                                        End If
                                    Case 12
                                        If InStr(scheck, tempFilename, CompareMethod) > 0 Then
                                            ' CheckBox12 with CheckBox13 removes only the marker:
                                            ' "onetwo-three", or "one-twothree" for the last
                                            ' occurrence.
                                            scheck = Mid(scheck, 1, InStr(scheck, tempFilename, CompareMethod) - 1) & _
                                            Mid(scheck, InStr(scheck, tempFilename, CompareMethod) + Len(tempFilename))
                                            y = -1
                                        End If
                                    Case 13
                                        If InStrRev(scheck, tempFilename, -1, CompareMethod) > 0 Then
                                            scheck = Mid(scheck, 1, InStrRev(scheck, tempFilename, , CompareMethod) - 1) & _
                                            Mid(scheck, InStrRev(scheck, tempFilename, , CompareMethod) + Len(tempFilename))
                                            y = -1
                                        End If
                                    Case 14
                                        If InStr(scheck, tempFilename, CompareMethod) > 0 Then
                                            ' With all three boxes checked, the text stays as it
                                            ' is, but a found marker still flags the row.
                                            y = -1
                                        End If
                                    Case 15
                                        If InStrRev(scheck, tempFilename, -1, CompareMethod) > 0 Then
                                            y = -1
                                        End If
                                End Select
                            End If

                            ' finish code for the after FromString

                            If y <> 0 Then
                                If fSelected = True Then
                                    scheck = scheck & "." & temp_suffix
                                End If
                                Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                n += 1
                            Else
                                Me.DataGridView1.Rows(k).Cells(1).Value = ""
                            End If
                        End If
                    Next k
                    If fAllNotSelected = False Then
                        MessageBox.Show(sNoneSelectedProblem, sNoneSelectedCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            Case 2
                'Insert text box 4 at the numbered point
                orig_Filename = Me.TextBox4.Text
                ' x is the position for inserting TextBox4, and y is the zero-padding setting for
                ' the counter. y is not reset between rows.
                x = Convert.ToInt32(Me.NumericUpDown1.Value)
                y = Convert.ToInt32(Me.NumericUpDown2.Value)
                ' This check runs before the option test, so it is applied even when TextBox4 is
                ' empty and only other options are in use.
                If CheckReservedChars(orig_Filename) Then

                    ' The step proceeds when there is text to insert or when the counter
                    ' (CheckBox3), date (CheckBox7), SmartApostrophe (CheckBox11), SmartSpace
                    ' (CheckBox15) or random (CheckBox28) option is on.
                    If Not String.IsNullOrEmpty(orig_Filename) Or CheckBox3.Checked = True Or CheckBox7.Checked = True Or CheckBox11.Checked = True Or CheckBox15.Checked = True Or CheckBox28.Checked = True Then

                        'expand replacement matrix
                        ReDim Preserve sSimulate(nMax, Me.DataGridView1.Rows.Count)
                        ReDim Preserve dSimulate1(nMax, Me.DataGridView1.Rows.Count)
                        ReDim Preserve dSimulate2(nMax, Me.DataGridView1.Rows.Count)
                        ReDim Preserve iSimulate(nSimIndex + 1)
                        iSimulate(nSimIndex) = Me.DataGridView1.Rows.Count

                        For k = 0 To Me.DataGridView1.Rows.Count - 1
                            sSimulate(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                            dSimulate1(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(4).Value.ToString
                            dSimulate2(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(5).Value.ToString
                            ' do the simulation
                            If p = 0 And CheckBox29.Checked = False Or Me.DataGridView1.Rows(k).Selected Then
                                scheck = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                                fSelected = False
                                fAllNotSelected = True
                                temp_suffix = ""
                                ' remove the extension 
                                If CheckBox6.Checked = True Then
                                    If InStrRev(scheck, ".") > 0 Then
                                        fSelected = True
                                        temp_suffix = Mid(scheck, InStrRev(scheck, ".") + 1)
                                        scheck = Mid(scheck, 1, InStrRev(scheck, ".") - 1)
                                    End If
                                End If


                                ' stem1 holds the name before any insertion, for the change test
                                ' at the end.
                                stem1 = scheck

                                ' do the main work
                                If x > 0 Then
                                    ' A positive x counts from 1 at the start. "abc" with x = 2
                                    ' and text "Z" gives "aZbc", and an x past the end appends. An
                                    ' x of 0 inserts nothing.
                                    scheck = Mid(scheck, 1, x - 1) & orig_Filename & Mid(scheck, x)
                                ElseIf x < 0 Then
                                    ' A negative x counts from the end: -1 appends to give "abcZ",
                                    ' and -2 gives "abZc". q is clamped at 0, which inserts at the
                                    ' front, because Mid raises an error for a negative length.
                                    q = Len(scheck) + x + 1
                                    If q < 0 Then q = 0 ' too much of a shift to left
                                    scheck = Mid(scheck, 1, q) & orig_Filename & Mid(scheck, q + 1)
                                End If

                                ' increments/decrements
                                If CheckBox3.Checked = True Then
                                    p1 = ""

                                    ' Cell 0 supplies the base number. oldFn is a String, but with
                                    ' Option Strict Off, adding it to a Double below performs
                                    ' numeric addition. When nInc > 0 the numbering is reversed:
                                    ' with 10 rows, 3 becomes 8.
                                    oldFn = Me.DataGridView1.Rows(k).Cells(0).Value
                                    If nInc > 0 Then
                                        oldFn = CStr(Me.DataGridView1.Rows.Count - oldFn + 1)
                                    End If
                                    ' The loop adds one "0" for each step from y down to the
                                    ' length of the final number, so the number ends up y + 1
                                    ' digits wide. With y = 2, 7 becomes "007" and 15 becomes
                                    ' "015", while 150 gets no zeros.
                                    If y <> 0 Then
                                        If y < 0 Then
                                            ' A negative setting means automatic width. y becomes
                                            ' the number of digits in the row count minus 1 (for
                                            ' example 2 for 150 rows, giving three-digit numbers),
                                            ' and keeps that value for the remaining rows.
                                            y = Len(Me.DataGridView1.Rows.Count.ToString) - 1
                                        End If

                                        ' The number is oldFn + NumericUpDown5 - 1, so
                                        ' NumericUpDown5 acts as the start value: a base of 1 with
                                        ' a start of 10 gives 10.
                                        For q = y To Len((oldFn + Convert.ToDouble(Me.NumericUpDown5.Value) - 1).ToString) Step -1
                                            p1 = p1 & "0"
                                        Next q
                                    End If

                                    s = ""
                                    ' Spaces are added only with Settings.CheckBox5. s is the
                                    ' space on the side facing away from the end the position
                                    ' counts from, and it is left out at position 1 or -1. A
                                    ' counter at position 0 is never inserted.
                                    If Me.NumericUpDown6.Value > 1 Or Me.NumericUpDown6.Value < -1 Then
                                        s = " "
                                    End If
                                    If Me.NumericUpDown6.Value > 0 Then
                                        If Settings.CheckBox5.Checked = True Then
                                            p1 = s & p1 & CStr((oldFn + Convert.ToDouble(Me.NumericUpDown5.Value) - 1)) & " "
                                        Else
                                            p1 = p1 & CStr((oldFn + Convert.ToDouble(Me.NumericUpDown5.Value) - 1))
                                        End If
                                        ' With spacing on, "abc" at position 2 with number 5 gives
                                        ' "a 5 bc".
                                        scheck = Mid(scheck, 1, Me.NumericUpDown6.Value - 1) & p1 & Mid(scheck, Me.NumericUpDown6.Value)

                                    ElseIf Me.NumericUpDown6.Value < 0 Then
                                        If Settings.CheckBox5.Checked = True Then

                                            p1 = " " & p1 & CStr((oldFn + Convert.ToDouble(Me.NumericUpDown5.Value) - 1)) & s
                                        Else
                                            p1 = p1 & CStr((oldFn + Convert.ToDouble(Me.NumericUpDown5.Value) - 1))
                                        End If
                                        ' Negative positions count from the end: -1 appends after
                                        ' the last character. A shift past the start is clamped
                                        ' to the beginning.
                                        q = Len(scheck) + Me.NumericUpDown6.Value + 1
                                        If q < 0 Then q = 0
                                        ' With spacing on, "abc" at position -1 with number 5
                                        ' gives "abc 5", since s is empty at -1.
                                        scheck = Mid(scheck, 1, q) & p1 & Mid(scheck, q + 1)
                                        ' need a space between increment and the rest of the name

                                    End If
                                End If

                                ' insert date
                                If CheckBox7.Checked = True And ComboBox1.Text <> "" Then
                                    Dim sDate1 As String
                                    ' Cell 3 is joined directly to the layer-0 name instead of the
                                    ' cell's current, possibly already simulated, name, so cell 3
                                    ' must end with a path separator for File.GetLastWriteTime to
                                    ' find the file. The write time is read even when
                                    ' Settings.CheckBox8 then replaces it with today's date.
                                    Dim pp1 As String = Me.DataGridView1.Rows(k).Cells(3).Value
                                    sDate1 = IO.File.GetLastWriteTime(pp1 & sSimulate(0, k)).ToString("dd-MM-yyyy")
                                    If Settings.CheckBox8.Checked = True Then
                                        sDate1 = Date.Today.ToString("dd-MM-yyyy")
                                    End If
                                    ' The date is first written as day-month-year text, then
                                    ' passed with the ComboBox1 text to FormatAppendDate, whose
                                    ' result is inserted.
                                    sDate1 = FormatAppendDate(sDate1, ComboBox1.Text)
                                    ' The position rules match the text insertion: NumericUpDown7
                                    ' counts from 1 at the start, -1 appends, and 0 inserts
                                    ' nothing.
                                    If Me.NumericUpDown7.Value > 0 Then
                                        scheck = Mid(scheck, 1, Me.NumericUpDown7.Value - 1) & sDate1 & Mid(scheck, Me.NumericUpDown7.Value)
                                    ElseIf Me.NumericUpDown7.Value < 0 Then
                                        q = Len(scheck) + Me.NumericUpDown7.Value + 1
                                        If q < 0 Then q = 0
                                        scheck = Mid(scheck, 1, q) & sDate1 & Mid(scheck, q + 1)
                                    End If
                                End If

                                ' insert random number
                                If CheckBox28.Checked = True Then
                                    ' The random text uses the same NumericUpDown7 position after
                                    ' the date is already in place. For "abc" with date D and
                                    ' random R, position 1 gives "RDabc" while -1 gives "abcDR".
                                    Dim sRandom As String = FormatAppendRnd()
                                    If Me.NumericUpDown7.Value > 0 Then
                                        scheck = Mid(scheck, 1, Me.NumericUpDown7.Value - 1) & sRandom & Mid(scheck, Me.NumericUpDown7.Value)
                                    ElseIf Me.NumericUpDown7.Value < 0 Then
                                        q = Len(scheck) + Me.NumericUpDown7.Value + 1
                                        If q < 0 Then q = 0
                                        scheck = Mid(scheck, 1, q) & sRandom & Mid(scheck, q + 1)
                                    End If

                                End If

                                ' These two steps run last, over the whole stem including any
                                ' inserted text.
                                If CheckBox11.Checked = True Then
                                    scheck = SmartApostrophe(scheck)
                                End If

                                If CheckBox15.Checked = True Then
                                    scheck = SmartSpace(scheck)
                                End If

                                ' stem1 is the stem before any insertion, so only a real
                                ' difference is written and counted. The extension is rejoined
                                ' just before writing.
                                If scheck <> stem1 Then
                                    If fSelected = True Then
                                        scheck = scheck & "." & temp_suffix
                                    End If
                                    Me.DataGridView1.Rows(k).Cells(2).Value = scheck
                                    Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                    n += 1
                                End If
                            End If
                        Next k
                        If fAllNotSelected = False Then
                            MessageBox.Show(sNoneSelectedProblem, sNoneSelectedCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    MessageBox.Show(sReservedCharProblem1 & sReservedCharProblem2, sReservedCharCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            ' Checking RadioButton5 skips this whole step, so nothing is snapshotted and 0 is
            ' returned.
            Case 3
                'Make file names title case

                'uppercase first letter and lowercase the rest
                'requires at least one case change
                If RadioButton5.Checked <> True Then

                    'expand replacement matrix
                    ReDim Preserve sSimulate(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve dSimulate1(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve dSimulate2(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve iSimulate(nSimIndex + 1)
                    iSimulate(nSimIndex) = Me.DataGridView1.Rows.Count

                    For k = 0 To Me.DataGridView1.Rows.Count - 1
                        sSimulate(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                        dSimulate1(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(4).Value.ToString
                        dSimulate2(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(5).Value.ToString
                        'p is set earlier-before them main loops
                        If p = 0 And CheckBox29.Checked = False Or Me.DataGridView1.Rows(k).Selected Then
                            ' newFilename keeps the untouched full name for the final change test.
                            tempFilename = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                            newFilename = tempFilename
                            fSelected = False
                            fClash = False
                            fAllNotSelected = True
                            working_Filename = tempFilename
                            temp_suffix = ""
                            ' Unlike the other tabs, the split happens whenever there is a dot.
                            ' CheckBox6 converts only the stem, CheckBox26 only the extension, and
                            ' with neither the whole name is converted. "My File.TXT" in lower
                            ' case becomes "my file.TXT", "My File.txt" or "my file.txt"
                            ' respectively.
                            If InStrRev(working_Filename, ".") > 0 Then
                                'store "." and extension
                                temp_suffix = Mid(working_Filename, InStrRev(working_Filename, ".") + 1)
                                'now just filename separated
                                working_Filename = Mid(working_Filename, 1, InStrRev(working_Filename, ".") - 1)
                                ' are we ignoring the extension- 1st option
                                If CheckBox6.Checked = True Then
                                    fSelected = True
                                    tempFilename = working_Filename
                                ElseIf CheckBox26.Checked = True Then
                                    fClash = True
                                    tempFilename = temp_suffix
                                End If
                            End If

                            ' Top left

                            ' what case are we changing to
                            If RadioButton1.Checked = True Then
                                tempFilename = StrConv(tempFilename, vbUpperCase)
                            End If
                            If RadioButton2.Checked = True Then
                                tempFilename = StrConv(tempFilename, vbLowerCase)
                            End If
                            If RadioButton3.Checked = True Then
                                ' Only the first character is raised and the rest are lowered, so
                                ' "hELLO wORLD" becomes "Hello world".
                                tempFilename = StrConv(Mid(tempFilename, 1, 1), vbUpperCase) & _
                                StrConv(Mid(tempFilename, 2), vbLowerCase)
                            End If

                            'Bottom Left
                            If RadioButton4.Checked = True Then
                                tempFilename = WordCase(tempFilename)
                            End If

                            'Top right
                            ' smart proper case
                            If RadioButton12.Checked = True Then
                                ' SmartProperCase works on the output of WordCase, so their order
                                ' matters.
                                tempFilename = WordCase(tempFilename)
                                tempFilename = SmartProperCase(tempFilename)
                            End If

                            'Bottom Right
                            'camel case conversion
                            If RadioButton13.Checked = True Then
                                ' StrConv with vbProperCase capitalises each word first, and
                                ' CamelCase then works on that result.
                                tempFilename = StrConv(tempFilename, vbProperCase)
                                tempFilename = CamelCase(tempFilename)
                            End If

                            ' Reassembly mirrors the split: a converted stem keeps the old
                            ' extension, a converted extension keeps the old stem, and otherwise
                            ' the converted text is the whole name.
                            If fSelected = True Then
                                working_Filename = tempFilename & "." & temp_suffix
                            ElseIf fClash = True Then
                                working_Filename = working_Filename & "." & tempFilename
                            Else
                                working_Filename = tempFilename
                            End If

                            ' update the dataGridView to the newfilename
                            If working_Filename <> newFilename Then
                                Me.DataGridView1.Rows(k).Cells(2).Value = working_Filename
                                Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                n += 1
                            End If
                        End If
                    Next k
                    'set the flag to say the rename action can affect the extension - question the user
                    bChangeCase = True
                    If fAllNotSelected = False Then
                        MessageBox.Show(sNoneSelectedProblem, sNoneSelectedCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            ' This step runs only when CheckBox9 is on and the template in ComboBox2 is non-empty.
            Case 4
                'Rename MP3 songs by their tags
                If CheckBox9.Checked = True And ComboBox2.Text <> "" Then

                    ' One ID3 reader serves every row. Filename is set and GetId3 is called before
                    ' the getters are read.
                    Dim fid3 As New ID3
                    Dim tagSearch As String = ""
                    Dim fOK As Boolean = False
                    Dim fTitle As Boolean = False
                    Dim sYear As String

                    'expand replacement matrix
                    ReDim Preserve sSimulate(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve iSimulate(nSimIndex + 1)
                    ReDim Preserve dSimulate1(nMax, Me.DataGridView1.Rows.Count)
                    ReDim Preserve dSimulate2(nMax, Me.DataGridView1.Rows.Count)
                    iSimulate(nSimIndex) = Me.DataGridView1.Rows.Count

                    Dim tagTemplate As String = ComboBox2.Text


                    ' Splitting on "%" gives an odd item count when the "%" characters pair up.
                    ' "%track% - %title%" gives five items ("", "track", " - ", "title", ""), so
                    ' tag names sit at the odd indexes from 1 up to itemCount - 2.
                    Dim itemCount As Integer = tagTemplate.Split("%").Length
                    fTitle = False
                    'assume %TAG% is in a template and there are an even number of % chars
                    If itemCount Mod 2 > 0 Then
                        'Input tag checking against template
                        j = 1 ' first item in array should be a tag
                        ' The loop stops at the first name not found in sID3Tags and leaves it in
                        ' tagSearch for the error text. A template with no "%" gives one item,
                        ' skips this loop, and then fails the title test.
                        fOK = True
                        While fOK = True And j < itemCount - 1
                            tagSearch = tagTemplate.Split("%")(j)
                            fOK = False
                            For h = 0 To sID3Tags.Count - 1
                                If tagSearch = sID3Tags(h) Then
                                    fOK = True
                                    ' Either title or track satisfies the title requirement.
                                    If tagSearch = "title" Or tagSearch = "track" Then
                                        fTitle = True
                                    End If
                                End If
                            Next
                            j = j + 2 ' skip the %TAG% and join next string to get next tag
                        End While
                        'input template looks ok
                        If fOK = True Then
                            'tags must contain a title
                            If fTitle = True Then
                                For k = 0 To Me.DataGridView1.Rows.Count - 1
                                    sSimulate(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                                    dSimulate1(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(4).Value.ToString
                                    dSimulate2(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(5).Value.ToString
                                    scheck = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                                    ' tagSearch is reused to hold the untouched full name for the
                                    ' final change test.
                                    tagSearch = scheck
                                    temp_suffix = ""
                                    ' The extension is always taken here, whatever CheckBox6 says.
                                    ' Only rows whose extension is "mp3" in any letter case are
                                    ' processed, and a name with no dot never is.
                                    If InStrRev(scheck, ".") > 0 Then
                                        'store "." and extension
                                        temp_suffix = Mid(scheck, InStrRev(scheck, ".") + 1)
                                    End If

                                    ' though if .mp3 is in the selected extension, it still requires we have a . and an ext
                                    ' so use .MP3 or whatever is there but has to have an extension
                                    If (p = 0 And CheckBox29.Checked = False Or Me.DataGridView1.Rows(k).Selected) _
                                        And (StrConv(temp_suffix, vbLowerCase) = "mp3") Then
                                        fSelected = False
                                        fAllNotSelected = True

                                        ' With CheckBox6, the original extension is rejoined at
                                        ' the end in its own letter case. Otherwise ".mp3" in
                                        ' lower case is used.
                                        If CheckBox6.Checked = True And temp_suffix <> "" Then
                                            fSelected = True
                                            scheck = Mid(scheck, 1, InStrRev(scheck, ".") - 1)
                                        End If
                                        p1 = Me.DataGridView1.Rows(k).Cells(3).Value

                                        ' Tags are read from the file named in the layer-0
                                        ' snapshot, not from the possibly already simulated name
                                        ' in cell 2.
                                        fid3.Filename = p1 & sSimulate(0, k)

                                        fid3.GetId3()
                                        ' The tag values go into reused variables: s for title, t
                                        ' for comment, scheck for artist, sStem for track,
                                        ' tempFilename for album and newFilename for genre.
                                        s = fid3.GetTitle
                                        t = fid3.GetComment
                                        scheck = fid3.GetArtist
                                        sStem = fid3.GetTrack
                                        ' track may have a number of tracks for this cd appended after a "/" - strip it
                                        If InStr(sStem, "/") > 0 Then
                                            sStem = Mid(sStem, 1, InStr(sStem, "/") - 1)
                                        End If
                                        sYear = fid3.GetYear

                                        ' V2 has different date field
                                        If sYear = "" Then
                                            sYear = fid3.TTAG("TDRC")
                                        End If


                                        tempFilename = fid3.GetAlbum
                                        newFilename = fid3.GetGenre
                                        working_Filename = tagTemplate

                                        ' Replace uses a binary, case-sensitive match by default,
                                        ' so only the lower-case placeholder spellings are
                                        ' substituted.
                                        working_Filename = Replace(working_Filename, "%track%", sStem)

                                        working_Filename = Replace(working_Filename, "%artist%", scheck)


                                        'title track
                                        working_Filename = Replace(working_Filename, "%title%", s)
                                        working_Filename = Replace(working_Filename, "%year%", sYear)
                                        'leave comment - too much info can be there

                                        working_Filename = Replace(working_Filename, "%album%", tempFilename)
                                        working_Filename = Replace(working_Filename, "%genre%", newFilename)
                                        ' A tag value may hold characters a file name cannot.
                                        working_Filename = RemoveReservedChars(working_Filename)

                                        ' add extension back
                                        ' reconstruct filename
                                        If fSelected = True Then
                                            working_Filename = working_Filename & "." & temp_suffix
                                        Else
                                            working_Filename = working_Filename & ".mp3"
                                        End If


                                        ' The result is compared with the full original name kept
                                        ' in tagSearch.
                                        If working_Filename <> tagSearch Then
                                            Me.DataGridView1.Rows(k).Cells(2).Value = working_Filename
                                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                            n += 1
                                        End If
                                    End If
                                Next
                                ' flag to last change case action if used as a base for the extensions
                                bChangeCase = True
                            Else
                                'tags must contain a title
                                MessageBox.Show(sMustTagMessage, sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        Else
                            MessageBox.Show(sTagMessage1 & tagSearch & sTagMessage2, sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        'template error
                        MessageBox.Show(sTagMessage, sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If


                End If

            ' This step changes only the date cells 4 and 5. The name in cell 2 is snapshotted but
            ' never altered. The step has no gating option and always expands the arrays.
            Case 5
                'Change file date

                ReDim Preserve sSimulate(nMax, Me.DataGridView1.Rows.Count)
                ReDim Preserve iSimulate(nSimIndex + 1)
                ReDim Preserve dSimulate1(nMax, Me.DataGridView1.Rows.Count)
                ReDim Preserve dSimulate2(nMax, Me.DataGridView1.Rows.Count)

                iSimulate(nSimIndex) = Me.DataGridView1.Rows.Count

                For k = 0 To Me.DataGridView1.Rows.Count - 1
                    sSimulate(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                    scheck = Me.DataGridView1.Rows(k).Cells(3).Value.ToString + Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                    dSimulate1(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(4).Value
                    dSimulate2(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(5).Value
                    If p = 0 And CheckBox29.Checked = False Or Me.DataGridView1.Rows(k).Selected Then
                        x = 0
                        fAllNotSelected = True
                        ' Nothing changes unless CheckBox17 or CheckBox18 is on. CheckBox16 then
                        ' sets both cells from DateTimePicker1. Otherwise, CheckBox17 sets cell 5
                        ' from DateTimePicker1 and CheckBox18 sets cell 4 from DateTimePicker2.
                        If CheckBox17.Checked Or CheckBox18.Checked Then

                            If CheckBox16.Checked Then

                                ' The comparison is textual, against the current culture's short
                                ' date and short time strings. A cell holding the same moment in
                                ' another format therefore counts as changed, and seconds never
                                ' appear in the written text.
                                If Me.DataGridView1.Rows(k).Cells(4).Value <> _
                                            DateTimePicker1.Value.ToShortDateString & " " & DateTimePicker1.Value.ToShortTimeString Then
                                    Me.DataGridView1.Rows(k).Cells(4).Value = _
                                            DateTimePicker1.Value.ToShortDateString & " " & DateTimePicker1.Value.ToShortTimeString
                                    x = -1
                                End If
                                If Me.DataGridView1.Rows(k).Cells(5).Value <> _
                                            DateTimePicker1.Value.ToShortDateString & " " & DateTimePicker1.Value.ToShortTimeString Then
                                    Me.DataGridView1.Rows(k).Cells(5).Value = _
                                            DateTimePicker1.Value.ToShortDateString & " " & DateTimePicker1.Value.ToShortTimeString
                                    x = -1
                                End If
                            Else

                                If CheckBox17.Checked Then
                                    If Me.DataGridView1.Rows(k).Cells(5).Value <> _
                                                  DateTimePicker1.Value.ToShortDateString & " " & DateTimePicker1.Value.ToShortTimeString Then
                                        Me.DataGridView1.Rows(k).Cells(5).Value = _
                                                DateTimePicker1.Value.ToShortDateString & " " & DateTimePicker1.Value.ToShortTimeString
                                        x = -1
                                    End If
                                End If

                                If CheckBox18.Checked Then
                                    If Me.DataGridView1.Rows(k).Cells(4).Value <> _
                                                   DateTimePicker2.Value.ToShortDateString & " " & DateTimePicker2.Value.ToShortTimeString Then
                                        Me.DataGridView1.Rows(k).Cells(4).Value = _
                                                DateTimePicker2.Value.ToShortDateString & " " & DateTimePicker2.Value.ToShortTimeString
                                        x = -1
                                    End If
                                End If
                            End If

                            ' x is reset for each row and set by any date write, so each row is
                            ' counted at most once.
                            If x <> 0 Then
                                Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                                n += 1
                            End If
                        End If
                    End If
                Next k
                If fAllNotSelected = False Then
                    MessageBox.Show(sNoneSelectedProblem, sNoneSelectedCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If


            ' This step takes names from the lines of List.TextBox1 and, like the case tab, splits
            ' at the last dot whenever there is one.
            Case 6
                'Pick from a list
                'expand replacement matrix
                ReDim Preserve sSimulate(nMax, Me.DataGridView1.Rows.Count)
                ReDim Preserve dSimulate1(nMax, Me.DataGridView1.Rows.Count)
                ReDim Preserve dSimulate2(nMax, Me.DataGridView1.Rows.Count)
                ReDim Preserve iSimulate(nSimIndex + 1)
                iSimulate(nSimIndex) = Me.DataGridView1.Rows.Count

                For k = 0 To Me.DataGridView1.Rows.Count - 1
                    sSimulate(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                    dSimulate1(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(4).Value.ToString
                    dSimulate2(nSimIndex, k) = Me.DataGridView1.Rows(k).Cells(5).Value.ToString
                    'p is set earlier-before them main loops
                    If p = 0 And CheckBox29.Checked = False Or Me.DataGridView1.Rows(k).Selected Then
                        working_Filename = Me.DataGridView1.Rows(k).Cells(2).Value.ToString
                        newFilename = working_Filename
                        fSelected = False
                        fClash = False
                        fAllNotSelected = True
                        tempFilename = working_Filename
                        temp_suffix = ""
                        ' CheckBox6 replaces only the stem, CheckBox26 only the extension, and
                        ' with neither the list line replaces the whole name. For "a.txt" and line
                        ' "b", these give "b.txt", "a.b" or "b".
                        If InStrRev(tempFilename, ".") > 0 Then
                            'store "." and extension
                            temp_suffix = Mid(tempFilename, InStrRev(tempFilename, ".") + 1)
                            'now just filename separated
                            tempFilename = Mid(tempFilename, 1, InStrRev(tempFilename, ".") - 1)
                            ' are we ignoring the extension- 1st option
                            If CheckBox6.Checked = True Then
                                fSelected = True
                                working_Filename = tempFilename
                            ElseIf CheckBox26.Checked = True Then
                                fClash = True
                                working_Filename = temp_suffix
                            End If
                        End If

                        ' Line k of the list goes to grid row k by position, whatever is selected.
                        ' Rows past the end of the list, or facing an empty line, keep the part
                        ' that would have been replaced.
                        If k < List.TextBox1.Lines.Length() AndAlso List.TextBox1.Lines(k) <> "" Then
                            working_Filename = List.TextBox1.Lines(k)
                        End If

                        If fSelected = True Then
                            tempFilename = working_Filename & "." & temp_suffix
                        ElseIf fClash = True Then
                            tempFilename = tempFilename & "." & working_Filename
                        Else
                            tempFilename = working_Filename
                        End If

                        ' update the dataGridView to the newfilename
                        If tempFilename <> newFilename Then
                            Me.DataGridView1.Rows(k).Cells(2).Value = tempFilename
                            Me.DataGridView1.Rows(k).Cells(1).Value = "*"
                            n += 1
                        End If
                    End If
                Next k
                'set the flag to say the rename action can affect the extension - question the user
                bChangeCase = True
                If fAllNotSelected = False Then
                    MessageBox.Show(sNoneSelectedProblem, sNoneSelectedCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

        End Select

        ' With Settings.CheckBox1, a summary appears whatever the tab, including "0 files
        ' changed." when nothing qualified. sPlural stays empty only when n is 1.
        If Settings.CheckBox1.Checked = True Then
            If n <> 1 Then sPlural = "s"
            MessageBox.Show(n.ToString & " file" & sPlural & " changed.", "File Count", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        ' A failed gate or an unchanged grid returns 0.
        Return n

    End Function

End Class
