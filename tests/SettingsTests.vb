Imports WindowsApplication1.My

''' <summary>
''' Drives Form1's Settings dialog through its tab pages and buttons, and checks the lists and
''' choices it keeps. Each nested modal dialog is answered by Dialogs.WhenModal, which is set up
''' before the click that opens that dialog. InSettings sets up its handler first and then clicks
''' the Settings menu item, so the job runs inside the dialog's modal loop and must end with OK or
''' Cancel. Every test runs on its own thread through Ui.Run, after Ui.NewFolder points LOCALAPPDATA
''' at an empty folder. The restart test calls Ui.Run twice, so the second Form1 starts against the
''' folder the first one saved into.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Adds a substitute through Dialog1, answered with the given button.
    ''' </summary>
    Private Sub AddSubstitute(ByVal oSettings As Settings, ByVal sButton As String)
        ' The answer must be armed before the click. Button20's PerformClick only returns once the
        ' Dialog1 it opens is closed, so the timer must already be waiting to fill both boxes and
        ' press sButton.
        Dialogs.WhenModal(Sub(oDialog)
                              Dim oAdd As Dialog1 = DirectCast(oDialog, Dialog1)
                              oAdd.TextBox1.Text = "zz"
                              oAdd.TextBox2.Text = "y"
                              ' ClickButton matches on the start of the caption with any &
                              ' removed, so "OK" and "Cancel" find their buttons whatever access
                              ' key they carry.
                              Dialogs.ClickButton(oAdd, sButton)
                          End Sub)
        oSettings.Button20.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens Options > Settings and runs the job in it; the job closes the dialog.
    ''' </summary>
    Private Sub InSettings(ByVal oForm As Form1, ByVal job As Action(Of Settings))
        ' The cast assumes that the first new modal form after the menu click is Settings. The job
        ' then runs from a timer tick inside that dialog's modal loop.
        Dialogs.WhenModal(Sub(oDialog) job(DirectCast(oDialog, Settings)))
        oForm.SettingsToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub Dialog1OkAddsAndCancelDoesNot()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   InSettings(oForm, Sub(oSettings)
                                         ' The count is read before anything is added, so the
                                         ' checks are relative to whatever the fresh folder starts
                                         ' with. For example, with nCount 3, Cancel must leave 3
                                         ' items and OK must make 4.
                                         oSettings.TabControl1.SelectedTab = oSettings.TabPage13
                                         Dim nCount As Integer = oSettings.ListBox5.Items.Count
                                         AddSubstitute(oSettings, "Cancel")
                                         ' bValid on the default Dialog1 is expected to be False
                                         ' after Cancel and True after OK, in step with the list
                                         ' count.
                                         Assert.False(MyProject.Forms.Dialog1.bValid)
                                         Assert.Equal(nCount, oSettings.ListBox5.Items.Count)
                                         AddSubstitute(oSettings, "OK")
                                         Assert.True(MyProject.Forms.Dialog1.bValid)
                                         Assert.Equal(nCount + 1, oSettings.ListBox5.Items.Count)
                                         ' Closing Settings ends its modal loop, so the menu click
                                         ' in InSettings can return; without it the thread would
                                         ' not finish.
                                         oSettings.Cancel_Button.PerformClick()
                                     End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub OpeningAndOkKeepTheLists()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   InSettings(oForm, Sub(oSettings)
                                         ' A fresh folder is expected to show four entries in
                                         ' ListBox2. Pressing OK without edits must then leave
                                         ' sRegExSearchArray equal to sRegExSearchDefault.
                                         Assert.Equal(4, oSettings.ListBox2.Items.Count)
                                         oSettings.OK_Button.PerformClick()
                                     End Sub)
                   ' Assert.Equal compares the two arrays element by element, so both order and
                   ' count have to match.
                   Assert.Equal(oForm.sRegExSearchDefault, oForm.sRegExSearchArray)
               End Sub)
    End Sub

    <Fact>
    Public Sub AddedEntriesAndTheDisplayChoiceSurviveSaveNowAndRestart()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   InSettings(oForm, Sub(oSettings)
                                         ' RadioButton1 is also set before Button1 in the
                                         ' user-folder test, where the ini then appears under FFR
                                         ' Plus in the folder. RadioButton5 is checked again after
                                         ' the restart.
                                         oSettings.RadioButton1.Checked = True
                                         oSettings.RadioButton5.Checked = True
                                         oSettings.TabControl1.SelectedTab = oSettings.TabPage9
                                         ' Answers the Input1 that Button2 opens on TabPage9. The
                                         ' apostrophe in "y'all" must come back intact in Form1's
                                         ' sArray after the restart.
                                         Dialogs.WhenModal(Sub(oInput)
                                                               DirectCast(oInput, Input1).TextBox1.Text = "y'all"
                                                               Dialogs.ClickButton(oInput, "OK")
                                                           End Sub)
                                         oSettings.Button2.PerformClick()
                                         oSettings.TabControl1.SelectedTab = oSettings.TabPage13
                                         AddSubstitute(oSettings, "OK")
                                         oSettings.TabControl1.SelectedTab = oSettings.TabPage15
                                         ' TextBox1 gets the code point as hex text, "1F600".
                                         ' After the restart, sUnicodeArray must hold that
                                         ' character followed by "|e", so the hex is stored as the
                                         ' character itself.
                                         Dialogs.WhenModal(Sub(oAdd)
                                                               DirectCast(oAdd, Dialog1).TextBox1.Text = "1F600"
                                                               DirectCast(oAdd, Dialog1).TextBox2.Text = "e"
                                                               Dialogs.ClickButton(oAdd, "OK")
                                                           End Sub)
                                         oSettings.Button29.PerformClick()
                                         ' Button1 shows a message box, so its OK answer is armed
                                         ' first; OK_Button then closes Settings.
                                         Dialogs.WhenModal(Sub(oMessage) Dialogs.ClickButton(oMessage, "OK"))
                                         oSettings.Button1.PerformClick()
                                         oSettings.OK_Button.PerformClick()
                                     End Sub)
               End Sub)
        ' NewFolder is not called here, so LOCALAPPDATA still points at the same folder. The new
        ' thread gets new default forms, so every value checked below must have been read back at
        ' start-up.
        Ui.Run(Sub()
                   Dim oForm As Form1 = Ui.StartForm1()
                   Assert.Contains("y'all", oForm.sArray)
                   ' RadioButton5 is checked on the default Settings before it is ever opened, so
                   ' the choice must be loaded when Form1 starts.
                   Assert.True(MyProject.Forms.Settings.RadioButton5.Checked)
                   ' The substitute and unicode arrays are checked only after Settings has been
                   ' opened and confirmed with OK.
                   InSettings(oForm, Sub(oSettings) oSettings.OK_Button.PerformClick())
                   Assert.Contains("zz|y", oForm.sSubstArray)
                   Assert.Contains(Char.ConvertFromUtf32(&H1F600) & "|e", oForm.sUnicodeArray)
               End Sub)
    End Sub

    <Fact>
    Public Sub SavingToTheUserFolderRemovesTheProgramFolderCopy()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' The program-folder ini is written beside the assembly with
                   ' DeleteOldIni=Checked. Saving to the user folder is then expected to delete
                   ' it.
                   Dim sOld As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "FastFileRenamerPlus.ini")
                   Dim sStartFolder As String = Directory.GetCurrentDirectory()
                   File.WriteAllLines(sOld, {"[settings]", "DeleteOldIni=Checked"})
                   Try
                       ' The working directory moves into the new folder for this run. Finally
                       ' restores it and deletes the old ini, so neither is left behind for later
                       ' tests, which never run in parallel.
                       Directory.SetCurrentDirectory(sFolder)
                       Dim oForm As Form1 = Ui.StartForm1()
                       InSettings(oForm, Sub(oSettings)
                                             oSettings.RadioButton1.Checked = True
                                             Dialogs.WhenModal(Sub(oMessage) Dialogs.ClickButton(oMessage, "OK"))
                                             oSettings.Button1.PerformClick()
                                             oSettings.OK_Button.PerformClick()
                                         End Sub)
                       Assert.False(File.Exists(sOld))
                       ' NewFolder returns a path ending in a backslash, so this builds the same
                       ' path that Ui.WriteSettings writes to.
                       Assert.True(File.Exists(sFolder & "FFR Plus\FastFileRenamerPlus.ini"))
                   Finally
                       Directory.SetCurrentDirectory(sStartFolder)
                       File.Delete(sOld)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub UnicodeListTakesDoubleClicksWhenScrolledAndArrowKeysWhenEmpty()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   InSettings(oForm, Sub(oSettings)
                                         oSettings.TabControl1.SelectedTab = oSettings.TabPage15
                                         Dim oList As ListBox = oSettings.ListBox8
                                         ' With TopIndex 5, a double click at y = 2 * ItemHeight +
                                         ' 1 falls on the third visible row, which is index 5 + 2
                                         ' = 7. The check then shows the hit is counted from
                                         ' TopIndex rather than from row 0.
                                         oList.SelectedIndex = 7
                                         oList.TopIndex = 5
                                         ' Confirms the list really scrolled; if it had not, the
                                         ' hit position below would not depend on scrolling.
                                         Assert.Equal(5, oList.TopIndex)
                                         Dim sEdited As String = Nothing
                                         Dialogs.WhenModal(Sub(oInput)
                                                               sEdited = DirectCast(oInput, Input2).Label1.Text
                                                               Dialogs.ClickButton(oInput, "Cancel")
                                                           End Sub)
                                         Dialogs.Raise(oList, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 2 * oList.ItemHeight + 1, 0))
                                         ' The Input2 label must contain the part of item 7 before
                                         ' its first tab, with a space on each side.
                                         Assert.Contains(" " & Split(CStr(oList.Items(7)), vbTab)(0) & " ", sEdited)
                                         ' With the list emptied, Down and Up are raised through
                                         ' OnKeyDown; it passes as long as neither key throws.
                                         oList.Items.Clear()
                                         Dialogs.Raise(oList, "KeyDown", New KeyEventArgs(Keys.Down))
                                         Dialogs.Raise(oList, "KeyDown", New KeyEventArgs(Keys.Up))
                                         oSettings.Cancel_Button.PerformClick()
                                     End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub SpaceInTheSeparatorBoxBecomesTheToken()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   InSettings(oForm, Sub(oSettings)
                                         ' Setting Text runs the box's change handling, which must
                                         ' turn the typed space into the token: "a b" becomes
                                         ' "a{space}b".
                                         oSettings.TextBox9.Text = "a b"
                                         Assert.Equal("a{space}b", oSettings.TextBox9.Text)
                                         oSettings.Cancel_Button.PerformClick()
                                     End Sub)
               End Sub)
    End Sub
End Class
