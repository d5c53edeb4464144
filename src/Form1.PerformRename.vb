' Applies the grid's pending work to files on disk, then offers menu commands that sort the grid.
' Perform_Rename picks one of three jobs from the UI state: writing ID3 tags into MP3 files using
' values parsed from their names, setting file times and attributes, or renaming files. Renaming
' is two-phase: Simulate_Rename first fills the grid with target names and keeps each row's
' current name in sSimulate(0, row), nSimIndex marks that a simulation is pending, and the commit
' pass pairs the two by row index. Because sSimulate is indexed by row position, the sort routines
' refuse to reorder rows while nSimIndex is non-zero.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every job works on the selected rows, or on all rows when nothing is selected, reads the
    ''' file name from cell 2 and the folder from cell 3, and joins them by plain concatenation, so
    ''' cell 3 is expected to end with a separator. Each loop updates the progress bar, calls
    ''' DoEvents, and stops early when the user cancels an error prompt.
    ''' </summary>
    Private Sub Perform_Rename()

        '******************************************
        'Routine to Rename and/or Set File Date/Time and/or Set Tags

        '******************************************

        Dim sOldName As String = ""
        Dim sNewPath As String = ""
        Dim sNewName As String = ""

        Dim sOldFullPath As String = ""
        Dim sNewExt As String = ""
        Dim nCount As Integer = 0
        Dim nTotalToRename As Integer = 0
        Dim bContinue As Boolean = True
        Dim bContinue2 As Boolean = True
        Dim bError As Boolean = False
        Dim bRefresh As Boolean = True

        'Date vars
        Dim dCreationDate1 As Date
        Dim dCreationDate2 As Date
        Dim dModifyDate1 As Date
        Dim dModifyDate2 As Date
        Dim eAttributes As IO.FileAttributes
        Dim bReadOnly As Boolean

        'TAG vars
        Dim bContinueID3 As Boolean
        Dim sTagFormat As String
        Dim sNewTagName As String
        Dim sTrack As String = ""
        Dim sArtist As String = ""
        Dim sTitle As String = ""
        Dim sYear As String = ""
        Dim sAlbum As String = ""
        Dim sGenre As String = ""
        Dim sLength As String = ""
        Dim sComment As String = ""
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim nStartPos As Integer = 0
        Dim nEndPos As Integer = 0
        Dim nMaxCheck As Integer = 0
        Dim nID3check As Integer = 0
        Dim nSelectedRows As Integer = 0
        Dim sTagFormatArray() As String
        Dim nCommentCount As Short
        Dim sCommentLang As String
        Dim sCommentDesc As String
        Dim sCommentText As String
        Dim ID3tag As New ID3
        Dim nPictureCount As Short
        Dim nPictureType As Short
        Dim sPictureDescr As String
        Dim sPictureData As String
        Dim sPictureMIME As String
        Dim bProcessID3 As Boolean
        Dim bHasVersion As Boolean
        Dim bNeedsToRemoveID3 As Boolean

        Dim bHasTitle As Boolean

        Dim fStream As IO.FileStream
        Dim biString As System.Text.StringBuilder
        Dim indx As Long

        sNewTagName = ""
        sTagFormat = ""
        bProcessID3 = False
        bContinueID3 = False
        bHasVersion = False
        bNeedsToRemoveID3 = False
        bHasTitle = False
        nID3check = 0
        ' The selection count is taken once, before any loop runs. Later checks use it to tell the
        ' case with no selection (work on every row) from the case with a selection (work on
        ' selected rows only).
        nSelectedRows = DataGridView1.SelectedRows.Count

        ' With an empty grid none of the three jobs runs and no message is shown.
        If DataGridView1.Rows.Count > 0 Then

            ' The tag job needs both the checkbox and the tab at index 4, and the date job needs
            ' the tab at index 5. Any other state falls through to the rename job.
            If CheckBox10.Checked And TabControl1.SelectedIndex = 4 Then
                '******************************************
                'Routine to Set ID3 Information
                '******************************************
                If Settings.CheckBox7.Checked Then
                    ' The confirmation count is the whole grid, or only the selected rows when
                    ' some are selected.
                    nTotalToRename = DataGridView1.Rows.Count
                    If nSelectedRows > 0 Then
                        nTotalToRename = nSelectedRows
                    End If
                    If MessageBox.Show(sSaveTagMessage1 & nTotalToRename.ToString & sSaveTagMessage2, sSaveTagCaption1, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Cancel Then
                        bContinue2 = False
                    Else
                        bContinue2 = True
                    End If
                End If
                'assume true
                If bContinue2 Then

                    sTagFormat = ComboBox3.Text

                    ' Splitting on "%" places literal text at even indexes and tag names at odd
                    ' indexes. For example, "%track% - %title%" gives "", "track", " - ", "title",
                    ' "", which is five pieces. An odd count means the % signs pair up, and an
                    ' even count leads to the sTagMessage error.
                    j = sTagFormat.Split("%").Length
                    If j Mod 2 > 0 Then
                        'Check for Comment and create Comment Tag
                        'get starting position
                        i = 1
                        bContinue = True
                        ' Checks each tag name at an odd index against sID3Tags. The loop stops at
                        ' the first name not found, leaving bContinue False and that name in
                        ' sNewTagName for the error message.
                        Do While bContinue And i < j - 1
                            sNewTagName = sTagFormat.Split("%").ElementAt(i)
                            bContinue = False
                            For nCount = 0 To sID3Tags.Count - 1
                                If sNewTagName = sID3Tags(nCount) Then
                                    bContinue = True
                                End If
                            Next
                            i = i + 2
                        Loop

                        If bContinue Then

                            ' Tags are written only when no rename simulation is pending.
                            ' Otherwise the grid names would be targets, not the names of the
                            ' files on disk.
                            If 0 = nSimIndex Then

                                ProgressBar1.Enabled = True
                                ProgressBar1.Visible = True
                                Me.Cursor = Cursors.WaitCursor

                                For nCount = 0 To DataGridView1.Rows.Count - 1
                                    ' Percent complete, rounded by CInt. For three rows this gives
                                    ' 33, 67, then 100, so the bar reaches 100 on the last row.
                                    ProgressBar1.Value = CInt(100 * (nCount + 1) / DataGridView1.Rows.Count)
                                    ' Processes a row when nothing is selected or when that row is
                                    ' selected.
                                    If DataGridView1.SelectedRows.Count = 0 Or DataGridView1.Rows(nCount).Selected Then

                                        sOldName = CStr(DataGridView1.Rows(nCount).Cells(2).Value)
                                        sNewPath = CStr(DataGridView1.Rows(nCount).Cells(3).Value)
                                        sNewExt = ""
                                        ' The extension is the text after the last dot. A name
                                        ' without a dot gets an empty extension and is skipped as
                                        ' a non-MP3 file.
                                        If InStrRev(sOldName, ".") > 0 Then
                                            sNewExt = Mid(sOldName, InStrRev(sOldName, ".") + 1)
                                        End If
                                        'only process MP3 files
                                        If (CheckBox10.Checked And StrConv(sNewExt, VbStrConv.Lowercase) = "mp3") Then

                                            ' nMaxCheck keeps the full name length, including the
                                            ' extension, and serves as an end position larger than
                                            ' any remaining text. sNewName then becomes the name
                                            ' without its extension, which is the text that gets
                                            ' parsed.
                                            ID3tag.Filename = sNewPath & sOldName
                                            sNewName = sOldName
                                            nMaxCheck = sNewName.Length
                                            If InStrRev(sOldName, ".") > 0 Then
                                                sNewName = Mid(sOldName, 1, InStrRev(sOldName, ".") - 1)
                                            End If

                                            'initialize variables
                                            sTrack = ""
                                            sTitle = ""
                                            sArtist = ""
                                            sYear = ""
                                            sAlbum = ""
                                            sGenre = ""
                                            sComment = ""
                                            sLength = ""

                                            ' Appends a dummy tag so the last real tag is followed
                                            ' by a known token. The "ignore" name matches no Case
                                            ' below and only consumes leftover text.
                                            sTagFormat = sTagFormat & "%ignore%"

                                            sTagFormatArray = sTagFormat.Split("%")
                                            For i = 0 To sTagFormatArray.Length - 1

                                                ' Even pieces are literal text. Their length is
                                                ' stripped from the front of the remaining name
                                                ' without checking that the text actually matches.
                                                If i Mod 2 = 0 Then

                                                    ' ignore prefix
                                                    If Len(sTagFormatArray(i)) > 0 Then
                                                        sNewName = Mid(sNewName, Len(sTagFormatArray(i)) + 1)
                                                    End If

                                                Else
                                                    ' look for formatting text
                                                    If i < sTagFormatArray.Length - 2 And Len(sTagFormatArray(i + 1)) > 0 Then
                                                        nEndPos = InStr(sNewName, sTagFormatArray(i + 1))
                                                    Else
                                                        ' When no literal follows, the value runs to the end
                                                        ' of the name. Mid with a length past the end simply
                                                        ' returns the rest.
                                                        nEndPos = nMaxCheck - 1
                                                    End If
                                                    If nEndPos > 0 Then

                                                        ' Takes the characters before the end position. In
                                                        ' the example, Mid("01 - Song", 1, 2) gives track
                                                        ' "01". Any name with no Case here is parsed but
                                                        ' discarded.
                                                        Select Case sTagFormatArray(i)

                                                            Case "track"
                                                                sTrack = Mid(sNewName, 1, nEndPos - 1)
                                                            Case "artist"
                                                                sArtist = Mid(sNewName, 1, nEndPos - 1)
                                                            Case "title"
                                                                sTitle = Mid(sNewName, 1, nEndPos - 1)
                                                            Case "year"
                                                                sYear = Mid(sNewName, 1, nEndPos - 1)
                                                            Case "album"
                                                                sAlbum = Mid(sNewName, 1, nEndPos - 1)
                                                            Case "genre"
                                                                sGenre = Mid(sNewName, 1, nEndPos - 1)
                                                            Case "comment"
                                                                sComment = Mid(sNewName, 1, nEndPos - 1)
                                                            Case "length"
                                                                sLength = Mid(sNewName, 1, nEndPos - 1)
                                                        End Select

                                                        ' Keeps the separator at the front of the remaining
                                                        ' name ("01 - Song" becomes " - Song"), because the
                                                        ' next even piece strips it by length, leaving
                                                        ' "Song" for the title.
                                                        sNewName = Mid(sNewName, nEndPos)

                                                    End If
                                                End If

                                            Next

                                            ' Fields not found in the file name fall back to the
                                            ' text boxes and ComboBox4. The title has no such
                                            ' fallback and comes only from the name.
                                            If sTrack = "" Then
                                                sTrack = TextBox9.Text
                                            End If
                                            If sComment = "" Then
                                                sComment = TextBox7.Text
                                            End If
                                            If sArtist = "" Then
                                                sArtist = TextBox8.Text
                                            End If
                                            If sAlbum = "" Then
                                                sAlbum = TextBox5.Text
                                            End If
                                            If sYear = "" Then
                                                sYear = TextBox6.Text
                                            End If
                                            If sGenre = "" Then
                                                sGenre = ComboBox4.Text
                                            End If

                                            ' Loads the existing tag so that current frames are
                                            ' kept unless they are overwritten below. The first
                                            ' comment and first picture are copied into locals.
                                            ID3tag.GetId3()
                                            nCommentCount = ID3tag.nbCOMM
                                            sCommentLang = ID3tag.COMMlanguage(0)
                                            sCommentDesc = ID3tag.COMMDesc(0)
                                            sCommentText = ID3tag.COMM(0)

                                            ' The picture count from before any add is later used
                                            ' as the index of the newly added picture.
                                            nPictureCount = ID3tag.Get_nbAPIC()
                                            nPictureType = ID3tag.PictureType(0)
                                            sPictureDescr = ID3tag.PictureDescr(0)
                                            sPictureMIME = ID3tag.PictureMIME(0)
                                            sPictureData = ID3tag.PictureData(0)

                                            bContinueID3 = True

                                            ' With Settings.CheckBox15, any existing tag is
                                            ' removed and the empty state is reloaded, so only the
                                            ' values set below end up in the saved tag.
                                            If Settings.CheckBox15.Checked Then
                                                ID3tag.RemoveId3()
                                                ID3tag.GetId3()
                                            Else

                                                ' Only v2.3, v2.4 or a file with no tag is edited
                                                ' directly. Other versions must be removed first.
                                                If (ID3tag.TagVersion <> "2.3" And ID3tag.TagVersion <> "2.4" And ID3tag.TagVersion <> "") Then ' only process 2.3 or 2.4, unless blank, than ADD then

                                                    bContinueID3 = False
                                                    ' If the user declines, bContinueID3 stays False.
                                                    ' The fields below are still assigned in memory, but
                                                    ' SaveId3 is skipped, so that file is left
                                                    ' unchanged.
                                                    If MessageBox.Show("This File has a v" & ID3tag.TagVersion & " tag." & sCR & sLF & "This tag will be removed first.", "Unsupported Tag", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                                                        ID3tag.RemoveId3()
                                                        bContinueID3 = True
                                                        ID3tag.GetId3()
                                                    End If

                                                End If

                                            End If

                                            ' The picture box is visible only when picture work is
                                            ' pending. iImageNum chooses between deleting an
                                            ' existing picture (index 0 or higher) and adding a
                                            ' new one (-1).
                                            If PictureBox1.Visible Then

                                                'delete selected picture
                                                If iImageNum > -1 Then

                                                    ' The delete applies only to rows that are actually
                                                    ' selected. When nothing is selected, the file is
                                                    ' still re-tagged but keeps its picture.
                                                    If DataGridView1.Rows(nCount).Selected Then
                                                        ID3tag.remove_APIC(iImageNum)
                                                    End If


                                                Else
                                                    ' add a new tag
                                                    ID3tag.add_APIC()
                                                    nPictureType = 3
                                                    sPictureDescr = ""
                                                    sPictureMIME = "image/" & sTagImageType

                                                    If bImageFromFile Then
                                                        ' Reads the chosen image file one byte at a time,
                                                        ' turning each byte into one character with Chr. The
                                                        ' picture data is held as a string with one
                                                        ' character per byte.
                                                        fStream = New IO.FileStream(OpenFileDialog2.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                                                        biString = New System.Text.StringBuilder("")
                                                        For indx = 1 To fStream.Length
                                                            biString.Append(Chr(fStream.ReadByte()))
                                                        Next
                                                        fStream.Close()
                                                        sPictureData = biString.ToString()
                                                    Else
                                                        ' Me is required because the local sPictureData
                                                        ' hides the form field that holds an image not
                                                        ' loaded from a file.
                                                        sPictureData = Me.sPictureData
                                                    End If
                                                    ' Writes the new picture at the old count, which is
                                                    ' the position of the slot just added.
                                                    ID3tag.PictureType(nPictureCount) = nPictureType
                                                    ID3tag.PictureDescr(nPictureCount) = sPictureDescr
                                                    ID3tag.PictureMIME(nPictureCount) = sPictureMIME
                                                    ID3tag.PictureData(nPictureCount) = sPictureData
                                                End If
                                            End If

                                            ' A non-empty comment (parsed or from TextBox7) is
                                            ' added with language "eng" and an empty description,
                                            ' and its values are written to comment slot 0.
                                            If sComment <> "" Then
                                                ID3tag.add_COMM()
                                                ID3tag.COMMLanguage(0) = "eng"
                                                ID3tag.COMMDesc(0) = ""
                                                ID3tag.COMM(0) = sComment
                                            End If

                                            'set other tags
                                            If sTitle <> "" Then
                                                ID3tag.TTAG("TIT2") = sTitle
                                            End If
                                            If sArtist <> "" Then
                                                ID3tag.TTAG("TPE1") = sArtist
                                            End If
                                            If sTrack <> "" Then
                                                ID3tag.TTAG("TRCK") = sTrack
                                            End If
                                            If sYear <> "" Then
                                                ID3tag.TTAG("TYER") = sYear
                                            End If
                                            If sAlbum <> "" Then
                                                ID3tag.TTAG("TALB") = sAlbum
                                            End If
                                            If sGenre <> "" Then
                                                ID3tag.TTAG("TCON") = sGenre
                                            End If
                                            ' A length parsed from the name is used first.
                                            ' Otherwise, with Settings.CheckBox16, the length is
                                            ' computed by GetLength.
                                            If sLength <> "" Then
                                                ID3tag.TTAG("TLEN") = sLength
                                            Else
                                                If Settings.CheckBox16.Checked Then
                                                    ID3tag.TTAG("TLEN") = ID3tag.GetLength.ToString
                                                End If
                                            End If

                                            ' Only this call writes to disk. Everything above
                                            ' changes only the in-memory tag.
                                            If bContinueID3 Then
                                                ID3tag.SaveId3()
                                            End If

                                        End If

                                    End If
                                    ' Lets the form repaint the progress bar and cursor, and
                                    ' handle input, during a long run.
                                    Application.DoEvents()

                                Next

                                ' Clears the pending picture after the run, so the same picture is
                                ' not applied again on the next save.
                                ClearTagImageDisplay()

                                ProgressBar1.Visible = False
                                ProgressBar1.Enabled = False
                                Me.Cursor = Cursors.Arrow

                            Else
                                ' Shown when a rename simulation is pending, because tags cannot
                                ' be saved until it is committed or undone.
                                MessageBox.Show(sTagSaveMessage, sTagSaveCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If

                        Else
                            ' sNewTagName holds the first unrecognized tag name found by the
                            ' validation loop.
                            MessageBox.Show(sTagMessage1 & sNewTagName & sTagMessage2, sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                    Else
                        ' Shown when the format has an odd number of % signs.
                        MessageBox.Show(sTagMessage, sTagCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End If


            ElseIf TabControl1.SelectedIndex = 5 Then

                '******************************************
                'Routine to Set the File Date and Time
                '******************************************

                If Settings.CheckBox7.Checked Then
                    ' Counts only the files whose current creation or write time differs from the
                    ' target, plus every file when CheckBox20 (attribute change) is on. The same
                    ' test is applied again in the loop below, so the confirmed count matches the
                    ' work done.
                    nTotalToRename = 0
                    For nCount = 0 To DataGridView1.Rows.Count - 1
                        sOldName = CStr(DataGridView1.Rows(nCount).Cells(2).Value)
                        sNewPath = CStr(DataGridView1.Rows(nCount).Cells(3).Value)
                        dCreationDate1 = IO.File.GetCreationTime(sNewPath & sOldName)
                        dModifyDate1 = IO.File.GetLastWriteTime(sNewPath & sOldName)
                        ' With no simulation pending, every file gets the two picker values.
                        ' Otherwise each row's own dates come from cells 4 and 5.
                        If nSimIndex = 0 Then
                            dCreationDate2 = DateTimePicker2.Value
                            dModifyDate2 = DateTimePicker1.Value
                        Else
                            dCreationDate2 = CDate(DataGridView1.Rows(nCount).Cells(4).Value)
                            dModifyDate2 = CDate(DataGridView1.Rows(nCount).Cells(5).Value)
                        End If
                        If dCreationDate1 <> dCreationDate2 Or dModifyDate1 <> dModifyDate2 Or CheckBox20.Checked Then
                            If nSelectedRows > 0 Then
                                If DataGridView1.Rows(nCount).Selected Then
                                    nTotalToRename = nTotalToRename + 1
                                End If
                            Else
                                nTotalToRename = nTotalToRename + 1
                            End If

                        End If
                    Next
                    If MessageBox.Show(sSaveDateMessage1 & nTotalToRename.ToString & sSaveDateMessage2, sSaveDateCaption1, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Cancel Then
                        bContinue = False
                    Else
                        bContinue = True
                    End If
                End If

                ' bContinue starts True, so the job runs without asking when the confirmation
                ' setting is off.
                If bContinue Then

                    ProgressBar1.Enabled = True
                    ProgressBar1.Visible = True
                    Me.Cursor = Cursors.WaitCursor

                    For nCount = 0 To DataGridView1.Rows.Count - 1
                        ProgressBar1.Value = CInt(100 * (nCount + 1) / DataGridView1.Rows.Count)
                        sOldName = CStr(DataGridView1.Rows(nCount).Cells(2).Value)
                        sNewPath = CStr(DataGridView1.Rows(nCount).Cells(3).Value)
                        dCreationDate1 = IO.File.GetCreationTime(sNewPath & sOldName)
                        dModifyDate1 = IO.File.GetLastWriteTime(sNewPath & sOldName)
                        If nSimIndex = 0 Then
                            dCreationDate2 = DateTimePicker2.Value
                            dModifyDate2 = DateTimePicker1.Value
                        Else
                            dCreationDate2 = CDate(DataGridView1.Rows(nCount).Cells(4).Value)
                            dModifyDate2 = CDate(DataGridView1.Rows(nCount).Cells(5).Value)
                        End If
                        ' With rows selected only they are changed, as the confirmation counts them.
                        If (nSelectedRows = 0 Or DataGridView1.Rows(nCount).Selected) And (dCreationDate1 <> dCreationDate2 Or dModifyDate1 <> dModifyDate2 Or CheckBox20.Checked) Then

                            ' Any I/O failure for one file is caught here, so the loop can go on
                            ' to the next file.
                            Try
                                bReadOnly = False
                                bContinue = True
                                eAttributes = IO.File.GetAttributes(sNewPath & sOldName)
                                ' A read-only file blocks changing its times only when a time
                                ' change was requested. With Settings.CheckBox44 the flag is
                                ' cleared for now. Otherwise the times are skipped, and a warning
                                ' is shown if Settings.CheckBox11 is on.
                                If (eAttributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly And (CheckBox17.Checked Or CheckBox18.Checked) Then
                                    If Settings.CheckBox44.Checked Then
                                        bReadOnly = True
                                        IO.File.SetAttributes(sNewPath & sOldName, eAttributes And Not IO.FileAttributes.ReadOnly)
                                    Else
                                        bContinue = False
                                        If Settings.CheckBox11.Checked = True Then
                                            MessageBox.Show(sReadOnlyProblem1 & sNewPath & sOldName & sReadOnlyProblem2, sReadOnlyCaption1, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        End If
                                    End If
                                End If
                                ' Each requested time is written to the file, and its grid cell is
                                ' updated to the short date and time text.
                                If bContinue Then
                                    If CheckBox17.Checked Then
                                        IO.File.SetLastWriteTime(sNewPath & sOldName, dModifyDate2)
                                        DataGridView1.Rows(nCount).Cells(5).Value = dModifyDate2.ToShortDateString & " " & dModifyDate2.ToShortTimeString
                                    End If
                                    If CheckBox18.Checked Then
                                        IO.File.SetCreationTime(sNewPath & sOldName, dCreationDate2)
                                        DataGridView1.Rows(nCount).Cells(4).Value = dCreationDate2.ToShortDateString & " " & dCreationDate2.ToShortTimeString
                                    End If
                                    ' Puts the read-only flag back after a temporary clear, using
                                    ' the attributes read before the clear.
                                    If bReadOnly Then
                                        IO.File.SetAttributes(sNewPath & sOldName, eAttributes Or IO.FileAttributes.ReadOnly)
                                    End If
                                End If
                                ' Runs even when the times were skipped. The four flags are
                                ' cleared, then set again only where their checkboxes are ticked.
                                ' For example, Hidden|ReadOnly with only CheckBox21 ticked becomes
                                ' ReadOnly.
                                If CheckBox20.Checked Then
                                    eAttributes = eAttributes And Not IO.FileAttributes.Archive 'Archive
                                    eAttributes = eAttributes And Not IO.FileAttributes.System 'System
                                    eAttributes = eAttributes And Not IO.FileAttributes.Hidden 'Hidden
                                    eAttributes = eAttributes And Not IO.FileAttributes.ReadOnly 'ReadOnly
                                    If CheckBox21.Checked Then
                                        eAttributes = eAttributes Or IO.FileAttributes.ReadOnly 'New Value for ReadOnly
                                    End If
                                    If CheckBox22.Checked Then
                                        eAttributes = eAttributes Or IO.FileAttributes.Archive 'New Value for Archive
                                    End If
                                    If CheckBox23.Checked Then
                                        eAttributes = eAttributes Or IO.FileAttributes.Hidden 'New Value for Hidden
                                    End If
                                    If CheckBox30.Checked Then
                                        eAttributes = eAttributes Or IO.FileAttributes.System 'New Value for System
                                    End If
                                    IO.File.SetAttributes(sNewPath & sOldName, eAttributes)
                                End If
                            Catch ex As Exception
                                ' The error prompt appears only when Settings.CheckBox11 is on.
                                ' Otherwise failures are silent.
                                If Settings.CheckBox11.Checked = True Then
                                    If MessageBox.Show(sSaveDateProblem1 & sNewPath & sOldName, sSaveDateCaption1, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                                        ' Pushing the counter to the row count ends the For loop
                                        ' once Next increments it.
                                        nCount = DataGridView1.Rows.Count
                                    End If
                                End If
                            End Try

                        End If
                        Application.DoEvents()
                    Next
                    ' Any pending simulation is discarded once the dates are applied.
                    nSimIndex = 0
                    Reset_Simulate()
                    UndoRenameToolStripMenuItem.Enabled = True

                    ProgressBar1.Visible = False
                    ProgressBar1.Enabled = False
                    Me.Cursor = Cursors.Arrow

                End If

            Else

                '******************************************
                'Routine to Rename the File and Path
                '******************************************

                bRefresh = False

                ' With no simulation pending, this same call simulates first, then goes on to
                ' commit. With one already pending, it skips straight to the commit.
                If nSimIndex = 0 Then

                    ' Sized from the row count, because the on-disk name of each row is kept at
                    ' sSimulate(0, row).
                    ReDim sSimulate(nMax, DataGridView1.Rows.Count)

                    'Disable the UNDO Command
                    UndoRenameToolStripMenuItem.Enabled = False

                    'Renumber routines
                    SetupRenumber()

                    ' Undo stays disabled from here until a commit finishes without error. A
                    ' result of 0 leaves nSimIndex at 0, so the commit step is skipped.
                    nTotalToRename = Simulate_Rename()
                    If nTotalToRename > 0 Then
                        ' Duplicate targets cancel the run, and Undo_Simulate(0) puts the grid
                        ' back before any file is touched.
                        If (CheckDuplicates()) Then
                            MessageBox.Show(sDuplicateMessage, sDuplicateCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            bContinue = False
                            Undo_Simulate(0)
                        Else
                            ' bRefresh records that this call created the simulation, so that a
                            ' later cancel should undo it.
                            nSimIndex += 1
                            bRefresh = True
                        End If
                    End If
                End If

                If nSimIndex > 0 And bContinue Then

                    ' Counts rows whose on-disk name differs from the grid's target name, using
                    ' the same row filter as the commit loop below.
                    If Settings.CheckBox7.Checked Then
                        nTotalToRename = 0
                        'Count the number the "old" Full Name with the "new" full Name.
                        For nCount = 0 To DataGridView1.Rows.Count - 1
                            sOldName = sSimulate(0, nCount) 'use simulated version
                            sOldFullPath = CStr(DataGridView1.Rows(nCount).Cells(2).Value)
                            If sOldName <> sOldFullPath Then
                                If nSelectedRows > 0 Then
                                    If DataGridView1.Rows(nCount).Selected Then
                                        nTotalToRename = nTotalToRename + 1
                                    End If
                                ElseIf Not CheckBox29.Checked Then
                                    nTotalToRename = nTotalToRename + 1
                                End If

                            End If
                        Next
                        ' A cancel undoes the simulation only if this call created it. A
                        ' simulation from an earlier call stays pending.
                        If MessageBox.Show(sRenameMessage1 & nTotalToRename.ToString & sRenameMessage2, sRenameCaption1, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Cancel Then
                            bContinue = False
                            If bRefresh Then
                                Undo_Simulate(0)
                            End If
                        Else
                            bContinue = True
                        End If
                    End If

                    If bContinue Then

                        bError = False
                        ProgressBar1.Enabled = False
                        ProgressBar1.Visible = True
                        Me.Cursor = Cursors.WaitCursor
                        For nCount = 0 To DataGridView1.Rows.Count - 1
                            ProgressBar1.Value = CInt(100 * (nCount + 1) / DataGridView1.Rows.Count)

                            ' sSimulate(0, row) is the file's current name and cell 2 is the
                            ' target name. Both live in the folder from cell 3.
                            sOldName = sSimulate(0, nCount)
                            sOldFullPath = CStr(DataGridView1.Rows(nCount).Cells(2).Value)
                            sNewPath = CStr(DataGridView1.Rows(nCount).Cells(3).Value)

                            If sOldName <> sOldFullPath Then
                                ' Renames a file when nothing is selected and CheckBox29 is off,
                                ' or when some rows are selected and this row is one of them.
                                If (nSelectedRows = 0 And Not CheckBox29.Checked) Or ((nSelectedRows > 0) And (DataGridView1.Rows(nCount).Selected)) Then

                                    Try
                                        ' For a change of letter case only, Settings.CheckBox68
                                        ' sends the rename through an intermediate name with a
                                        ' trailing space. The next rename then starts from that
                                        ' name.
                                        If UCase(sOldName) = UCase(sOldFullPath) Then
                                            If Settings.CheckBox68.Checked Then
                                                Rename(sNewPath & sOldName, sNewPath & sOldName & " ")
                                                sOldName &= " "
                                            End If
                                        End If
                                        Rename(sNewPath & sOldName, sNewPath & sOldFullPath)

                                    Catch ex As Exception
                                        If Settings.CheckBox11.Checked = True Then
                                            If MessageBox.Show(sRenameProblem1 & sNewPath & sOldName, sRenameCaption2, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Cancel Then
                                                ' Ends the loop on cancel. bError is still set, so
                                                ' the simulation stays pending.
                                                nCount = DataGridView1.Rows.Count
                                            End If
                                        End If
                                        ' Any failure keeps nSimIndex and sSimulate unchanged
                                        ' after the loop, so the grid still shows the simulated
                                        ' state.
                                        bError = True
                                    End Try

                                Else

                                    ' Rows left out of the rename have their grid name reset to
                                    ' the on-disk name.
                                    DataGridView1.Rows(nCount).Cells(2).Value = sOldName

                                End If
                            End If
                            Application.DoEvents()
                        Next

                        ProgressBar1.Visible = False
                        ProgressBar1.Enabled = False
                        Me.Cursor = Cursors.Arrow

                        ' Only a run with no errors clears the simulation, removes the change
                        ' markers, and re-enables Undo.
                        If Not bError Then
                            nSimIndex = 0
                            Reset_Simulate()
                            ClearAllStars()
                            UndoRenameToolStripMenuItem.Enabled = True

                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Menu command that sorts by file name.
    ''' </summary>
    Private Sub ByFilenameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ByFilenameToolStripMenuItem.Click
        SortFilenameAscending()
    End Sub

    ''' <summary>
    ''' Sorting is allowed only when no simulation is pending. Reordering rows would break the
    ''' pairing between grid rows and sSimulate, which is by row index.
    ''' </summary>
    Private Sub SortFilenameAscending()

        '******************************************
        'Routine to allow Sort to the Filename in Ascending Order
        '******************************************
        If DataGridView1.Rows.Count > 0 Then
            'set the image sort as ascending
            If nSimIndex = 0 Then
                ' The sort follows Column3, the arrow appears on the header at index 2, and the
                ' arrows on the other five headers are cleared.
                DataGridView1.Sort(Column3, System.ComponentModel.ListSortDirection.Ascending)

                'set the column glyphs to none 
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.Ascending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None

                ' Renumbering is enabled after a sort.
                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    Private Sub ByPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ByPathToolStripMenuItem.Click
        SortPathAscending()
    End Sub

    ''' <summary>
    ''' Same as the file-name sort, but by Column4, with the arrow on the header at index 3.
    ''' </summary>
    Private Sub SortPathAscending()

        '******************************************
        'Routine to allow Sort to the Path in Ascending Order
        '******************************************
        If DataGridView1.Rows.Count > 0 Then
            'set the image sort as ascending
            If nSimIndex = 0 Then
                ' The rows are ordered by path text, ascending.
                DataGridView1.Sort(Column4, System.ComponentModel.ListSortDirection.Ascending)

                'set the column glyphs to none 
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.Ascending
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None

                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    Private Sub ByIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ByIndexToolStripMenuItem.Click
        SortIndexAscending()
    End Sub

    ''' <summary>
    ''' Same as the file-name sort, but by Column1, with the arrow on the header at index 0.
    ''' </summary>
    Private Sub SortIndexAscending()

        '******************************************
        'Routine to allow Sort to the Index in Ascending Order
        '******************************************
        If DataGridView1.Rows.Count > 0 Then
            'set the image sort as ascending
            If nSimIndex = 0 Then
                ' Puts the rows back in ascending index order.
                DataGridView1.Sort(Column1, System.ComponentModel.ListSortDirection.Ascending)

                'set the column glyphs to none 
                DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.Ascending
                DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
                DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None

                RenumberListToolStripMenuItem1.Enabled = True
            Else
                MessageBox.Show(sSortMessage, sSortCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Menu command that sorts by date.
    ''' </summary>
    Private Sub ByDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ByDateToolStripMenuItem.Click
        SortDateAscending()
    End Sub

End Class
