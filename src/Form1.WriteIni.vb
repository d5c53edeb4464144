Imports System
Imports System.IO
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Text.Encoding
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Function WriteIni() As Boolean
        Dim myStreamWriter As StreamWriter, k As Integer
        Dim sLine As String, sFolder As String = "", ea(2) As String
        Dim sLocal As String = Environment.GetEnvironmentVariable("LOCALAPPDATA")
        WriteIni = False
        k = 0
        ' With a custom folder chosen nothing is written here and WriteIni stays False unless set
        ' elsewhere, so callers cannot treat False as a write error alone.
        If Not Settings.RadioButton3.Checked Then 'user customised ini folder
            Try
                If Settings.RadioButton1.Checked = True Then 'as app data folder for this user
                    sFolder = sLocal & "\FFR Plus\"
                    If Not My.Computer.FileSystem.DirectoryExists(sLocal & "\FFR Plus\") Then 'folder does not exist - so let's create it
                        Call My.Computer.FileSystem.CreateDirectory(sLocal & "\FFR Plus\")
                    End If
                ElseIf Settings.RadioButton2.Checked Then
                    sFolder = sAppPath 'as main app folder
                Else 'should not be possible to get here but just in case let's allow Application Path as default 
                    sFolder = sAppPath
                End If
                ' sFolder is joined directly to the file name, so it must end with a path
                ' separator. The local path above adds one, and sAppPath must already have one.
                ' The file is overwritten, not appended to.
                myStreamWriter = New StreamWriter(sFolder & sIniFileName)
                myStreamWriter.WriteLine("[settings]")
                myStreamWriter.WriteLine("HelpMode=" & bHtmlHelpMode.ToString)
                ' CheckState.ToString writes "Checked", "Unchecked" or "Indeterminate", not
                ' True/False. The key names and these value words make up the file's format.
                myStreamWriter.WriteLine("SaveWindowSize=" & Settings.CheckBox18.CheckState.ToString)
                myStreamWriter.WriteLine("WindowWidth=" & Width.ToString)
                myStreamWriter.WriteLine("WindowHeight=" & Height.ToString)
                myStreamWriter.WriteLine("SaveRowHeight=" & Settings.CheckBox19.CheckState.ToString)
                myStreamWriter.WriteLine("RowHeight=" & nRowHeight.ToString)
                myStreamWriter.WriteLine("LineShade=" & Settings.CheckBox9.CheckState.ToString)
                myStreamWriter.WriteLine("AllSubFolders=" & Settings.CheckBox10.CheckState.ToString)
                myStreamWriter.WriteLine("CountChanges=" & Settings.CheckBox1.CheckState.ToString)
                myStreamWriter.WriteLine("CountFiles=" & Settings.CheckBox2.CheckState.ToString)
                myStreamWriter.WriteLine("WarnMaxSimulate=" & Settings.CheckBox3.CheckState.ToString)
                myStreamWriter.WriteLine("DeleteOldIni=" & Settings.CheckBox4.CheckState.ToString)
                myStreamWriter.WriteLine("AppendSpace=" & Settings.CheckBox5.CheckState.ToString)
                myStreamWriter.WriteLine("AppendToday=" & Settings.CheckBox8.CheckState.ToString)
                myStreamWriter.WriteLine("WarnRegExProblem=" & Settings.CheckBox6.CheckState.ToString)
                myStreamWriter.WriteLine("WarnBeforeRename=" & Settings.CheckBox7.CheckState.ToString)
                myStreamWriter.WriteLine("WarnRenameProblem=" & Settings.CheckBox11.CheckState.ToString)
                myStreamWriter.WriteLine("EnableFilenameEdit=" & Settings.CheckBox12.CheckState.ToString)
                myStreamWriter.WriteLine("EnableFilenameSelect=" & Settings.CheckBox60.CheckState.ToString)
                myStreamWriter.WriteLine("WindowsFileSave=" & Settings.CheckBox68.CheckState.ToString)
                myStreamWriter.WriteLine("EnableDragDropFilesInFolder=" & Settings.CheckBox61.CheckState.ToString)
                myStreamWriter.WriteLine("EnableTagEdit=" & Settings.CheckBox13.CheckState.ToString)
                myStreamWriter.WriteLine("SaveOldMP3=" & Settings.CheckBox14.CheckState.ToString)
                myStreamWriter.WriteLine("RemovePrevTag=" & Settings.CheckBox15.CheckState.ToString)
                myStreamWriter.WriteLine("SaveMP3Length=" & Settings.CheckBox16.CheckState.ToString)
                myStreamWriter.WriteLine("LengthFromTag=" & Settings.CheckBox17.CheckState.ToString)
                myStreamWriter.WriteLine("SaveApostrophes=" & Settings.CheckBox39.CheckState.ToString)
                myStreamWriter.WriteLine("ShowRowMoveControls=" & Settings.CheckBox55.CheckState.ToString)
                myStreamWriter.WriteLine("ShowRowHeightControls=" & Settings.CheckBox40.CheckState.ToString)
                myStreamWriter.WriteLine("ShowRenumberButton=" & Settings.CheckBox41.CheckState.ToString)
                myStreamWriter.WriteLine("ShowFontSizeButtons=" & Settings.CheckBox66.CheckState.ToString)
                myStreamWriter.WriteLine("FontSize=" & Current_FontSize.ToString)
                myStreamWriter.WriteLine("24hrFormat=" & Settings.CheckBox67.CheckState.ToString)
                myStreamWriter.WriteLine("SaveTemplates=" & Settings.CheckBox42.CheckState.ToString)
                myStreamWriter.WriteLine("DisableToolTips=" & Settings.CheckBox43.CheckState.ToString)
                myStreamWriter.WriteLine("HideIcons=" & Settings.CheckBox65.CheckState.ToString)
                myStreamWriter.WriteLine("ForceDateChange=" & Settings.CheckBox44.CheckState.ToString)
                myStreamWriter.WriteLine("DisableAttributes=" & Settings.CheckBox45.CheckState.ToString)
                myStreamWriter.WriteLine("SaveWordCase=" & Settings.CheckBox59.CheckState.ToString)
                myStreamWriter.WriteLine("SaveSelectiveCase=" & Settings.CheckBox46.CheckState.ToString)
                myStreamWriter.WriteLine("WarnDeleteApostrophe=" & Settings.CheckBox47.CheckState.ToString)
                myStreamWriter.WriteLine("WarnDeleteTemplate=" & Settings.CheckBox48.CheckState.ToString)
                myStreamWriter.WriteLine("WarnDeleteWordCase=" & Settings.CheckBox58.CheckState.ToString)
                myStreamWriter.WriteLine("WarnDeleteSelectiveCase=" & Settings.CheckBox49.CheckState.ToString)
                myStreamWriter.WriteLine("WarnDeleteCamelCase=" & Settings.CheckBox50.CheckState.ToString)
                myStreamWriter.WriteLine("SaveCamelCase=" & Settings.CheckBox51.CheckState.ToString)
                myStreamWriter.WriteLine("WarnDeleteUnicode=" & Settings.CheckBox62.CheckState.ToString)
                myStreamWriter.WriteLine("SaveUnicode=" & Settings.CheckBox63.CheckState.ToString)
                myStreamWriter.WriteLine("UnicodeURL=" & Settings.TextBox23.Text)
                myStreamWriter.WriteLine("UnicodeLocalFile=" & Settings.CheckBox64.CheckState.ToString)
                myStreamWriter.WriteLine("DefaultDate=" & Settings.CheckBox54.CheckState.ToString)
                myStreamWriter.WriteLine("DefaultDay=" & Settings.NumericUpDown3.Value.ToString)
                myStreamWriter.WriteLine("DefaultMonth=" & Settings.NumericUpDown4.Value.ToString)
                myStreamWriter.WriteLine("DefaultYear=" & Settings.NumericUpDown5.Value.ToString)
                myStreamWriter.WriteLine("ButtonRepeat=" & Settings.CheckBox56.CheckState.ToString)
                myStreamWriter.WriteLine("ButtonRate=" & Settings.NumericUpDown6.Value.ToString)
                myStreamWriter.WriteLine("ButtonDelay=" & Settings.NumericUpDown7.Value.ToString)
                If Settings.RadioButton4.Checked = True Then
                    myStreamWriter.WriteLine("DisplayRowsSetting=First")
                ElseIf Settings.RadioButton5.Checked = True Then
                    myStreamWriter.WriteLine("DisplayRowsSetting=Middle")
                ElseIf Settings.RadioButton6.Checked = True Then
                    myStreamWriter.WriteLine("DisplayRowsSetting=Last")
                Else
                    myStreamWriter.WriteLine("DisplayRowsSetting=Nothing")
                End If
                myStreamWriter.WriteLine("Separator=" & Settings.TextBox9.Text)
                myStreamWriter.WriteLine("Whitespace=" & Settings.TextBox17.Text)
                myStreamWriter.WriteLine("DateSeparator=" & Settings.TextBox18.Text)
                myStreamWriter.WriteLine("EnableDateSeparator=" & Settings.CheckBox57.CheckState.ToString)
                myStreamWriter.WriteLine("NumSimLevels=" & Settings.NumericUpDown1.Value.ToString)
                myStreamWriter.WriteLine("SaveTitle=" & SaveOptions.TextBox1.Text)
                myStreamWriter.WriteLine("IncludeTitle=" & SaveOptions.CheckBox1.CheckState.ToString)
                myStreamWriter.WriteLine("IncludeHeaders=" & SaveOptions.CheckBox2.CheckState.ToString)
                myStreamWriter.WriteLine("IncludeLineNumbers=" & SaveOptions.CheckBox3.CheckState.ToString)
                myStreamWriter.WriteLine("IncludePath=" & SaveOptions.CheckBox4.CheckState.ToString)
                myStreamWriter.WriteLine("IncludeExt=" & SaveOptions.CheckBox5.CheckState.ToString)
                myStreamWriter.WriteLine("SeparateExt=" & SaveOptions.CheckBox6.CheckState.ToString)
                myStreamWriter.WriteLine("HtmlFragment=" & SaveOptions.CheckBox7.CheckState.ToString)
                myStreamWriter.WriteLine("IncludeLength=" & SaveOptions.CheckBox8.CheckState.ToString)
                myStreamWriter.WriteLine("StripTrackNo=" & SaveOptions.CheckBox9.CheckState.ToString)
                myStreamWriter.WriteLine("AddLeadingZeros=" & SaveOptions.CheckBox10.CheckState.ToString)
                ' True means landscape, matching how PageOptions stores PageSettings.Landscape.
                If bPageOrientation = True Then
                    myStreamWriter.WriteLine("PageOrientation=Landscape")
                Else
                    myStreamWriter.WriteLine("PageOrientation=Portrait")
                End If
                myStreamWriter.WriteLine("PageLeftMargin=" & nLeftMargin.ToString)
                myStreamWriter.WriteLine("PageRightMargin=" & nRightMargin.ToString)
                myStreamWriter.WriteLine("PageTopMargin=" & nTopMargin.ToString)
                myStreamWriter.WriteLine("PageBottomMargin=" & nBottomMargin.ToString)
                ' If none of the three format buttons is checked, no SaveFormat line is written at
                ' all.
                If SaveOptions.RadioButton1.Checked = True Then
                    myStreamWriter.WriteLine("SaveFormat=text")
                ElseIf SaveOptions.RadioButton2.Checked = True Then
                    myStreamWriter.WriteLine("SaveFormat=csv")
                ElseIf SaveOptions.RadioButton3.Checked = True Then
                    myStreamWriter.WriteLine("SaveFormat=html")
                End If
                myStreamWriter.WriteLine("Delimiter=" & SaveOptions.TextBox2.Text)
                For k = 0 To 2
                    ' Keys are "CheckBox" plus the group number plus a two-digit index, e.g. k=1
                    ' with index 4 gives "CheckBox205". bCheckBox must be at least 3 by 10.
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "01=" & bCheckBox(k, 0).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "02=" & bCheckBox(k, 1).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "03=" & bCheckBox(k, 2).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "04=" & bCheckBox(k, 3).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "05=" & bCheckBox(k, 4).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "06=" & bCheckBox(k, 5).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "07=" & bCheckBox(k, 6).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "08=" & bCheckBox(k, 7).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "09=" & bCheckBox(k, 8).ToString)
                    myStreamWriter.WriteLine("CheckBox" & (k + 1).ToString & "10=" & bCheckBox(k, 9).ToString)
                Next
                For k = 0 To 2 'now save other options
                    ' Same scheme as above, giving RadioButton101 to RadioButton303, so
                    ' bRadioButton must be at least 3 by 3.
                    myStreamWriter.WriteLine("RadioButton" & (k + 1).ToString & "01=" & bRadioButton(k, 0).ToString)
                    myStreamWriter.WriteLine("RadioButton" & (k + 1).ToString & "02=" & bRadioButton(k, 1).ToString)
                    myStreamWriter.WriteLine("RadioButton" & (k + 1).ToString & "03=" & bRadioButton(k, 2).ToString)
                Next
                myStreamWriter.WriteLine("Title01=" & sTitle(0))
                myStreamWriter.WriteLine("Delim01=" & sDelim(0))
                myStreamWriter.WriteLine("Title02=" & sTitle(1))
                myStreamWriter.WriteLine("Delim02=" & sDelim(1))
                myStreamWriter.WriteLine("Title03=" & sTitle(2))
                myStreamWriter.WriteLine("Delim03=" & sDelim(2))
                ' The blank line separates the single settings from the list sections that follow.
                myStreamWriter.WriteLine("") 'add an empty line before saving arrays - for easier reading
                ' The apostrophe list is written only while it is to be kept in saved settings.
                If Settings.CheckBox39.Checked = True Then 'only want to save these if Apostrophe List saving selected
                    myStreamWriter.WriteLine("[apostrophes]")
                    For k = 0 To sArray.Length - 1
                        myStreamWriter.WriteLine(sArray(k))
                    Next k
                End If
                ' The five template sections are written as parallel lists in a fixed order, so
                ' entry k in each section belongs to the same template.
                If Settings.CheckBox42.Checked = True Then 'only want to save templates if saving is enabled
                    myStreamWriter.WriteLine("[templates1]") 'save Templates
                    For k = 0 To sRegExSearchArray.Length - 1
                        myStreamWriter.WriteLine(sRegExSearchArray(k))
                    Next k
                    myStreamWriter.WriteLine("[templates2]") 'save Descriptions
                    For k = 0 To sRegExReplaceArray.Length - 1
                        myStreamWriter.WriteLine(sRegExReplaceArray(k))
                    Next k
                    myStreamWriter.WriteLine("[templates3]") 'save examples
                    For k = 0 To sDateArray.Length - 1
                        myStreamWriter.WriteLine(sDateArray(k))
                    Next k
                    myStreamWriter.WriteLine("[templates4]") 'save Tag txt 
                    For k = 0 To sTagArray.Length - 1
                        myStreamWriter.WriteLine(sTagArray(k))
                    Next k
                    myStreamWriter.WriteLine("[templates5]") 'save Reformat txt 
                    For k = 0 To sReformatArray.Length - 1
                        myStreamWriter.WriteLine(sReformatArray(k))
                    Next k
                End If
                If Settings.CheckBox59.Checked = True Then 'only want to save these if Word Case editing saved
                    myStreamWriter.WriteLine("[wordcase]")
                    For k = 0 To sWordCaseArray.Length - 1
                        myStreamWriter.WriteLine(sWordCaseArray(k))
                    Next k
                End If
                If Settings.CheckBox46.Checked = True Then 'only want to save these if selective case editing saved
                    myStreamWriter.WriteLine("[casewords]")
                    For k = 0 To sCaseArray.Length - 1
                        myStreamWriter.WriteLine(sCaseArray(k))
                    Next k
                End If
                If Settings.CheckBox51.Checked = True Then 'only want to save these if camel char editing saved
                    myStreamWriter.WriteLine("[camelchars]")
                    For k = 0 To sCamelArray.Length - 1
                        myStreamWriter.WriteLine(sCamelArray(k))
                    Next k
                End If
                If Settings.CheckBox53.Checked = True Then
                    myStreamWriter.WriteLine("[substlist]")
                    For k = 0 To sSubstArray.Length - 1
                        myStreamWriter.WriteLine(sSubstArray(k))
                    Next k
                End If
                If Settings.CheckBox63.Checked = True Then 'only want to save if Unicode editing saved
                    myStreamWriter.WriteLine("[unicodelist]")
                    For k = 0 To sUnicodeArray.Length - 1
                        ' Empty entries are skipped here, unlike the other lists, which are
                        ' written whole, including blank entries.
                        If sUnicodeArray(k) <> "" Then
                            ea = Split(sUnicodeArray(k), "|") 'split to stringarray with Unicode|replacement entries
                            ' Only the first character, or surrogate pair, of the left part is
                            ' kept, stored as its hex code point, so "é|e" is written as "E9|e".
                            ' Every non-empty entry needs a "|", otherwise ea(1) throws and the
                            ' save ends in the Catch below.
                            sLine = Settings.CodePointHex(ea(0)) & "|" & ea(1) 'need to first convert Unicode to Hexadecimal
                            myStreamWriter.WriteLine(sLine)
                        End If
                    Next k
                End If
                myStreamWriter.Close()
                WriteIni = True
            Catch err As Exception
                MessageBox.Show(sNoSaveSettingsMessage, sProblemCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                WriteIni = False
            End Try
        End If
        ' This runs whether or not the save above succeeded or even ran. A failure here also makes
        ' WriteIni return False, even after a good save.
        If Settings.CheckBox4.Checked = True Then 'want to try and delete old ini files
            Try
                ' With a custom folder (RadioButton3) sFolder is still "", so both old locations
                ' below are cleared. With the app folder chosen, the per-user folder is removed.
                ' With the per-user folder chosen, it is kept.
                If sFolder <> sLocal & "\FFR Plus\" Or Settings.RadioButton3.Checked Then 'see if the new setting has changed and is different to previous one - not want to delete new ini files if custom folder is same as main folder
                    If My.Computer.FileSystem.FileExists(sLocal & "\FFR Plus\" & sIniFileName) = True Then
                        My.Computer.FileSystem.DeleteFile(sLocal & "\FFR Plus\" & sIniFileName)
                    End If
                    If My.Computer.FileSystem.DirectoryExists(sLocal & "\FFR Plus\") Then
                        ' This removes the whole per-user folder and everything in it, not just
                        ' the settings file. Any other file kept there is lost.
                        My.Computer.FileSystem.DeleteDirectory(sLocal & "\FFR Plus\", FileIO.DeleteDirectoryOption.DeleteAllContents) 'delete directory and all contents.
                    End If
                End If
                ' The settings file in the program folder survives only when it is the one just
                ' saved: sFolder is sAppPath and no custom folder is chosen.
                If sFolder <> sAppPath Or Settings.RadioButton3.Checked Then 'see if the new setting has changed and is different to previous one - not want to delete new ini files if custom folder is same as main folder
                    If My.Computer.FileSystem.FileExists(sAppPath & sIniFileName) = True Then
                        My.Computer.FileSystem.DeleteFile(sAppPath & sIniFileName)
                    End If
                End If
            Catch err As Exception
                MessageBox.Show(sNoRemoveSettings, sProblemCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
                WriteIni = False
            End Try
        End If
    End Function

    ''' <summary>
    ''' The return of WriteIni is ignored, so the app exits even if the settings could not be saved.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Exit goes ahead only when no preview is pending or the user answers Yes.
        If CloseFFRplus() Then 'see if simulated files pending rename
            Call WriteIni() 'call sub to write ini file
            Application.Exit()
        End If
    End Sub

    Private Function CloseFFRplus()
        Dim r As Boolean = False
        ' A zero nSimIndex is taken to mean no simulated renames are waiting.
        If nSimIndex = 0 Then 'no simulated data pending
            r = True
        ElseIf MessageBox.Show(sSimExitMessage, sSimPendingCaption, _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            r = True
        End If
        Return r
    End Function

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Call Clear_Selections()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        'will clear the Templates section
        TextBox3.Text = ""
        NumericUpDown3.Value = 0
        NumericUpDown4.Value = 1
        TextBox11.Text = ""
        CheckBox12.Checked = False
        CheckBox13.Checked = False
        CheckBox14.Checked = False
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        'will clear the  text replacement section
        TextBox1.Text = ""
        TextBox2.Text = ""
        CheckBox1.Checked = False 'reset case checkbox to off
        CheckBox4.Checked = False 'reset Left side only checkbox to off
        CheckBox5.Checked = False 'reset right side Only checkbox to off
        CheckBox24.Checked = False 'reset whole word only checkbox to off
        CheckBox25.Checked = False 'reset word start checkbox to off
        CheckBox27.Checked = False 'reset word end checkbox to off
        CheckBox31.Checked = False 'reset case sensitive checkbox to off
        CheckBox35.Checked = False 'reset replace all checkbox to off
    End Sub
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        'will clear the  text replacement section
        TextBox4.Text = ""
        NumericUpDown1.Value = 1
        CheckBox3.Checked = False
        NumericUpDown2.Value = 0
        NumericUpDown5.Value = 1
        NumericUpDown6.Value = 1
        CheckBox7.Checked = False
        CheckBox28.Checked = False
        ComboBox1.Text = ""
        CheckBox11.Checked = False
        ' The button text, its tooltip and nInc are reset together so the button shows the state
        ' nInc holds.
        Button37.Text = ChrW(61569)
        ToolTip1.SetToolTip(Button37, "Increment numbers")
        nInc = 0 'reset increment to default state
    End Sub

    Private Sub ManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualToolStripMenuItem.Click
        bHelpShowing = True
        Help.Show()
    End Sub

    Private Sub ClearSelectionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearSelectionsToolStripMenuItem.Click
        Call Clear_Selections()
    End Sub

    Private Sub Clear_Selections()
        DataGridView1.ClearSelection() 'unselect all rows
        ' When the label counts selected rows, clearing the selection makes that count zero.
        If CheckBox29.Checked Then 'show selected totals
            Label23.Text = "0"
        Else 'show total files in grid
            Label23.Text = DataGridView1.Rows.Count.ToString
        End If
    End Sub

    'converts a simple file expression into a valid regular expression for use with matching filenames
    Public Function WildcardToRegex(ByVal pattern As String)
        Dim newpattern As String
        ' Escape all backslashes and periods, e.g.
        ' ".exe" becomes "\.exe", @"c:\test" is unchanged
        ' '\' must be escaped before escaping any other characters
        newpattern = Regex.Escape(pattern)
        ' Replace "*" with ".*"
        ' backslashes are escaped above, meaning we need to check
        ' for "\*", not "*"
        newpattern = Replace(newpattern, "\*", "(.*)")
        ' Must run after Regex.Escape, because only the escaped forms "\*" and "\?" are replaced.
        newpattern = Replace(newpattern, "\?", "(.?)")
        Return newpattern
    End Function

    Private Sub CopySelectedFilenameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopySelectedFilenameToolStripMenuItem.Click
        ' Needs a current row. With an empty grid CurrentRow is Nothing and nothing is copied.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        My.Computer.Clipboard.SetText(DataGridView1.CurrentRow.Cells(2).Value) 'copy selected filename to clipboard
    End Sub

    Private Sub UndoRenameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UndoRenameToolStripMenuItem.Click
        Dim sOldName As String, n As Integer, sNewName As String, sPath As String

        For n = 0 To DataGridView1.Rows.Count - 1
            ' The current name must be read before the cell is overwritten with the old one on the
            ' next lines.
            sNewName = DataGridView1.Rows(n).Cells(2).Value
            ' sSimulate(0, n) holds the pre-rename name of row n, so its second dimension must
            ' cover every grid row.
            sOldName = sSimulate(0, n)
            DataGridView1.Rows(n).Cells(2).Value = sSimulate(0, n) 'load cell with old name
            sPath = DataGridView1.Rows(n).Cells(3).Value
            ' The path cell is joined straight to the name, so it must end with a separator. Only
            ' rows whose name changed are renamed back.
            If sNewName <> sOldName Then FileSystem.Rename(sPath & sNewName, sPath & sOldName) 'renames the actual file
        Next

        ' Disabled so the same undo cannot be applied twice to names that are already restored.
        UndoRenameToolStripMenuItem.Enabled = False
    End Sub

    Private Sub ToolTip1_Popup(sender As Object, e As PopupEventArgs) Handles ToolTip1.Popup
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        bHelpShowing = True
        Help.Show()
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        ' The two options exclude each other. Unchecking the other box fires its handler, which
        ' does nothing when unchecked, so there is no loop.
        If CheckBox6.Checked Then
            CheckBox26.Checked = False
        End If
    End Sub

    Private Sub CheckBox26_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox26.CheckedChanged
        If CheckBox26.Checked Then
            CheckBox6.Checked = False
        End If
    End Sub

    Private Sub PreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviewToolStripMenuItem.Click
        Dim PreviewDlg As New PrintPreviewDialog 'initialise a preview dialog window
        ' The preview draws through PrintDocument1, so it shows the same pages the print command
        ' would send.
        PreviewDlg.Document = PrintDocument1 'need to set the printer that the preview dialog will communicate with using console options to setup etc
        PrintDocument1.PrintController = New StandardPrintController
        PreviewDlg.ShowDialog()
    End Sub

    Private Sub PrintToPrinterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToPrinterToolStripMenuItem.Click
        Dim Result As DialogResult
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True
        PrintDialog1.Document = PrintDocument1
        PrintDocument1.PrintController = New StandardPrintController
        Result = PrintDialog1.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            ' If the file dialog is cancelled, printing still goes ahead with the printer settings
            ' already in PrintDocument1.
            If PrintDialog1.PrinterSettings.PrintToFile Then 'post 5.4.4 update use new controls.
                SaveFileDialog1.Title = My.Resources.Print_Filter_text
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    PrintDocument1.PrinterSettings.PrintFileName = SaveFileDialog1.FileName
                    PrintDocument1.PrinterSettings.PrintToFile = True
                End If
            End If
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PageOptions()
        'will show the pages setup dialog for user editing
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.AllowOrientation = True
        PageSetupDialog1.AllowPrinter = True
        PageSetupDialog1.PageSettings.Margins.Left = (nLeftMargin * 2.54) 'adjust inches to cm
        PageSetupDialog1.PageSettings.Margins.Right = (nRightMargin * 2.54) 'adjust inches to cm
        PageSetupDialog1.PageSettings.Margins.Top = (nTopMargin * 2.54) 'adjust inches to cm
        PageSetupDialog1.PageSettings.Margins.Bottom = (nBottomMargin * 2.54) 'adjust inches to cm
        PageSetupDialog1.PageSettings.Landscape = bPageOrientation
        ' The dialog result is not checked, so the margin and orientation values are read back
        ' even when the user cancels.
        PageSetupDialog1.ShowDialog()
        nLeftMargin = Int(PageSetupDialog1.PageSettings.Margins.Left) 'save margin setting in centimetres as a whole number 
        nRightMargin = Int(PageSetupDialog1.PageSettings.Margins.Right) 'save margin setting in centimetres as a whole number 
        nTopMargin = Int(PageSetupDialog1.PageSettings.Margins.Top) 'save margin setting in centimetres as a whole number 
        nBottomMargin = Int(PageSetupDialog1.PageSettings.Margins.Bottom)
        bPageOrientation = PageSetupDialog1.PageSettings.Landscape
    End Sub

End Class
