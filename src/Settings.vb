' Lets the user edit the word lists and templates held by Form1 and switch options on Form1's
' controls. At load the Load_ routines copy Form1's arrays into list boxes. OK and Button1 run the
' Save_ routines, which copy each list box back into an array and pass it to a matching Form1
' Load_s method. One list box, ListBox2, serves five template sets, and nTemplateNo records which
' set it shows, so that set must be saved before nTemplateNo changes. Many check box handlers
' write straight to Form1's controls, so those changes apply at once rather than on OK.
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox64 As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckBox65 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox66 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox67 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox68 As System.Windows.Forms.CheckBox

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' nTemplateNo is set before RadioButton15 is checked because checking it fires
        ' RadioButton15_CheckedChanged, which saves ListBox2 under the current nTemplateNo and
        ' then loads the search templates. The handler does not fire if RadioButton15 was already
        ' checked.
        nTemplateNo = 1
        RadioButton15.Checked = True

        If RadioButton3.Checked Then
            CheckBox4.Visible = True
        Else
            CheckBox4.Visible = False
        End If
        LoadSettings()
    End Sub

    Private Sub LoadSettings()

        Load_List(Form1.sArray)
        ' The template list box starts with the search templates, the set that matches nTemplateNo
        ' = 1 and the checked RadioButton15.
        Load_Template(Form1.sRegExSearchArray)
        Load_WordCaseList(Form1.sWordCaseArray)
        Load_CaseList(Form1.sCaseArray)
        Load_CamelList(Form1.sCamelArray)
        Load_SubstList(Form1.sSubstArray)
        Load_UnicodeList(Form1.sUnicodeArray)

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Each Save_ routine copies one list box into Form1 through its Load_s method.
        ' Save_Templates writes ListBox2 only to the array chosen by nTemplateNo.
        Save_Apostrophes()
        Save_Templates()
        Save_WordCase()
        Save_CaseWords()
        Save_CamelWords()
        Save_SubstWords()
        Save_Unicode()
        ' Checking RadioButton15 resets the dialog to the search templates for its next showing.
        ' If another template radio button was checked, its handler saves ListBox2 again and
        ' reloads the search list before the form closes.
        RadioButton15.Checked = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' No Save_ routine runs here, but any template set the user switched away from with the
        ' radio buttons was already written to Form1 by Save_Templates in those handlers.
        Form1.Initialise()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The lists are pushed to Form1 and written out only when RadioButton3 is not checked;
        ' otherwise the user is told that no save folder is set.
        If Not RadioButton3.Checked Then
            Save_Apostrophes()
            Save_Templates()
            Save_WordCase()
            Save_CaseWords()
            Save_CamelWords()
            Save_SubstWords()
            Save_Unicode()

            ' The Boolean result of Form1.WriteIni picks the success or the error message.
            If Form1.WriteIni = True Then
                MessageBox.Show("Settings Saved", "FFR Plus Settngs", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Problem saving. Settings not saved.", "FFR Plus Settngs", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("No save folder set on Portability tab", "FFR Plus Settngs", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub


    '---- apostrophes

    Private Sub Save_Apostrophes()
        Dim nItemNo As Integer = 0
        ' The array has one more slot than there are items, so its last element stays Nothing.
        ' Load_List skips it on the next load because VB compares Nothing as equal to "". Example:
        ' 3 items give indices 0 to 3, with index 3 left as Nothing.
        Dim sArray(ListBox1.Items.Count) As String

        For nItemNo = 0 To ListBox1.Items.Count - 1
            sArray(nItemNo) = ListBox1.Items(nItemNo)
        Next
        Form1.Load_sArray(sArray)
    End Sub

    '---- templates

    Private Sub Save_Templates()
        Dim nItemNo As Integer = 0
        ' Sized exactly to the item count. An empty list gives a zero-length array because the
        ' upper bound is -1.
        Dim sArray(ListBox2.Items.Count - 1) As String

        For nItemNo = 0 To ListBox2.Items.Count - 1
            sArray(nItemNo) = ListBox2.Items(nItemNo)
        Next

        ' The order 1 to 5 (search, replace, date, tag, reformat) is the same order that
        ' RadioButton15 to RadioButton19 pick the default sets in Button5_Click. Any other value
        ' saves nothing.
        If nTemplateNo = 1 Then
            Form1.Load_sRegExSearchArray(sArray)
        ElseIf nTemplateNo = 2 Then
            Form1.Load_sRegExReplaceArray(sArray)
        ElseIf nTemplateNo = 3 Then
            Form1.Load_sDateArray(sArray)
        ElseIf nTemplateNo = 4 Then
            Form1.Load_sTagArray(sArray)
        ElseIf nTemplateNo = 5 Then
            Form1.Load_sReformatArray(sArray)
        End If
    End Sub

    '---- words and case

    Private Sub Save_WordCase()
        Dim nItemNo As Integer = 0
        ' As in Save_Apostrophes, the array has one extra trailing slot that stays Nothing.
        Dim sArray(ListBox7.Items.Count) As String

        For nItemNo = 0 To ListBox7.Items.Count - 1
            sArray(nItemNo) = ListBox7.Items(nItemNo)
        Next
        Form1.Load_sWordCaseArray(sArray)
    End Sub

    Private Sub Save_CaseWords()
        Dim nItemNo As Integer = 0
        Dim sArray(ListBox3.Items.Count) As String

        For nItemNo = 0 To ListBox3.Items.Count - 1
            sArray(nItemNo) = ListBox3.Items(nItemNo)
        Next
        Form1.Load_sCaseArray(sArray)
    End Sub

    Private Sub Save_CamelWords()
        Dim nItemNo As Integer = 0
        Dim sArray(ListBox4.Items.Count) As String

        For nItemNo = 0 To ListBox4.Items.Count - 1
            ' The list shows the token {space} for an entry that is passed to Form1 as a single
            ' space character. Every other entry is copied unchanged.
            If ListBox4.Items(nItemNo) = "{space}" Then
                sArray(nItemNo) = " "
            Else
                sArray(nItemNo) = ListBox4.Items(nItemNo)
            End If
        Next
        Form1.Load_sCamelArray(sArray)
    End Sub

    Private Sub Save_SubstWords()
        Dim nItemNo As Integer = 0
        Dim sSplitStr(2) As String
        Dim sArray(ListBox5.Items.Count) As String
        Dim sItem As String

        For nItemNo = 0 To ListBox5.Items.Count - 1
            ' Each item must contain a "|". sSplitStr(1) is the text after the first "|", and any
            ' text after a second "|" is dropped. An item with no "|" gives a one-element array,
            ' and sSplitStr(1) then throws IndexOutOfRangeException.
            sSplitStr = Split(ListBox5.Items(nItemNo), "|")
            ' Every sHT occurrence is removed from the left part only, and then the pair is
            ' rejoined with a single "|".
            sItem = Replace(sSplitStr(0), sHT, "")
            sItem = sItem & "|" & sSplitStr(1)
            sArray(nItemNo) = sItem
        Next
        Form1.Load_sSubstArray(sArray)
    End Sub

    ''' <summary>
    ''' The character for a hex code point from the Unicode list. A code above FFFF is a pair of
    ''' UTF-16 characters.
    ''' </summary>
    Public Function CodePointText(ByVal sHex As String) As String
        ' Example: "1F600" parses as 128512, which is above &HFFFF, so ConvertFromUtf32 returns a
        ' two-character surrogate pair. "E9" parses as 233, and ChrW returns one character.
        Dim nCode As Integer = Convert.ToInt32(sHex, 16)
        Return If(nCode > &HFFFF, Char.ConvertFromUtf32(nCode), ChrW(nCode))
    End Function

    ''' <summary>
    ''' The hex code point of the first character, or surrogate pair, of a Unicode list entry.
    ''' </summary>
    Public Function CodePointHex(ByVal sText As String) As String
        ' Works as the inverse of CodePointText. A surrogate pair at index 0 is combined into one
        ' code point; otherwise AscW gives the first character's code. Hex writes no leading
        ' zeros, so "é" gives "E9", not "00E9".
        Return Hex(If(Char.IsSurrogatePair(sText, 0), Char.ConvertToUtf32(sText, 0), AscW(sText)))
    End Function

    Private Sub Save_Unicode()
        Dim nItemNo As Integer = 0
        Dim sSplitStr(2) As String
        Dim sArray(ListBox8.Items.Count) As String
        Dim sItem As String

        For nItemNo = 0 To ListBox8.Items.Count - 1
            ' The left part must be hexadecimal digits. Convert.ToInt32 throws FormatException
            ' otherwise. For example, "00E9|..." is parsed as 233 and saved as "é|...".
            sSplitStr = Split(ListBox8.Items(nItemNo), "|")
            ' As in Save_SubstWords, sHT is stripped from the left part before parsing, so only
            ' hex digits may remain.
            sItem = Replace(sSplitStr(0), sHT, "")
            sItem = CodePointText(sItem)
            sItem = sItem & "|" & sSplitStr(1)
            sArray(nItemNo) = sItem
        Next
        Form1.Load_sUnicodeArray(sArray)
    End Sub

    '--------- preview

    Private Sub CheckBox9_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        ' Unchecked restores white, and checked sets a light grey (224, 224, 224) on Form1's
        ' alternating grid rows. Either change takes effect at once.
        Dim rowColor As Color = Color.White
        If CheckBox9.Checked Then
            rowColor = Color.FromArgb(255, 224, 224, 224)
        End If
        Form1.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = rowColor
    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged

        ' Checking makes Form1's grid editable, enables Button14 and also checks CheckBox60, whose
        ' handler then checks Form1.CheckBox29. Unchecking leaves CheckBox60 as it is.
        If CheckBox12.Checked Then
            Form1.DataGridView1.ReadOnly = False
            Form1.Button14.Enabled = True
            Form1.CheckBox19.Checked = True
            CheckBox60.Checked = True
        Else
            Form1.DataGridView1.ReadOnly = True
            Form1.Button14.Enabled = False
            Form1.CheckBox19.Checked = False
            Form1.Button14.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub CheckBox60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox60.CheckedChanged
        ' Unchecking this box also makes Form1's grid read-only and disables Button14, the same as
        ' unchecking CheckBox12, but it does not change CheckBox12 itself.
        If CheckBox60.Checked Then
            Form1.CheckBox29.Checked = True
        Else
            Form1.DataGridView1.ReadOnly = True
            Form1.Button14.Enabled = False
            Form1.CheckBox19.Checked = False
            Form1.CheckBox29.Checked = False
        End If
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Enables or disables the same ten Form1 controls together as a group.
        If CheckBox13.Checked Then
            Form1.CheckBox10.Enabled = True
            Form1.Label11.Enabled = True
            Form1.Label12.Enabled = True
            Form1.Label13.Enabled = True
            Form1.Label14.Enabled = True
            Form1.TextBox5.Enabled = True
            Form1.TextBox6.Enabled = True
            Form1.TextBox7.Enabled = True
            Form1.ComboBox3.Enabled = True
            Form1.ComboBox4.Enabled = True
        Else
            Form1.CheckBox10.Enabled = False
            Form1.Label11.Enabled = False
            Form1.Label12.Enabled = False
            Form1.Label13.Enabled = False
            Form1.Label14.Enabled = False
            Form1.TextBox5.Enabled = False
            Form1.TextBox6.Enabled = False
            Form1.TextBox7.Enabled = False
            Form1.ComboBox3.Enabled = False
            Form1.ComboBox4.Enabled = False
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' The level cannot drop below Form1.nSimIndex. Resetting Value raises ValueChanged again,
        ' and that nested call takes the Else branch with nSimIndex, so nUndoMax ends up equal to
        ' nSimIndex before the warning appears.
        If CInt(NumericUpDown1.Value) < Form1.nSimIndex Then
            NumericUpDown1.Value = Form1.nSimIndex
            MessageBox.Show("You cannot set the Simulation level below" & vbNewLine & _
                   "the current number of pending simulations.", "FFR Plus Settngs", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Else
            ' Form1's Button3 is enabled only when the level rises above the previous nUndoMax.
            ' Example: with nUndoMax 5, a new value of 7 enables it and stores 7; a later 4 (with
            ' nSimIndex 2) disables it and stores 4.
            If CInt(NumericUpDown1.Value) > Form1.nUndoMax Then
                Form1.Button3.Enabled = True
            Else
                Form1.Button3.Enabled = False
            End If
            Form1.nUndoMax = CInt(NumericUpDown1.Value)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AddApostropheItem()
    End Sub

    '---- apostrophes

    Private Sub AddApostropheItem()

        Dim sInputText As String = ""
        Dim nItemNo As Integer = 0
        Dim bFlag As Boolean = False
        Dim sError As String = ""


        ' Input1 is a shared dialog, so its text box is cleared before it is shown. The result is
        ' read only when Input1.bValid is set.
        Input1.TextBox1.Text = sInputText
        Input1.ShowDialog()

        If Input1.bValid Then

            sInputText = Trim(Input1.TextBox1.Text)
            bFlag = True
            ' The checks run in order, and each failure overwrites sError, so the message shows
            ' the last failed check. Example: with "it's" already listed, entering "it's" passes
            ' the apostrophe test but fails the duplicate test.
            If sInputText = "" Then
                bFlag = False
                sError = "No word entered."
            Else
                If InStr(sInputText, "'") = 0 Then
                    bFlag = False
                    sError = "The word entered does not contain an apostrophe."
                End If
            End If

            For nItemNo = 0 To ListBox1.Items.Count - 1
                If sInputText = ListBox1.Items(nItemNo) Then
                    bFlag = False
                    sError = sInputText & " is already in the list."
                End If
            Next

            If Input1.bValid And bFlag Then
                ListBox1.Items.Add(sInputText)
                TextBox10.Text = ListBox1.Items.Count.ToString
            Else
                MessageBox.Show(sError, "Problem adding word", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DeleteApostropheItem()
    End Sub

    Private Sub DeleteApostropheItem()
        Dim bFlag As Boolean = True
        Dim nItemNo As Integer = 0

        If ListBox1.Items.Count > 0 Then
            ' Confirmation is asked only when CheckBox47 is checked, and cancelling leaves the
            ' list untouched.
            If CheckBox47.Checked Then
                If MessageBox.Show("Do you wish to delete this word?", "Delete Word", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                    bFlag = False
                End If
            End If
            If ListBox1.SelectedIndex >= 0 And bFlag Then
                nItemNo = ListBox1.SelectedIndex
                ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
                TextBox10.Text = ListBox1.Items.Count.ToString
                ' Selection stays on the same index, or moves to the new last item when the last
                ' one was removed. Example: deleting index 2 of 3 items leaves 2 items and selects
                ' index 1. Deleting the only item gives -1, and nothing is selected.
                If nItemNo >= ListBox1.Items.Count Then nItemNo = ListBox1.Items.Count - 1
                If nItemNo >= 0 Then ListBox1.SetSelected(nItemNo, True)
            End If
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim bFlag As Boolean = True

        If CheckBox47.Checked Then
            If MessageBox.Show("Do you wish to load the default list?", "Default Apostrophe List", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                bFlag = False
            End If
        End If
        ' Load_List clears ListBox1 first, so the default list replaces the current entries.
        ' Form1's array changes only on a later save.
        If bFlag Then Load_List(Form1.sArrayDefault)
    End Sub

    Private Sub Load_List(ByVal sArray() As String)
        Dim nItemNo As Integer = 0
        ' Refills ListBox1 from scratch. Empty and Nothing entries are skipped, so the trailing
        ' slot from Save_Apostrophes never becomes an item. TextBox10 shows the count, and the
        ' first item is selected.
        ListBox1.Items.Clear()

        For nItemNo = 0 To sArray.Length - 1
            If sArray(nItemNo) <> "" Then
                ListBox1.Items.Add(sArray(nItemNo))
            End If
        Next
        TextBox10.Text = ListBox1.Items.Count.ToString
        If ListBox1.Items.Count > 0 Then ListBox1.SetSelected(0, True)
        ListBox1.Focus()

    End Sub


    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' CheckedChanged fires on the button losing its check as well as on the one gaining it, so
        ' moving between RadioButton4, 5 and 6 calls Form1.MoveRow(0) twice.
        Form1.MoveRow(0)
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Form1.MoveRow(0)
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Form1.MoveRow(0)
    End Sub

    Private Sub CheckBox13_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        Form1.CheckMP3Save()
    End Sub

    Private Sub CheckBox40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox40.CheckedChanged
        ' Shows or hides Form1's Button23, Button24 and Label19 together, and the change takes
        ' effect at once.
        If CheckBox40.Checked Then
            Form1.Button23.Visible = True
            Form1.Button24.Visible = True
            Form1.Label19.Visible = True
        Else
            Form1.Button23.Visible = False
            Form1.Button24.Visible = False
            Form1.Label19.Visible = False
        End If
    End Sub

    Private Sub CheckBox41_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox41.CheckedChanged
        ' Checking shows Button25 and enables RenumberListToolStripMenuItem1. Unchecking only
        ' hides Button25 and leaves the menu item enabled.
        If CheckBox41.Checked Then
            Form1.Button25.Visible = True
            Form1.RenumberListToolStripMenuItem1.Enabled = True
        Else
            Form1.Button25.Visible = False
        End If
    End Sub


    '--------- templates

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        DoTemplateItem("")
    End Sub

    Private Sub DoTemplateItem(ByVal sTemplateItem As String)

        Dim sInputText As String = ""
        Dim nItemNo As Integer = 0
        Dim bFlag As Boolean = False
        Dim sError As String = ""


        Input2.TextBox1.Text = sTemplateItem
        ' An empty sTemplateItem means add. Anything else means an edit of the item at
        ' ListBox2.SelectedIndex, and the dialog title and label are set to match.
        If sTemplateItem = "" Then
            Input2.Text = "Add Template"
            Input2.Label1.Text = "Enter new template below"
        Else
            Input2.Text = "Edit Template"
            Input2.Label1.Text = "Edit template below"
        End If
        Input2.ShowDialog()

        If Input2.bValid Then

            sInputText = Trim(Input2.TextBox1.Text)
            bFlag = True
            If sInputText = "" Then
                bFlag = False
                sError = "No template entered."
            End If

            ' The duplicate test also runs for edits, so saving an edit with unchanged text
            ' matches the item itself. In that case the message is shown and the list is left as
            ' is.
            For nItemNo = 0 To ListBox2.Items.Count - 1
                If sInputText = ListBox2.Items(nItemNo) Then
                    bFlag = False
                    sError = sInputText & " is already in the list."
                End If
            Next

            If bFlag Then
                If sTemplateItem = "" Then
                    ListBox2.Items.Add(sInputText)
                Else
                    ' An edit replaces the item in place at the current selection, so its position
                    ' in the list is kept.
                    ListBox2.Items(ListBox2.SelectedIndex) = sInputText
                End If
                TextBox8.Text = ListBox2.Items.Count.ToString
            Else
                MessageBox.Show(sError, "Problem adding template", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        EditTemplateItem()
    End Sub

    Private Sub EditTemplateItem()
        ' With no selection, SelectedItem is Nothing, which VB compares as equal to "", so no
        ' dialog opens.
        If ListBox2.SelectedItem <> "" Then
            DoTemplateItem(ListBox2.Items(ListBox2.SelectedIndex))
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        DeleteTemplateItem()
    End Sub

    Private Sub DeleteTemplateItem()
        Dim bFlag As Boolean = True
        Dim nItemNo As Integer = 0

        If ListBox2.Items.Count > 0 Then
            ' Follows the same flow as DeleteApostropheItem, with CheckBox48 controlling the
            ' confirmation and TextBox8 showing the count.
            If CheckBox48.Checked Then
                If MessageBox.Show("Do you wish to delete this template?", "Delete Template", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                    bFlag = False
                End If
            End If
            If ListBox2.SelectedIndex >= 0 And bFlag Then
                nItemNo = ListBox2.SelectedIndex
                ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
                TextBox8.Text = ListBox2.Items.Count.ToString
                If nItemNo >= ListBox2.Items.Count Then nItemNo = ListBox2.Items.Count - 1
                If nItemNo >= 0 Then ListBox2.SetSelected(nItemNo, True)
            End If
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim bFlag As Boolean = True

        If CheckBox48.Checked Then
            If MessageBox.Show("Do you wish to load the default list?", "Default Template List", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
                bFlag = False
            End If
        End If
        If bFlag Then
            ' The checked radio button picks which default set is loaded. nTemplateNo is left as
            ' it is, so the next Save_Templates writes the defaults to the matching Form1 array.
            If RadioButton15.Checked Then
                Load_Template(Form1.sRegExSearchDefault)
            ElseIf RadioButton16.Checked Then
                Load_Template(Form1.sRegExReplaceDefault)
            ElseIf RadioButton17.Checked Then
                Load_Template(Form1.sDateDefault)
            ElseIf RadioButton18.Checked Then
                Load_Template(Form1.sTagDefault)
            ElseIf RadioButton19.Checked Then
                Load_Template(Form1.sReformatDefault)
            End If
        End If
    End Sub

    Private Sub Load_Template(ByVal sArray() As String)

        ListBox2.Items.Clear()
        ' Follows the same rules as Load_List: ListBox2 is cleared, empty entries are skipped,
        ' TextBox8 shows the count and the first item is selected.
        For i = 0 To sArray.Length - 1
            If sArray(i) <> "" Then
                ListBox2.Items.Add(sArray(i))
            End If
        Next
        TextBox8.Text = ListBox2.Items.Count.ToString
        If ListBox2.Items.Count > 0 Then ListBox2.SetSelected(0, True)
        ListBox2.Focus()

    End Sub


    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MoveTemplateItemUp()
    End Sub

    Private Sub MoveTemplateItemUp()
        Dim nSelectedIndex As Integer
        Dim sItem As String = ""

        nSelectedIndex = ListBox2.SelectedIndex

        ' Swaps the selected item with the one above and moves the selection with it, so repeated
        ' calls keep moving the same item. Index 0 or no selection (-1) does nothing.
        If nSelectedIndex > 0 Then
            sItem = ListBox2.Items(nSelectedIndex)
            ListBox2.Items(nSelectedIndex) = ListBox2.Items(nSelectedIndex - 1)
            ListBox2.Items(nSelectedIndex - 1) = sItem
            ListBox2.SelectedIndex = nSelectedIndex - 1
        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MoveTemplateItemDown()
    End Sub

    Private Sub MoveTemplateItemDown()
        Dim nSelectedIndex As Integer
        Dim sItem As String = ""

        nSelectedIndex = ListBox2.SelectedIndex

        ' Moves the item down only when an item is selected and it is not already the last one,
        ' keeping the selection on the moved item.
        If nSelectedIndex < ListBox2.Items.Count - 1 And nSelectedIndex >= 0 Then
            sItem = ListBox2.Items(nSelectedIndex)
            ListBox2.Items(nSelectedIndex) = ListBox2.Items(nSelectedIndex + 1)
            ListBox2.Items(nSelectedIndex + 1) = sItem
            ListBox2.SelectedIndex = nSelectedIndex + 1
        End If
    End Sub

    Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        ' Only the newly checked button acts; the button losing its check also raises
        ' CheckedChanged and is ignored here. ListBox2 is saved under the old nTemplateNo before
        ' it changes. If the two steps were swapped, the outgoing list would overwrite the search
        ' templates.
        If RadioButton15.Checked Then
            Save_Templates()
            nTemplateNo = 1
            Load_Template(Form1.sRegExSearchArray)
        End If
    End Sub

    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged
        ' Uses the same save-then-switch order as RadioButton15, with the replace templates as
        ' number 2.
        If RadioButton16.Checked Then
            Save_Templates()
            nTemplateNo = 2
            Load_Template(Form1.sRegExReplaceArray)
        End If
    End Sub

End Class
