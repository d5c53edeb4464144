Imports WindowsApplication1.My

Public Class RenameTests
    Private Function Names(ByVal oForm As Form1) As String()
        ' Column 2 of each row holds the shown file name; other tests read column 0 as the number,
        ' 3 as the folder and 5 as a date.
        Return oForm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Simulates on the given tab, checks the names shown, renames and checks them on disk.
    ''' </summary>
    Private Sub SimulateAndRename(ByVal oForm As Form1, ByVal sFolder As String, ByVal ParamArray sExpected() As String)
        ' Button3 is expected to change only the grid names and Button5 to rename the files, so
        ' the names are compared between the two clicks.
        oForm.Button3.PerformClick()
        Assert.Equal(sExpected, Names(oForm))
        oForm.Button5.PerformClick()
        For Each sName As String In sExpected
            ' Each name is passed as the assertion message, so a failure says which file is
            ' missing.
            Assert.True(File.Exists(sFolder & sName), sName)
        Next
    End Sub

    <Fact>
    Public Sub ReplaceRenamesAndUndoRenameBringsTheNamesBack()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a_1.txt", "b.txt")
                   oForm.TextBox1.Text = "_"
                   oForm.TextBox2.Text = "-"
                   ' Replacing _ with - turns a_1.txt into a-1.txt, while b.txt has no underscore
                   ' and keeps its name.
                   SimulateAndRename(oForm, sFolder, "a-1.txt", "b.txt")
                   ' Undo is expected to bring back both original names on disk, the unchanged
                   ' b.txt included.
                   oForm.UndoRenameToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(sFolder & "a_1.txt"))
                   Assert.True(File.Exists(sFolder & "b.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RemoveRenames()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "axb.txt")
                   ' On tab 1, removing x from axb.txt is expected to give ab.txt.
                   oForm.TabControl1.SelectedIndex = 1
                   oForm.TextBox3.Text = "x"
                   SimulateAndRename(oForm, sFolder, "ab.txt")
               End Sub)
    End Sub

    <Fact>
    Public Sub InsertRenames()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt")
                   oForm.TabControl1.SelectedIndex = 2
                   oForm.TextBox4.Text = "new "
                   ' Position 1 puts the text before the first character, so "new " lands in front
                   ' of a to give "new a.txt".
                   oForm.NumericUpDown1.Value = 1
                   SimulateAndRename(oForm, sFolder, "new a.txt")
               End Sub)
    End Sub

    <Fact>
    Public Sub CaseRenamesAndUndoSimulateTakesItBack()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "song.txt")
                   oForm.TabControl1.SelectedIndex = 3
                   oForm.RadioButton1.Checked = True
                   ' RadioButton1 upper-cases the base name only; Button4 then takes that preview
                   ' back before the test previews again and renames.
                   oForm.Button3.PerformClick()
                   Assert.Equal({"SONG.txt"}, Names(oForm))
                   oForm.Button4.PerformClick()
                   Assert.Equal({"song.txt"}, Names(oForm))
                   SimulateAndRename(oForm, sFolder, "SONG.txt")
               End Sub)
    End Sub

    <Fact>
    Public Sub ListTabRenamesFromTheList()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt", "b.txt")
                   oForm.TabControl1.SelectedIndex = 6
                   ' Each line of the List form's text box gives one new base name, and the
                   ' extensions of a.txt and b.txt are kept.
                   MyProject.Forms.List.TextBox1.Text = "one" & vbCrLf & "two"
                   SimulateAndRename(oForm, sFolder, "one.txt", "two.txt")
               End Sub)
    End Sub

    <Fact>
    Public Sub ListFromAFileKeepsTheNamesPastItsLastLine()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' The list file has a single name, so only the first row is renamed, and the
                   ' rows past its last line keep their names.
                   File.WriteAllText(sFolder & "list.txt", "Solo" & vbCrLf)
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt", "b.txt", "c.txt")
                   oForm.TabControl1.SelectedIndex = 6
                   ' The file is chosen before Button40 is clicked, so that click loads it into
                   ' the list.
                   Dialogs.ChooseFile(sFolder & "list.txt")
                   oForm.Button40.PerformClick()
                   SimulateAndRename(oForm, sFolder, "Solo.txt", "b.txt", "c.txt")
               End Sub)
    End Sub

    <Fact>
    Public Sub SortsByNameAndRenumbers()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "c.txt", "a.txt", "b.txt")
                   oForm.ByFilenameToolStripMenuItem.PerformClick()
                   Assert.Equal({"a.txt", "b.txt", "c.txt"}, Names(oForm))
                   ' After sorting, renumbering is expected to write 1, 2 and 3 into column 0 in
                   ' the new row order.
                   oForm.RenumberListToolStripMenuItem1.PerformClick()
                   Assert.Equal({1, 2, 3}, oForm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(0).Value)))
               End Sub)
    End Sub

    <Fact>
    Public Sub FilesFromAFolderGetTheirOwnDates()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Directory.CreateDirectory(sFolder & "sub")
                   File.WriteAllText(sFolder & "sub\a.txt", "")
                   File.SetLastWriteTime(sFolder & "sub\a.txt", New DateTime(2020, 3, 4, 5, 6, 0))
                   ' With this setting, starting with a folder is expected to list the file inside
                   ' it, with that file's own write time in column 5, day first.
                   Ui.WriteSettings(sFolder, "EnableDragDropFilesInFolder=Checked")
                   Dim oForm As Form1 = Ui.StartForm1(sFolder & "sub")
                   Assert.Equal({"a.txt"}, Names(oForm))
                   Assert.StartsWith("04/03/2020", CStr(oForm.DataGridView1.Rows(0).Cells(5).Value))
               End Sub)
    End Sub

    ''' <summary>
    ''' Starts Form1 with one file, lets the job set up the tab, simulates and returns the names shown.
    ''' </summary>
    Private Function Simulated(ByVal sName As String, ByVal job As Action(Of Form1)) As String()
        ' The lambda cannot return a value, so it stores the names in this outer variable.
        Dim sNames() As String = Nothing
        Ui.Run(Sub()
                   ' Each call makes a new folder and form, so the job always starts from a single
                   ' row named sName.
                   Dim oForm As Form1 = Ui.StartWithFiles(Ui.NewFolder(), sName)
                   job(oForm)
                   oForm.Button3.PerformClick()
                   sNames = Names(oForm)
               End Sub)
        Return sNames
    End Function

    <Fact>
    Public Sub RegExKeepsTheExtensionOnceAndSplitsCamelCase()
        ' Searching for a and replacing it with a must leave a.txt as it is, with the extension
        ' appearing once, not twice.
        Assert.Equal({"a.txt"}, Simulated("a.txt", Sub(oForm)
                                                      oForm.CheckBox4.Checked = True
                                                      oForm.ComboBox5.Text = "a"
                                                      oForm.ComboBox6.Text = "a"
                                                  End Sub))
        ' The third default search and replace pair, which needs case to count.
        Assert.Equal({"my_File.txt"}, Simulated("myFile.txt", Sub(oForm)
                                                                 oForm.CheckBox4.Checked = True
                                                                 ' With CheckBox2 cleared, this pair is expected to
                                                                 ' split myFile at the capital letter into my_File.
                                                                 oForm.CheckBox2.Checked = False
                                                                 ' Items(2) is read from the combo boxes themselves,
                                                                 ' so the test follows whatever their third default
                                                                 ' entry is.
                                                                 oForm.ComboBox5.Text = CStr(oForm.ComboBox5.Items(2))
                                                                 oForm.ComboBox6.Text = CStr(oForm.ComboBox6.Items(2))
                                                             End Sub))
    End Sub

    <Fact>
    Public Sub NumberInsertPutsTheSpaceBeforeTheZeros()
        ' In alpha.txt, position 2 and three digits put 001 after "al", with a space on each side
        ' of the number, giving "al 001 pha.txt".
        Assert.Equal({"al 001 pha.txt"}, Simulated("alpha.txt", Sub(oForm)
                                                                   oForm.TabControl1.SelectedIndex = 2
                                                                   oForm.CheckBox3.Checked = True
                                                                   oForm.NumericUpDown2.Value = 2
                                                                   oForm.NumericUpDown6.Value = 3
                                                               End Sub))
    End Sub

    ''' <summary>
    ''' Sets up the Replace tab's date mode with the old and new templates.
    ''' </summary>
    Private Function Templates(ByVal sOld As String, ByVal sNew As String) As Action(Of Form1)
        ' The returned action only sets the controls; Simulated runs it after the form starts and
        ' before the preview.
        Return Sub(oForm)
                   oForm.CheckBox1.Checked = True
                   oForm.ComboBox7.Text = sOld
                   oForm.ComboBox8.Text = sNew
               End Sub
    End Function

    <Fact>
    Public Sub DatesAreReformattedWhereverTheyStand()
        Dim job As Action(Of Form1) = Templates("dd Mmmm yyyy", "dd-mm-yyyy")
        ' The template "dd Mmmm yyyy" reads 14 February 2025, and "dd-mm-yyyy" writes it back as
        ' 14-02-2025.
        Assert.Equal({"14-02-2025.txt"}, Simulated("14 February 2025.txt", job))
        ' The date may stand after other text, and "Party" stays in front of it.
        Assert.Equal({"Party 17-05-2024.txt"}, Simulated("Party 17 May 2024.txt", job))
        ' Text after the last date letter, a separator before a last letter, a month at the end.
        Assert.Equal({"2024.05.17.txt"}, Simulated("17-05-2024 Final.txt", Templates("dd-mm-yyyy Final", "yyyy.mm.dd")))
        ' A single d matches the one-digit day 7 and writes it back unpadded, while mm keeps 05.
        Assert.Equal({"7.05.2024.txt"}, Simulated("2024-05-7.txt", Templates("yyyy-mm-d", "d.mm.yyyy")))
        ' "yyyy-m" reads month 12 at the end of the name, and "mm yyyy" writes 12 2024.
        Assert.Equal({"12 2024.txt"}, Simulated("2024-12.txt", Templates("yyyy-m", "mm yyyy")))
        ' The weekday is worked out from the day-first parts whatever the culture.
        Ui.Run(Sub()
                   ' en-US is a month-first culture, yet 17-05-2024 must still be read as 17 May
                   ' 2024, which was a Friday.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                   Dim oForm As Form1 = Ui.StartWithFiles(Ui.NewFolder(), "17-05-2024.txt")
                   Templates("dd-mm-yyyy", "Dddd dd-mm-yyyy")(oForm)
                   oForm.Button3.PerformClick()
                   Assert.Equal({"Friday 17-05-2024.txt"}, Names(oForm))
               End Sub)
    End Sub

    <Fact>
    Public Sub InsertPutsApostrophesNumbersAndDatesInTheirPlace()
        ' The apostrophe goes into cant but not into canteen, so only the whole word is expected
        ' to match.
        Assert.Equal({"can't stop canteen.txt"}, Simulated("cant stop canteen.txt", Sub(oForm)
                                                                                       oForm.TabControl1.SelectedIndex = 2
                                                                                       oForm.CheckBox11.Checked = True
                                                                                   End Sub))
        Assert.Equal({" 1 ab.txt"}, Simulated("ab.txt", Sub(oForm)
                                                            oForm.TabControl1.SelectedIndex = 2
                                                            oForm.CheckBox3.Checked = True
                                                            ' Position -10 lies before the start of ab, yet the
                                                            ' number is still expected at the front, with a
                                                            ' space before it.
                                                            oForm.NumericUpDown6.Value = -10
                                                        End Sub))
        Assert.Equal({"2024-03-09a.txt"}, Simulated("a.txt", Sub(oForm)
                                                                 ' The write time is changed after the form has
                                                                 ' listed the file, and the preview is still expected
                                                                 ' to use 9 March 2024, formatted as yyyy-MM-dd.
                                                                 File.SetLastWriteTime(CStr(oForm.DataGridView1.Rows(0).Cells(3).Value) & "a.txt", New DateTime(2024, 3, 9))
                                                                 oForm.TabControl1.SelectedIndex = 2
                                                                 oForm.CheckBox7.Checked = True
                                                                 oForm.ComboBox1.Text = "yyyy-MM-dd"
                                                             End Sub))
    End Sub

    <Fact>
    Public Sub InsertResetPutsNumbersBackAtTheStart()
        Assert.Equal({"1 alpha.txt"}, Simulated("alpha.txt", Sub(oForm)
                                                               oForm.TabControl1.SelectedIndex = 2
                                                               oForm.NumericUpDown6.Value = 3
                                                               ' Button10 is clicked after the position was set to
                                                               ' 3, and the number is then expected at the start of
                                                               ' the name.
                                                               oForm.Button10.PerformClick()
                                                               oForm.CheckBox3.Checked = True
                                                           End Sub))
    End Sub

    <Fact>
    Public Sub RandomNumbersDifferFromOneStartToTheNext()
        Dim job As Action(Of Form1) = Sub(oForm)
                                          oForm.TabControl1.SelectedIndex = 2
                                          oForm.CheckBox28.Checked = True
                                      End Sub
        ' Each Simulated call starts a new form, so the two calls compare random numbers from
        ' separate starts.
        Assert.NotEqual(Simulated("a.txt", job), Simulated("a.txt", job))
    End Sub

    <Fact>
    Public Sub AccentsAreReplacedWithTheirLetters()
        ' à is expected to become a, and ł to become l; ł has no decomposed form, so removing
        ' marks alone would not give l.
        Assert.Equal({"al.txt"}, Simulated("àł.txt", Sub(oForm) oForm.CheckBox25.Checked = True))
    End Sub

    ''' <summary>
    ''' Turns editing on with the Edit button, double-clicks the first name, types the new name
    ''' and moves to another cell.
    ''' </summary>
    Private Sub EditFirstName(ByVal oForm As Form1, ByVal sName As String)
        ' The double-click on column 2 is raised by hand because only an edit it starts is
        ' accepted; moving the current cell afterwards ends the edit and commits the text.
        oForm.Button14.PerformClick()
        oForm.DataGridView1.CurrentCell = oForm.DataGridView1.Rows(0).Cells(2)
        Dialogs.Raise(oForm.DataGridView1, "CellDoubleClick", New DataGridViewCellEventArgs(2, 0))
        oForm.DataGridView1.EditingControl.Text = sName
        oForm.DataGridView1.CurrentCell = oForm.DataGridView1.Rows(0).Cells(0)
    End Sub

    <Fact>
    Public Sub EditingANameInTheGridRenamesItAndUndoRenameBringsItBack()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Ui.WriteSettings(sFolder, "EnableFilenameEdit=Checked")
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "alpha.txt")
                   EditFirstName(oForm, "omega")
                   Assert.Equal({"omega.txt"}, Names(oForm))
                   ' Column 1 is expected to hold * for a row whose name was edited.
                   Assert.Equal("*", oForm.DataGridView1.Rows(0).Cells(1).Value)
                   ' An edit that a double-click did not start is refused.
                   oForm.DataGridView1.CurrentCell = oForm.DataGridView1.Rows(0).Cells(2)
                   ' BeginEdit called directly must return False, meaning the edit was refused.
                   Assert.False(oForm.DataGridView1.BeginEdit(False))
                   oForm.Button5.PerformClick()
                   Assert.True(File.Exists(sFolder & "omega.txt"))
                   oForm.UndoRenameToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(sFolder & "alpha.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub EditingStopsAtTheUndoLimit()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Ui.WriteSettings(sFolder, "EnableFilenameEdit=Checked")
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt")
                   ' The Settings form's CheckBox3 is cleared before the loop, and the test then
                   ' expects editing to stop after nUndoMax edits.
                   MyProject.Forms.Settings.CheckBox3.Checked = False
                   For i As Integer = 1 To oForm.nUndoMax
                       EditFirstName(oForm, "n" & i)
                       ' Each edit is bracketed by two Button14 clicks: the one inside
                       ' EditFirstName and this one.
                       oForm.Button14.PerformClick()
                   Next
                   oForm.Button14.PerformClick()
                   oForm.DataGridView1.CurrentCell = oForm.DataGridView1.Rows(0).Cells(2)
                   Dialogs.Raise(oForm.DataGridView1, "CellDoubleClick", New DataGridViewCellEventArgs(2, 0))
                   ' Past the limit, the double-click must open no editor, and the last accepted
                   ' name stays; with a limit of 5, that name would be n5.txt.
                   Assert.Null(oForm.DataGridView1.EditingControl)
                   Assert.Equal({"n" & oForm.nUndoMax & ".txt"}, Names(oForm))
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoAfterEditingANameRestoresItAndKeepsTheDates()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Ui.WriteSettings(sFolder, "EnableFilenameEdit=Checked")
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt")
                   ' The date is read before the edit, so the check after the undo can show that
                   ' column 5 was left unchanged.
                   Dim sDate As String = CStr(oForm.DataGridView1.Rows(0).Cells(5).Value)
                   EditFirstName(oForm, "b")
                   ' Button4 is expected to undo the grid edit and bring back a.txt.
                   oForm.Button4.PerformClick()
                   Assert.Equal({"a.txt"}, Names(oForm))
                   Assert.Equal(sDate, CStr(oForm.DataGridView1.Rows(0).Cells(5).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub AddFilesTakesTheNameAndPathFromTheDialog()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   File.WriteAllText(sFolder & "d.txt", "")
                   Dim oForm As Form1 = Ui.StartForm1()
                   ' The dialog hands back forward slashes, yet column 3 is still expected to
                   ' equal sFolder with its backslashes.
                   Dialogs.ChooseFile(sFolder.Replace("\", "/") & "d.txt")
                   oForm.AddFilesToolStripMenuItem.PerformClick()
                   Assert.Equal({"d.txt"}, Names(oForm))
                   Assert.Equal(sFolder, oForm.DataGridView1.Rows(0).Cells(3).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoSimulateLeavesRowsAddedAfterTheStep()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   File.WriteAllText(sFolder & "d.txt", "")
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a_1.txt")
                   oForm.TextBox1.Text = "_"
                   oForm.TextBox2.Text = "-"
                   ' The preview runs before d.txt is added, so d.txt is not part of the step that
                   ' the undo takes back.
                   oForm.Button3.PerformClick()
                   Dialogs.ChooseFile(sFolder.Replace("\", "/") & "d.txt")
                   oForm.AddFilesToolStripMenuItem.PerformClick()
                   ' d.txt's date is read after the file is added, so the check can show the undo
                   ' left that row alone.
                   Dim sDate As String = CStr(oForm.DataGridView1.Rows(1).Cells(5).Value)
                   oForm.Button4.PerformClick()
                   ' a-1.txt goes back to a_1.txt, while d.txt, added after the preview, stays.
                   Assert.Equal({"a_1.txt", "d.txt"}, Names(oForm))
                   Assert.Equal(sDate, CStr(oForm.DataGridView1.Rows(1).Cells(5).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub EditMenuCopiesNothingFromAnEmptyList()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   ' Both menu items run with no rows in the list, and TextBox1 must stay empty.
                   oForm.CopySelectedFilenameToolStripMenuItem.PerformClick()
                   oForm.SelectedFilenameToolStripMenuItem.PerformClick()
                   Assert.Equal("", oForm.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesAndFoldersAreSplitIntoNameAndPath()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Directory.CreateDirectory(sFolder & "sub")
                   File.WriteAllText(sFolder & "sub\e.txt", "")
                   Ui.WriteSettings(sFolder, "EnableDragDropFilesInFolder=Checked")
                   File.WriteAllText(sFolder & "d.txt", "")
                   Dim oForm As Form1 = Ui.StartForm1()
                   Dim sDropped() As String = {sFolder & "d.txt", sFolder & "sub"}
                   ' The paths are dropped with forward slashes, and the dropped folder is
                   ' expected to expand to its file e.txt.
                   Dim oDrop As New DragEventArgs(New DataObject(DataFormats.FileDrop, sDropped.Select(Function(s) s.Replace("\", "/")).ToArray()), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                   Dialogs.Raise(oForm.DataGridView1, "DragDrop", oDrop)
                   Assert.Equal({"d.txt", "e.txt"}, Names(oForm))
                   ' Column 3 keeps each folder with a trailing backslash, so the row for e.txt
                   ' ends in sub\.
                   Assert.Equal({sFolder, sFolder & "sub\"}, oForm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SortsByModifyDateAsDates()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim sNames() As String = {"a.txt", "b.txt", "c.txt"}
                   Dim dDates() As DateTime = {New DateTime(2024, 3, 1), New DateTime(2024, 1, 5), New DateTime(2023, 12, 14)}
                   For i As Integer = 0 To 2
                       File.WriteAllText(sFolder & sNames(i), "")
                       ' Compared as day-first text, 01/03/2024, 05/01/2024 and 14/12/2023 would
                       ' sort as a, b, c; as dates the order is c, b, a, so a text sort would fail
                       ' this test.
                       File.SetLastWriteTime(sFolder & sNames(i), dDates(i))
                   Next
                   Dim oForm As Form1 = Ui.StartForm1(sNames.Select(Function(s) sFolder & s).ToArray())
                   oForm.ByLastSavedDateToolStripMenuItem.PerformClick()
                   Assert.Equal({"c.txt", "b.txt", "a.txt"}, Names(oForm))
                   ' The second menu item is expected to give the reverse order, newest first.
                   oForm.ByLastSavedDateToolStripMenuItem1.PerformClick()
                   Assert.Equal({"a.txt", "b.txt", "c.txt"}, Names(oForm))
               End Sub)
    End Sub
End Class
