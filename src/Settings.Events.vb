' Event handlers for an options window that edit its lists, keep placeholder tokens in two name
' boxes, preview Unicode entries and push choices straight into controls and fields on Form1. The
' lists take new or edited items through double-clicks and the Delete and Insert keys, and the
' Unicode list fills two labels on mouse and arrow-key moves. In TextBox9 and TextBox18,
' TextChanged turns each typed space into the sSpace token, and KeyUp after Backspace or Delete
' hands the box to ProcessSpace, which strips what is left of a token the key broke. Both steps
' depend on sSpace holding the same token throughout. An ID3Parser interface at the end gives the
' calls an audio tag reader provides.
Imports Microsoft.VisualBasic

Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Token that stands for a space in the name boxes; ProcessSpace works for any token length
    ''' because it builds its mask and search strings from this value.
    ''' </summary>
    Public sSpace As String = "{space}"
    ''' <summary>
    ''' Tab character removed from the code part of a Unicode list item before it is shown.
    ''' </summary>
    Dim sHT As String = vbTab
    Private nTemplateNo As Integer
    Private bAltFlag As Boolean = False
    Private nAlt As Integer = Keys.Menu

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton

#Region " Sort List Box "

    ''' <summary>
    ''' Setting Handled to True stops the list from acting on the key after the item is deleted or
    ''' added.
    ''' </summary>
    Private Sub ListBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox4.KeyDown
        Select Case e.KeyValue
            Case Keys.Delete
                DeleteCamelItem()
                e.Handled = True
            Case Keys.Insert
                AddCamelItem()
                e.Handled = True
        End Select
    End Sub

#End Region

#Region " Options Form "

    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Focus succeeds only for a control that can take focus, so lists on hidden tab pages are
        ' passed over and the list on the newly shown page ends up focused.
        ListBox1.Focus() : ListBox2.Focus() : ListBox3.Focus() : ListBox4.Focus() : ListBox5.Focus() : ListBox7.Focus() : ListBox8.Focus()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Initialise and LoadSettings run only when RadioButton3 is not checked; otherwise the
        ' user is warned and nothing is reloaded.
        If RadioButton3.Checked = False Then
            Form1.Initialise()
            LoadSettings()
        Else
            MessageBox.Show("No save folder set on Portability tab", "FFR Plus Settngs", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region " Unicode Handling "

    Private Sub ListBox8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox8.MouseDown
        Dim sProcess(2) As String
        Dim sChar As String
        If ListBox8.SelectedIndex >= 0 Then
            ' Items have the form "hex code|description", and sHT is removed from the code part
            ' before parsing. For example, "00E9|..." parses as base 16 to 233 and shows "é".
            sProcess = Split(ListBox8.Items(ListBox8.SelectedIndex), "|")
            sChar = Replace(sProcess(0), sHT, "")
            Label20.Text = CodePointText(sChar)
            Label21.Text = sProcess(1)
        End If
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Form1.SetDefaults()
    End Sub

    Private Sub CheckBox55_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox55.CheckedChanged
        If CheckBox55.Checked = True Then
            ' Shows or hides two buttons on Form1 together, so they always share one visibility
            ' state.
            Form1.Button15.Visible = True : Form1.Button16.Visible = True
        Else
            Form1.Button15.Visible = False : Form1.Button16.Visible = False
        End If
    End Sub

#End Region

#Region " Double-Click ListBoxes "

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDoubleClick
        ' Math.Floor(e.Y / ItemHeight) + TopIndex is the row under the pointer, counted from the
        ' top of the list however far it is scrolled. An item is added only when that row is past
        ' Count. For example, with ItemHeight 13 and 3 items, Y=52 is row 4 and adds an item,
        ' while Y=40 is row 3 and does nothing.
        If ListBox1.Items.Count < Math.Floor(e.Y / ListBox1.ItemHeight) + ListBox1.TopIndex Then
            AddApostropheItem()
        End If
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseDoubleClick
        ' Same row as the selected item means the click landed on that item, so it is edited. For
        ' example, with ItemHeight 13, TopIndex 2 and Y=30, Floor(30/13)=2 plus 2 is row 4, which
        ' edits when SelectedIndex is 4. Otherwise a new template is added only for a row past the
        ' last item.
        If ListBox2.SelectedIndex = Math.Floor(e.Y / ListBox2.ItemHeight) + ListBox2.TopIndex Then
            EditTemplateItem()
        ElseIf ListBox2.Items.Count < Math.Floor(e.Y / ListBox2.ItemHeight) + ListBox2.TopIndex Then
            DoTemplateItem("")
        End If
    End Sub

    Private Sub ListBox7_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox7.MouseDoubleClick
        If ListBox7.Items.Count < Math.Floor(e.Y / ListBox1.ItemHeight) + ListBox7.TopIndex Then
            AddWordCaseItem()
        End If
    End Sub

    Private Sub ListBox3_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox3.MouseDoubleClick
        If ListBox3.Items.Count < Math.Floor(e.Y / ListBox1.ItemHeight) + ListBox3.TopIndex Then
            AddCaseItem()
        End If
    End Sub

    Private Sub ListBox4_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox4.MouseDoubleClick
        If ListBox4.Items.Count < Math.Floor(e.Y / ListBox1.ItemHeight) + ListBox4.TopIndex Then
            AddCamelItem()
        End If
    End Sub

    Private Sub ListBox5_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox5.MouseDoubleClick
        ' Same rule as the template list: a click on the selected row edits that substitution, and
        ' a click below the items starts a new one with empty text.
        If ListBox5.SelectedIndex = Math.Floor(e.Y / ListBox5.ItemHeight) + ListBox5.TopIndex Then
            EditSubstItem()
        ElseIf ListBox5.Items.Count < Math.Floor(e.Y / ListBox5.ItemHeight) + ListBox5.TopIndex Then
            DoSubstItem("")
        End If
    End Sub

    Private Sub ListBox8_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox8.MouseDoubleClick
        ' A click on the selected Unicode row edits it; a click below all items opens a new, empty
        ' entry.
        If ListBox8.SelectedIndex = Math.Floor(e.Y / ListBox8.ItemHeight) + ListBox8.TopIndex Then
            EditUnicodeItem()
        ElseIf ListBox8.Items.Count < Math.Floor(e.Y / ListBox8.ItemHeight) + ListBox8.TopIndex Then
            DoUnicodeItem("")
        End If
    End Sub

#End Region

#Region " File List Tidy-Up "

    Private Sub CheckBox57_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox57.CheckedChanged
        ' TextBox18 can be edited only while CheckBox57 is checked.
        If CheckBox57.Checked = True Then TextBox18.Enabled = True Else TextBox18.Enabled = False
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        ' A True result lets the text stand; otherwise the user is warned and the reserved
        ' characters are stripped from the box.
        If Form1.CheckReservedChars(TextBox9.Text) = True Then
            Dim nSelStart As Integer
            Dim sText As String = TextBox9.Text
            nSelStart = TextBox9.SelectionStart
            If InStr(sText, " ") > 0 Then
                ' Assigning Text raises TextChanged again, but that pass finds no spaces because
                ' the token contains none, so it stops. The caret moves by the token length minus
                ' one, past the inserted token. For example, typing a space at caret 4 leaves the
                ' caret at 5, and 5+7-1 puts it at 11, just after "{space}".
                TextBox9.Text = Replace(sText, " ", sSpace)
                TextBox9.SelectionStart = nSelStart + sSpace.Length - 1
            End If
        Else
            MessageBox.Show(Form1.sReservedCharProblem1 & Form1.sReservedCharProblem2, Form1.sReservedCharCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox9.Text = Form1.RemoveReservedChars(TextBox9.Text)
        End If
    End Sub

    Private Sub TextBox9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyUp
        ' The caller stores the returned box back in its own field; it is the same object that was
        ' passed in.
        TextBox9 = ProcessSpace(TextBox9, e.KeyValue)
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        If Form1.CheckReservedChars(TextBox18.Text) = True Then
            Dim nSelStart As Integer
            Dim sText As String = TextBox18.Text
            nSelStart = TextBox18.SelectionStart
            If InStr(sText, " ") > 0 Then
                TextBox18.Text = Replace(sText, " ", sSpace)
                TextBox18.SelectionStart = nSelStart + sSpace.Length - 1
            End If
        Else
            MessageBox.Show(Form1.sReservedCharProblem1 & Form1.sReservedCharProblem2, Form1.sReservedCharCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox18.Text = Form1.RemoveReservedChars(TextBox18.Text)
        End If
    End Sub

    Private Sub TextBox18_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyUp
        TextBox18 = ProcessSpace(TextBox18, e.KeyValue)
    End Sub

    ''' <summary>
    ''' On Backspace or Delete, removes the rest of a token the key broke and moves the caret back.
    ''' Other keys return the box unchanged.
    ''' </summary>
    Private Function ProcessSpace(ByVal tTextBox As TextBox, ByVal nKeyValue As Integer) As TextBox
        Dim i As Integer
        Dim x As Integer
        Dim tString As String = tTextBox.Text
        Dim rString As String = ""
        Dim nSelStart As Integer = tTextBox.SelectionStart
        Dim nPos As Integer = 0
        Dim sAsterisk As String = ""
        If nKeyValue = Keys.Back Or nKeyValue = Keys.Delete Then 'its a delete keystroke
            For i = 1 To Len(sSpace)
                sAsterisk = sAsterisk & "*"
            Next
            ' Intact tokens are masked with asterisks of the same length first, because a broken
            ' form such as "{space" is also part of every whole token and would otherwise strip
            ' those too.
            tString = Replace(tString, sSpace, sAsterisk)
            For i = 1 To Len(sSpace)
                ' Tries each form of the token with one character dropped; if more than one form
                ' is found, the last one in the loop wins, and nPos records how many token
                ' characters came before the dropped one.
                If InStr(tString, Mid(sSpace, 1, i - 1) & Mid(sSpace, i + 1)) > 0 Then
                    rString = Mid(sSpace, 1, i - 1) & Mid(sSpace, i + 1)
                    nPos = i - 1
                End If
            Next
            If rString.Length > 0 Then
                ' Example: "a{space}b" with "}" backspaced becomes "a{spaceb" with the caret at 7.
                ' The match is "{space" with nPos 6, so the text becomes "ab" and the caret moves
                ' to 1, between the two letters.
                tString = Replace(tString, rString, "")
                tTextBox.Text = Replace(tString, sAsterisk, sSpace)
                nSelStart = nSelStart - nPos
                ' The caret is clamped at 0 so it never goes negative.
                If nSelStart < 0 Then nSelStart = 0
                tTextBox.SelectionStart = nSelStart
            End If
        End If
        Return tTextBox
    End Function

    Private Sub CheckBox61_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox61.CheckedChanged
        ' Mirrors this box into Form1.CheckBox8 on every change.
        If CheckBox61.Checked Then Form1.CheckBox8.Checked = True Else Form1.CheckBox8.Checked = False
    End Sub

#End Region

#Region " Operations - Substitutions "

    Private Sub ListBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox5.KeyDown
        Dim iIndex As Integer = 0
        Dim bShift As Boolean = False
        iIndex = ListBox5.SelectedIndex
        If e.KeyValue = Keys.Down Then
            iIndex = iIndex + 1
            If iIndex = ListBox5.Items.Count Then iIndex = iIndex - 1
            bShift = True
        ElseIf e.KeyValue = Keys.Up Then
            iIndex = iIndex - 1
            If iIndex < 0 Then iIndex = 0
            bShift = True
        End If
    End Sub

#End Region

#Region " Operations - Unicode "

    ''' <summary>
    ''' KeyDown arrives before the list moves its selection, so the target index is computed here.
    ''' It is clamped to 0..Count-1 so the labels show the item the selection moves to. An empty
    ''' list shows nothing.
    ''' </summary>
    Private Sub ListBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox8.KeyDown
        Dim iIndex As Integer = 0
        Dim bShift As Boolean = False
        Dim sProcess(2) As String
        Dim sChar As String
        iIndex = ListBox8.SelectedIndex
        ' Examples: with 5 items and index 4, Down gives 5, which equals Count and is pulled back
        ' to 4. With no selection (-1), Down gives 0, while Up gives -2 and is raised to 0.
        If e.KeyValue = Keys.Down Then
            iIndex = iIndex + 1
            If iIndex = ListBox8.Items.Count Then iIndex = iIndex - 1
            bShift = True
        ElseIf e.KeyValue = Keys.Up Then
            iIndex = iIndex - 1
            If iIndex < 0 Then iIndex = 0
            bShift = True
        End If
        If bShift And ListBox8.Items.Count > 0 Then
            sProcess = Split(ListBox8.Items(iIndex), "|")
            sChar = Replace(sProcess(0), sHT, "")
            Label20.Text = CodePointText(sChar)
            Label21.Text = sProcess(1)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The box text is used as it stands, even when empty; only TextBox23_TextChanged swaps an
        ' empty box for sUnicodeDefault.
        Form1.sUnicode = TextBox23.Text
        ' With CheckBox64 checked, the entry is treated as a path under the application folder and
        ' turned into a file URL before Form2's browser opens it.
        If CheckBox64.Checked Then Form1.sUnicode = "file:///" & Form1.sAppPath & Form1.sUnicode
        Form2.WebBrowser1.Navigate(Form1.sUnicode) : Form2.Show()
    End Sub

    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged
        If TextBox23.Text = "" Then Form1.sUnicode = Form1.sUnicodeDefault Else Form1.sUnicode = TextBox23.Text
    End Sub

#End Region

#Region " Miscellaneous Settings "

    Private Sub CheckBox65_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox65.CheckedChanged
        ' Buttons and menu items are held as Object, so Image, TextAlign, Name, Text and Tag are
        ' resolved by late binding at run time for each kind.
        Dim ctlList As Object() = {Form1.Button1, Form1.Button2, Form1.Button3, Form1.Button5, Form1.Button14, Form1.Button31, _
        Form1.Button11, Form1.Button6, Form1.Button39, Form1.Button40, Form1.Button41, Form1.Button42, _
        Form1.AddFilesToolStripMenuItem, Form1.ExitToolStripMenuItem, Form1.PreviewToolStripMenuItem, _
        Form1.PrintToPrinterToolStripMenuItem, Form1.PrintToFileToolStripMenuItem, _
        Form1.CopySelectedFilenameToolStripMenuItem, Form1.SelectedFilenameToolStripMenuItem, _
        Form1.ClipboardToolStripMenuItem, Form1.RemoveSelectedFilesFromListToolStripMenuItem, _
        Form1.SelectAllToolStripMenuItem, Form1.InvertSelectionToolStripMenuItem, Form1.ClearSelectionsToolStripMenuItem, _
        Form1.ClearListToolStripMenuItem, Form1.SettingsToolStripMenuItem, Form1.SaveOptionsToolStripMenuItem, _
        Form1.PageOptionsToolStripMenuItem, Form1.SimulateToolStripMenuItem, Form1.UndoSimulateToolStripMenuItem, _
        Form1.PerformRenameToolStripMenuItem, Form1.UndoRenameToolStripMenuItem, Form1.ByFilenameToolStripMenuItem, _
        Form1.ByPathToolStripMenuItem, Form1.ByIndexToolStripMenuItem, Form1.ByDateToolStripMenuItem, _
        Form1.ByLastSavedDateToolStripMenuItem, Form1.ByFilenameToolStripMenuItem1, Form1.ByFilenameToolStripMenuItem3, _
        Form1.ByIndexToolStripMenuItem1, Form1.ByDateToolStripMenuItem1, Form1.ByLastSavedDateToolStripMenuItem1, _
        Form1.RenumberListToolStripMenuItem1, Form1.UndoRenumberToolStripMenuItem1, Form1.ManualToolStripMenuItem, _
        Form1.AboutToolStripMenuItem}
        Dim i As Integer
        ' Checked shows text only: images are cleared, button text is centred and the padding
        ' added below is trimmed from the seven padded buttons.
        If CheckBox65.Checked Then
            For i = 0 To ctlList.Length - 1
                ctlList(i).Image = Nothing
                If TypeOf ctlList(i) Is System.Windows.Forms.Button Then
                    ctlList(i).TextAlign = ContentAlignment.MiddleCenter
                    If ctlList(i).Name = "Button6" Or _
                   ctlList(i).Name = "Button11" Or ctlList(i).Name = "Button14" Or ctlList(i).Name = "Button39" Or _
                   ctlList(i).Name = "Button40" Or ctlList(i).Name = "Button41" Or ctlList(i).Name = "Button42" Then
                        ctlList(i).Text = Trim(ctlList(i).Text)
                    End If
                End If
            Next
        Else
            For i = 0 To ctlList.Length - 1
                ' Unchecked brings back each control's image from the resource whose name is
                ' stored in its Tag. Text is right-aligned beside the image, and trailing spaces
                ' are added: four for Button6, 11 and 14, two for Button39 to 42. For example,
                ' "Undo" becomes "Undo    " and trims back to "Undo" when the box is checked
                ' again.
                ctlList(i).Image = GetImageByName(ctlList(i).Tag)
                If TypeOf ctlList(i) Is System.Windows.Forms.Button Then
                    ctlList(i).TextAlign = ContentAlignment.MiddleRight
                    If ctlList(i).Name = "Button6" Or _
                  ctlList(i).Name = "Button11" Or ctlList(i).Name = "Button14" Then
                        ctlList(i).Text = ctlList(i).Text + "    "
                    End If
                    If ctlList(i).Name = "Button39" Or _
                    ctlList(i).Name = "Button40" Or ctlList(i).Name = "Button41" Or ctlList(i).Name = "Button42" Then
                        ctlList(i).Text = ctlList(i).Text + "  "
                    End If
                End If
            Next
        End If
    End Sub

    Private Function GetImageByName(ByVal imageName As String) As Image

        ' Looks up a static property of the generated resources class by name; NonPublic is
        ' included so members that are not Public are found as well.
        Dim t As Type = GetType(My.Resources.Resources)
        Dim p As System.Reflection.PropertyInfo = t.GetProperty(imageName, Reflection.BindingFlags.Static Or _
                                                                               Reflection.BindingFlags.Public Or _
                                                                               Reflection.BindingFlags.NonPublic)
        If p IsNot Nothing Then

            Return DirectCast(p.GetValue(Nothing, Nothing), Image)

        End If
        ' A name with no matching property yields Nothing, which leaves the control without an
        ' image.
        Return Nothing
    End Function

    Private Sub CheckBox66_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox66.CheckedChanged
        ' All three buttons are hidden first and shown again only when the box is checked, so each
        ' change ends in one state for all three.
        Form1.Button43.Visible = False : Form1.Button44.Visible = False : Form1.Button45.Visible = False
        If CheckBox66.Checked Then
            Form1.Button43.Visible = True : Form1.Button44.Visible = True : Form1.Button45.Visible = True
        End If
    End Sub

#End Region

#Region " Folder DataGrid "

    Private Sub CheckBox67_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox67.CheckedChanged
        ' Form1 rebuilds its folder grid whenever this option changes.
        Form1.UpdateDataGrid()
    End Sub

#End Region

#Region " Portable Save Folder "

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' CheckBox4 is visible only while RadioButton3 is checked.
        If RadioButton3.Checked = True Then
            CheckBox4.Visible = True
        Else
            CheckBox4.Visible = False
        End If
    End Sub

#End Region

End Class

''' <summary>
''' Calls an audio tag reader provides: names and description of the reader, each tag field returned
''' as a string, two calls that return a Boolean result, and one call that removes the tag.
''' </summary>
Public Interface ID3Parser
    Function Name() As String
    Function NameShort() As String
    Function Version() As String
    Function Description() As String
    Function GetTitle() As String
    Function GetComment() As String
    Function GetArtist() As String
    Function GetTrack() As String
    Function GetYear() As String
    Function GetAlbum() As String
    Function GetGenre() As String
    Function GetLength() As String
    Function GetId3() As Boolean
    Function SaveId3() As Boolean
    Sub RemoveId3()
End Interface
