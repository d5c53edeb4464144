' Maintains the Settings form's editable lists: prefixes in ListBox7 and ListBox3, single
' characters in ListBox4, find/substitute pairs in ListBox5 and code point mappings in ListBox8.
' Each list has an add routine, a delete routine and a load routine. Adds read text from the modal
' Input1, Dialog1 or Input2 forms, reject blanks and duplicates, append the entry and refresh the
' count text box beside the list. Deletes ask for confirmation only when that list's checkbox is
' ticked, then reselect a neighbouring item. Loads rebuild a list from a Form1 array, such as its
' defaults, and template radio buttons swap nTemplateNo after calling Save_Templates.
Imports System.Text.RegularExpressions
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

#Region "Form controls event handlers"
    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set, so only the
    ''' newly checked button acts.
    ''' </summary>
    Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.CheckedChanged
        If RadioButton17.Checked = True Then
            ' Save_Templates runs while nTemplateNo still holds the previous template number, so
            ' it is called before the number changes to 3.
            Save_Templates()
            nTemplateNo = 3
            Load_Template(Form1.sDateArray)
        End If
    End Sub
    Private Sub RadioButton18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.CheckedChanged
        If RadioButton18.Checked = True Then
            ' Same order as the other template buttons: Save_Templates is called before
            ' nTemplateNo becomes 4 and the tag array is loaded.
            Save_Templates()
            nTemplateNo = 4
            Load_Template(Form1.sTagArray)
        End If
    End Sub
    Private Sub RadioButton19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged
        If RadioButton19.Checked = True Then
            ' Same order again: Save_Templates is called before nTemplateNo becomes 5 and the
            ' reformat array is loaded.
            Save_Templates()
            nTemplateNo = 5
            Load_Template(Form1.sReformatArray)
        End If
    End Sub
    Private Sub CheckBox43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox43.CheckedChanged
        ' A ticked box switches off every tooltip shown through Form1.ToolTip1, and clearing the
        ' box switches them back on.
        If CheckBox43.Checked = true Then
            Form1.ToolTip1.Active = False
        Else
            Form1.ToolTip1.Active = True
        End If
    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        AddWordCaseItem()
    End Sub
    ''' <summary>
    ''' Adds one prefix to ListBox7 and keeps TextBox20 equal to the item count; the Button25 click
    ''' and the Insert key on ListBox7 both reach this routine.
    ''' </summary>
    Private Sub AddWordCaseItem()
        Dim i As Integer
        Dim bValid As Boolean
        Dim sEntry As String
        Dim s As String
        s = ""
        i = 0
        bValid = False
        sEntry = ""
        ' Input1 is reused between calls, so its text box is cleared before the dialog opens.
        Input1.TextBox1.Text = s
        Input1.ShowDialog()
        ' Nothing happens when the dialog closes without Input1.bValid set; no message is shown.
        If Input1.bValid Then
            s = Trim(Input1.TextBox1.Text)
            bValid = True
            ' Trim has already run, so input made only of spaces also counts as empty.
            If s = "" Then
                bValid = False
                sEntry = "No prefix entered."
            End If
            ' The loop does not stop at the first match, but the list never holds duplicates or
            ' blanks, so at most one item can match.
            For i = 0 To ListBox7.Items.Count - 1
                If s = ListBox7.Items(i) Then
                    bValid = False
                    sEntry = s & " is already in the list."
                End If
            Next
            If Input1.bValid And bValid Then
                ListBox7.Items.Add(s)
                TextBox20.Text = ListBox7.Items.Count.ToString
            Else
                ' sEntry holds whichever check failed last; with an empty entry and no list item
                ' equal to it, the message reads "No prefix entered."
                MessageBox.Show(sEntry, "Problem adding prefix", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        DeleteWordCaseItem()
    End Sub
    ''' <summary>
    ''' Removes the selected ListBox7 item and moves the selection to the item that slid into its
    ''' place, or to the new last item.
    ''' </summary>
    Private Sub DeleteWordCaseItem()
        Dim bVerify As Boolean
        Dim nPos As Integer
        bVerify = True
        nPos = 0
        If ListBox7.Items.Count > 0 Then
            ' CheckBox58 controls whether a delete or a default-list load on this list asks for
            ' confirmation first.
            If CheckBox58.Checked Then
                If MessageBox.Show("Do you wish to delete this prefix?", "Delete Prefix", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                    bVerify = False
                End If
            End If
            If ListBox7.SelectedIndex >= 0 And bVerify Then
                nPos = ListBox7.SelectedIndex
                ListBox7.Items.RemoveAt(ListBox7.SelectedIndex)
                TextBox20.Text = ListBox7.Items.Count.ToString
                ' With three items and index 2 removed, Count becomes 2 and nPos clamps to 1, the
                ' new last item.
                If nPos >= ListBox7.Items.Count Then
                    nPos = ListBox7.Items.Count - 1
                End If
                ' Removing the only item leaves Count 0 and nPos -1, so no selection is set.
                If nPos >= 0 Then
                    ListBox7.SetSelected(nPos, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces ListBox7's contents with Form1.sWordCaseArrayDefault, asking first only when
    ''' CheckBox58 is ticked.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim bVerify As Boolean
        bVerify = True
        If CheckBox58.Checked Then
            If MessageBox.Show("Do you wish to load the default list?", "Default Prefix List", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                bVerify = False
            End If
        End If
        If bVerify Then
            Load_WordCaseList(Form1.sWordCaseArrayDefault)
        End If
    End Sub
    ''' <summary>
    ''' Clears ListBox7 and refills it from sArray, skipping empty strings, then updates TextBox20,
    ''' selects the first item if there is one and gives the list focus.
    ''' </summary>
    Private Sub Load_WordCaseList(ByVal sArray() As String)
        Dim i As Integer
        i = 0
        ListBox7.Items.Clear()
        For i = 0 To sArray.Length - 1
            If sArray(i) <> "" Then ListBox7.Items.Add(sArray(i))
        Next
        TextBox20.Text = ListBox7.Items.Count.ToString
        If ListBox7.Items.Count > 0 Then ListBox7.SetSelected(0, True)
        ListBox7.Focus()
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        AddCaseItem()
    End Sub
    ''' <summary>
    ''' Same add logic as AddWordCaseItem, applied to ListBox3 with its count in TextBox11.
    ''' </summary>
    Private Sub AddCaseItem()
        Dim i As Integer
        Dim bValid As Boolean
        Dim sEntry As String
        Dim s As String
        s = ""
        i = 0
        bValid = False
        sEntry = ""
        Input1.TextBox1.Text = s
        Input1.ShowDialog()
        If Input1.bValid Then
            s = Trim(Input1.TextBox1.Text)
            bValid = True
            If s = "" Then
                bValid = False
                sEntry = "No prefix entered."
            End If
            For i = 0 To ListBox3.Items.Count - 1
                If s = ListBox3.Items(i) Then
                    bValid = False
                    sEntry = s & " is already in the list."
                End If
            Next
            If Input1.bValid And bValid Then
                ListBox3.Items.Add(s)
                TextBox11.Text = ListBox3.Items.Count.ToString
            Else
                MessageBox.Show(sEntry, "Problem adding prefix", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        DeleteCaseItem()
    End Sub
    ''' <summary>
    ''' Same delete and reselect logic as DeleteWordCaseItem for ListBox3; CheckBox49 controls the
    ''' confirmation prompt.
    ''' </summary>
    Private Sub DeleteCaseItem()
        Dim bVerify As Boolean
        Dim nPos As Integer
        bVerify = True
        nPos = 0
        If ListBox3.Items.Count > 0 Then
            If CheckBox49.Checked Then
                If MessageBox.Show("Do you wish to delete this prefix?", "Delete Prefix", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                    bVerify = False
                End If
            End If
            If ListBox3.SelectedIndex >= 0 And bVerify Then
                nPos = ListBox3.SelectedIndex
                ListBox3.Items.RemoveAt(ListBox3.SelectedIndex)
                TextBox11.Text = ListBox3.Items.Count.ToString
                If nPos >= ListBox3.Items.Count Then
                    nPos = ListBox3.Items.Count - 1
                End If
                If nPos >= 0 Then
                    ListBox3.SetSelected(nPos, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads ListBox3 from Form1.sCaseArrayDefault, asking first only when CheckBox49 is ticked.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim bVerify As Boolean
        bVerify = True
        If CheckBox49.Checked Then
            If MessageBox.Show("Do you wish to load the default list?", "Default Prefix List", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                bVerify = False
            End If
        End If
        If bVerify Then
            Load_CaseList(Form1.sCaseArrayDefault)
        End If
    End Sub
    ''' <summary>
    ''' Clears ListBox3 and refills it from sArray, skipping empty strings, then updates TextBox11
    ''' and selects and focuses the first item.
    ''' </summary>
    Private Sub Load_CaseList(ByVal sArray() As String)
        Dim i As Integer
        i = 0
        ListBox3.Items.Clear()
        For i = 0 To sArray.Length - 1
            If sArray(i) <> "" Then ListBox3.Items.Add(sArray(i))
        Next
        TextBox11.Text = ListBox3.Items.Count.ToString
        If ListBox3.Items.Count > 0 Then ListBox3.SetSelected(0, True)
        ListBox3.Focus()
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        AddCamelItem()
    End Sub
    ''' <summary>
    ''' Adds a single character to ListBox4, with its count kept in TextBox13.
    ''' </summary>
    Private Sub AddCamelItem()
        Dim s As String
        Dim i As Integer
        Dim bValid As Boolean
        Dim sEntry As String
        s = ""
        i = 0
        bValid = False
        sEntry = ""
        Input1.TextBox1.Text = s
        Input1.ShowDialog()
        If Input1.bValid Then
            ' Only the first character of the input is kept and nothing is trimmed, so "ab" adds
            ' "a" and " x" adds a space.
            s = Mid(Input1.TextBox1.Text, 1, 1)
            ' A space is stored as the text "{space}", which is also what the duplicate check
            ' below and Load_CamelList use for it.
            If s = " " Then s = "{space}"
            bValid = True
            If s = "" Then
                bValid = False
                sEntry = "No character entered."
            End If
            For i = 0 To ListBox4.Items.Count - 1
                If s = ListBox4.Items(i) Then
                    bValid = False
                    sEntry = s & " is already in the list."
                End If
            Next
            If Input1.bValid And bValid Then
                ListBox4.Items.Add(s)
                TextBox13.Text = ListBox4.Items.Count.ToString
            Else
                MessageBox.Show(sEntry, "Problem adding character", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        DeleteCamelItem()
    End Sub
    ''' <summary>
    ''' Same delete and reselect logic as the prefix lists, for ListBox4; CheckBox50 controls the
    ''' confirmation prompt.
    ''' </summary>
    Private Sub DeleteCamelItem()
        Dim bVerify As Boolean
        Dim nPos As Integer
        bVerify = True
        nPos = 0
        If ListBox4.Items.Count > 0 Then
            If CheckBox50.Checked Then
                If MessageBox.Show("Do you wish to delete this entry?", "Delete Entry", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                    bVerify = False
                End If
            End If
            If ListBox4.SelectedIndex >= 0 And bVerify Then
                nPos = ListBox4.SelectedIndex
                ListBox4.Items.RemoveAt(ListBox4.SelectedIndex)
                TextBox13.Text = ListBox4.Items.Count.ToString
                If nPos >= ListBox4.Items.Count Then
                    nPos = ListBox4.Items.Count - 1
                End If
                If nPos >= 0 Then
                    ListBox4.SetSelected(nPos, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads ListBox4 from Form1.sCamelArrayDefault, asking first only when CheckBox50 is ticked.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim bVerify As Boolean
        bVerify = True
        If CheckBox50.Checked Then
            If MessageBox.Show("Do you wish to load the default list?", "Default Entry List", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                bVerify = False
            End If
        End If
        If bVerify Then
            Load_CamelList(Form1.sCamelArrayDefault)
        End If
    End Sub
    Private Sub Load_CamelList(ByVal sArray() As String)
        Dim i As Integer
        i = 0
        ListBox4.Items.Clear()
        For i = 0 To sArray.Length - 1
            If sArray(i) <> "" Then
                ' Array entries that are a single space are shown as "{space}", matching what
                ' AddCamelItem stores for a typed space.
                If sArray(i) = " " Then
                    ListBox4.Items.Add("{space}")
                Else
                    ListBox4.Items.Add(sArray(i))
                End If
            End If
        Next
        TextBox13.Text = ListBox4.Items.Count.ToString
        If ListBox4.Items.Count > 0 Then ListBox4.SetSelected(0, True)
        ListBox4.Focus()
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        EditSubstItem()
    End Sub
    ''' <summary>
    ''' Opens the edit path of DoSubstItem for the selected ListBox5 entry; it does nothing when no
    ''' item is selected.
    ''' </summary>
    Private Sub EditSubstItem()
        If ListBox5.SelectedIndex >= 0 Then DoSubstItem(CStr(ListBox5.Items(ListBox5.SelectedIndex)))
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        DoSubstItem("")
    End Sub
    ''' <summary>
    ''' An empty sEntry adds a new find/substitute pair to ListBox5, and any other value edits the
    ''' selected pair. Entries are stored as the find text, then sHT padding, then "|", then the
    ''' substitute text.
    ''' </summary>
    Private Sub DoSubstItem(ByVal sEntry As String)
        Dim j As Integer
        Dim bNew As Boolean
        Dim bValid As Boolean
        Dim sArray(2) As String
        Dim sTemp As String
        Dim sTemp2 As String
        Dim sEntry2(2) As String
        Dim i As Integer
        j = 0
        i = 0
        bValid = False
        sTemp = ""
        ReDim sArray(2)
        ReDim sEntry2(2)
        If sEntry = "" Then
            bNew = True
            Dialog1.TextBox1.Text = ""
            Dialog1.TextBox2.Text = ""
            Dialog1.Text = "Add Substitute"
            Dialog1.Label1.Text = "Enter find text to add:"
            Dialog1.Label2.Text = "Enter text to substitute:"
            Dialog1.ShowDialog()
            ' Dialog1.bValid decides whether the input is used at all; when it is not set, neither
            ' a message nor a change follows.
            If Dialog1.bValid Then
                sArray(0) = Trim(Dialog1.TextBox1.Text)
                sArray(1) = Trim(Dialog1.TextBox2.Text)
                bValid = True
                If sArray(0) = "" Then
                    bValid = False
                    sTemp = "No find text entered."
                End If
                If bValid Then
                    For j = 0 To ListBox5.Items.Count - 1
                        ' The duplicate check compares only the find text, so stored entries are
                        ' split at "|" and the sHT padding is stripped before comparing.
                        sEntry2 = Split(CStr(ListBox5.Items(j)), "|")
                        sTemp2 = Replace(sEntry2(0), sHT, "")
                        If sArray(0) = sTemp2 Then
                            bValid = False
                            sTemp = sTemp2 & " is already in the list."
                        End If
                    Next
                    If bValid Then
                        sTemp2 = sArray(0)
                        ' The padding depends on the find text's length: under 8 characters it
                        ' gets two sHT, 8 to 15 get one, and 16 or more get none. For example,
                        ' "cat" becomes "cat" & sHT & sHT & "|dog".
                        If sArray(0).Length < 16 Then sTemp2 = sTemp2 & sHT
                        If sArray(0).Length < 8 Then sTemp2 = sTemp2 & sHT
                        sTemp2 = sTemp2 & "|" & sArray(1)
                        ListBox5.Items.Add(sTemp2)
                        TextBox15.Text = ListBox5.Items.Count.ToString
                        ' The new entry is selected so that it is the current item after the add.
                        ListBox5.SetSelected(ListBox5.Items.Count - 1, True)
                    End If
                End If
                ' sTemp is set only by a failed check, so the message appears only when the pair
                ' was rejected.
                If sTemp <> "" Then
                    MessageBox.Show(sTemp, "Problem adding item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            bNew = False
            ' The edit path keeps the find text fixed and replaces only the substitute text; the
            ' item at SelectedIndex is overwritten, and EditSubstItem has already made sure one is
            ' selected.
            sArray = Split(sEntry, "|")
            sArray(0) = Replace(sArray(0), sHT, "")
            Input2.Text = "Edit Substitute"
            Input2.Label1.Text = "Edit substitute text for '" & sArray(0) & "' below:"
            Input2.TextBox1.Text = sArray(1)
            Input2.ShowDialog()
            If Input2.bValid Then
                sTemp2 = sArray(0)
                If sArray(0).Length < 16 Then sTemp2 = sTemp2 & sHT
                If sArray(0).Length < 8 Then sTemp2 = sTemp2 & sHT
                ' The edited substitute text is trimmed here, the same as new entries.
                sTemp2 = sTemp2 & "|" & Trim(Input2.TextBox1.Text)
                ListBox5.Items(ListBox5.SelectedIndex) = sTemp2
            End If
        End If
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        DeleteSubstItem()
    End Sub
    ''' <summary>
    ''' Same delete and reselect logic as the other lists, for ListBox5; CheckBox52 controls the
    ''' confirmation prompt.
    ''' </summary>
    Private Sub DeleteSubstItem()
        Dim bVerify As Boolean
        Dim nPos As Integer
        bVerify = True
        nPos = 0
        If ListBox5.Items.Count > 0 Then
            If CheckBox52.Checked Then
                If MessageBox.Show("Do you wish to delete this entry?", "Delete Entry", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                    bVerify = False
                End If
            End If
            If ListBox5.SelectedIndex >= 0 And bVerify Then
                nPos = ListBox5.SelectedIndex
                ListBox5.Items.RemoveAt(ListBox5.SelectedIndex)
                TextBox15.Text = ListBox5.Items.Count.ToString
                If nPos >= ListBox5.Items.Count Then
                    nPos = ListBox5.Items.Count - 1
                End If
                If nPos >= 0 Then
                    ListBox5.SetSelected(nPos, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads ListBox5 from Form1.sSubstArrayDefault, asking first only when CheckBox52 is ticked.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim bVerify As Boolean
        bVerify = True
        If CheckBox52.Checked Then
            If MessageBox.Show("Do you wish to load the default list?", "Default Entry List", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                bVerify = False
            End If
        End If
        If bVerify Then
            Load_SubstList(Form1.sSubstArrayDefault)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds ListBox5 from "find|substitute" strings, adding the same sHT padding as DoSubstItem
    ''' so loaded entries and added entries match.
    ''' </summary>
    Private Sub Load_SubstList(ByVal sArray() As String)
        Dim i As Integer
        Dim s As String
        Dim sTemp(2) As String
        i = 0
        ReDim sTemp(2)
        ListBox5.Items.Clear()
        For i = 0 To sArray.Length - 1
            If sArray(i) <> "" Then
                ' The text after the first "|" is taken as the substitute, so each non-empty array
                ' entry needs at least one "|".
                sTemp = Split(sArray(i), "|")
                s = sTemp(0)
                If sTemp(0).Length < 16 Then s = s & sHT
                If sTemp(0).Length < 8 Then s = s & sHT
                s = s & "|" & sTemp(1)
                ListBox5.Items.Add(s)
            End If
        Next
        TextBox15.Text = ListBox5.Items.Count.ToString
        If ListBox5.Items.Count > 0 Then ListBox5.SetSelected(0, True)
        ListBox5.Focus()
    End Sub
    ''' <summary>
    ''' After an edit, the two labels are refreshed from the selected stored entry: Label20 shows
    ''' CodePointText of its hex part and Label21 shows its substitute text.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Dim sArray(2) As String
        Dim s As String
        EditUnicodeItem()
        If ListBox8.SelectedIndex >= 0 Then
            ReDim sArray(2)
            sArray = Split(CStr(ListBox8.Items(ListBox8.SelectedIndex)), "|")
            s = Replace(sArray(0), sHT, "")
            Label20.Text = CodePointText(s)
            Label21.Text = sArray(1)
        End If
    End Sub
    Private Sub EditUnicodeItem()
        If ListBox8.SelectedIndex >= 0 Then
            DoUnicodeItem(CStr(ListBox8.Items(ListBox8.SelectedIndex)))
        End If
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        DoUnicodeItem("")
    End Sub
    ''' <summary>
    ''' An empty sEntry adds a code point mapping to ListBox8, and any other value edits the
    ''' selected one. Entries are stored as uppercase hex, then sHT padding, then "|", then the
    ''' substitute text.
    ''' </summary>
    Private Sub DoUnicodeItem(ByVal sEntry As String)
        Dim j As Integer
        Dim bNew As Boolean
        Dim bValid As Boolean
        Dim sArray(2) As String
        Dim sTemp As String
        Dim sTemp2 As String
        Dim sEntry2(2) As String
        Dim i As Integer
        j = 0
        i = 0
        bValid = False
        sTemp = ""
        ReDim sArray(2)
        ReDim sEntry2(2)
        If sEntry = "" Then
            bNew = True
            Dialog1.TextBox1.Text = ""
            Dialog1.TextBox2.Text = ""
            Dialog1.Text = "Add Unicode"
            Dialog1.Label1.Text = "Enter Unicode code point to add:"
            Dialog1.Label2.Text = "Enter ANSI character to substitute:"
            Dialog1.ShowDialog()
            If Dialog1.bValid Then
                ' Uppercasing first lets lowercase hex such as "1f600" pass the A-F pattern below.
                sArray(0) = Trim(UCase(Dialog1.TextBox1.Text))
                sArray(1) = Trim(Dialog1.TextBox2.Text)
                bValid = True
                If sArray(0) = "" Then
                    bValid = False
                    sTemp = "No code point entered."
                End If
                ' The checks run in order and a later failure overwrites the message. "1F6000"
                ' passes the pattern but is reported as too long, and empty input fails the
                ' pattern, so it is reported as not hexadecimal.
                If sArray(0).Length > 5 Then
                    bValid = False
                    sTemp = "Code point entered is too long."
                End If
                If Not Regex.IsMatch(sArray(0), "^[0-9A-F]+$") Then
                    bValid = False
                    sTemp = "Code point entered is not hexadecimal."
                End If
                ' The duplicate scan runs only after the format checks pass; it compares the hex
                ' with each stored entry's first part after removing sHT.
                If bValid Then
                    For j = 0 To ListBox8.Items.Count - 1
                        sEntry2 = Split(CStr(ListBox8.Items(j)), "|")
                        sTemp2 = Replace(sEntry2(0), sHT, "")
                        If sArray(0) = sTemp2 Then
                            bValid = False
                            sTemp = "Code point " & sTemp2 & " is already in the list."
                        End If
                    Next
                End If
                If bValid Then
                    Label20.Text = CodePointText(sArray(0))
                    Label21.Text = sArray(1)
                    sTemp2 = sArray(0)
                    ' The hex text is at most five characters here, so a new entry always gets two
                    ' sHT.
                    If sArray(0).Length < 16 Then sTemp2 = sTemp2 & sHT
                    If sArray(0).Length < 8 Then sTemp2 = sTemp2 & sHT
                    sTemp2 = sTemp2 & "|" & sArray(1)
                    ListBox8.Items.Add(sTemp2)
                    TextBox21.Text = ListBox8.Items.Count.ToString
                    ListBox8.SetSelected(ListBox8.Items.Count - 1, True)
                Else
                    MessageBox.Show(sTemp, "Problem adding item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            bNew = False
            sArray = Split(sEntry, "|")
            sArray(0) = Replace(sArray(0), sHT, "")
            Input2.Text = "Edit Unicode"
            Input2.Label1.Text = "Edit ANSI text for codepoint " & sArray(0) & " below:"
            Input2.TextBox1.Text = sArray(1)
            Input2.ShowDialog()
            ' In the edit path, the code point is fixed and only the substitute text is replaced;
            ' that text is stored without Trim, so leading and trailing spaces are kept.
            If Input2.bValid Then
                Label20.Text = CodePointText(sArray(0))
                Label21.Text = sArray(1)
                bValid = True
                If bValid Then
                    sTemp2 = sArray(0)
                    If sArray(0).Length < 16 Then sTemp2 = sTemp2 & sHT
                    If sArray(0).Length < 8 Then sTemp2 = sTemp2 & sHT
                    sTemp2 = sTemp2 & "|" & Input2.TextBox1.Text
                    ListBox8.Items(ListBox8.SelectedIndex) = sTemp2
                End If
                ' Nothing in the edit path sets sTemp, so this message does not appear after an
                ' edit.
                If sTemp <> "" Then
                    MessageBox.Show(sTemp, "Problem editing item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        DeleteUnicodeItem()
    End Sub
    ''' <summary>
    ''' Same delete and reselect logic as the other lists, for ListBox8; CheckBox62 controls the
    ''' confirmation prompt.
    ''' </summary>
    Private Sub DeleteUnicodeItem()
        Dim bVerify As Boolean
        Dim nPos As Integer
        bVerify = True
        nPos = 0
        If ListBox8.Items.Count > 0 Then
            If CheckBox62.Checked Then
                If MessageBox.Show("Do you wish to delete this entry?", "Delete Entry", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                    bVerify = False
                End If
            End If
            If ListBox8.SelectedIndex >= 0 And bVerify Then
                nPos = ListBox8.SelectedIndex
                ListBox8.Items.RemoveAt(ListBox8.SelectedIndex)
                TextBox21.Text = ListBox8.Items.Count.ToString
                If nPos >= ListBox8.Items.Count Then
                    nPos = ListBox8.Items.Count - 1
                End If
                If nPos >= 0 Then
                    ListBox8.SetSelected(nPos, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads ListBox8 from Form1.sUnicodeArrayDefault, asking first only when CheckBox62 is
    ''' ticked.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Dim bVerify As Boolean
        bVerify = True
        If CheckBox62.Checked Then
            If MessageBox.Show("Do you wish to load the default list?", "Default Entry List", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                bVerify = False
            End If
        End If
        If bVerify Then
            Load_UnicodeList(Form1.sUnicodeArrayDefault)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds ListBox8 from "character|substitute" strings, changing each character into the hex
    ''' form that DoUnicodeItem stores.
    ''' </summary>
    Private Sub Load_UnicodeList(ByVal sArray() As String)
        Dim i As Integer
        Dim s As String
        Dim sTemp(2) As String
        i = 0
        ReDim sTemp(2)
        ListBox8.Items.Clear()
        For i = 0 To sArray.Length - 1
            If sArray(i) <> "" Then
                sTemp = Split(sArray(i), "|")
                ' Default entries hold the character itself, which is stored here as uppercase hex
                ' with no leading zeros; "A" gives 65 and then "41". Padding is measured on the
                ' source character, not on the hex text, so a single character always gets two
                ' sHT.
                s = CodePointHex(sTemp(0))
                If sTemp(0).Length < 16 Then s = s & sHT
                If sTemp(0).Length < 8 Then s = s & sHT
                s = s & "|" & sTemp(1)
                ListBox8.Items.Add(s)
                ' The first entry is selected only when sArray(0) is non-empty; its labels show
                ' the raw character rather than CodePointText of the hex.
                If i = 0 Then
                    ListBox8.SetSelected(0, True)
                    Label20.Text = sTemp(0)
                    Label21.Text = sTemp(1)
                End If
            End If
        Next
        TextBox21.Text = ListBox8.Items.Count.ToString
        ListBox8.Focus()
    End Sub
    ''' <summary>
    ''' Delete and Insert on ListBox1 run the apostrophe list's delete and add routines; Handled
    ''' keeps the list box from also processing the key.
    ''' </summary>
    Private Sub ListBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteApostropheItem()
            e.Handled = True
        ElseIf e.KeyValue = Keys.Insert Then
            AddApostropheItem()
            e.Handled = True
        End If
    End Sub
    Private Sub ListBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteTemplateItem()
            e.Handled = True
        ElseIf e.KeyValue = Keys.Insert Then
            DoTemplateItem("")
            e.Handled = True
        ElseIf e.KeyValue = nAlt Then
            bAltFlag = True
        ElseIf e.KeyValue = Keys.Up And bAltFlag Then
            MoveTemplateItemUp()
            e.Handled = True
        ElseIf e.KeyValue = Keys.Down And bAltFlag Then
            MoveTemplateItemDown()
            e.Handled = True
        End If
    End Sub
    Private Sub ListBox2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyUp
        If e.KeyValue = nAlt Then bAltFlag = False
    End Sub
    ''' <summary>
    ''' Insert and Delete on ListBox7 run the same routines as its Add and Delete buttons.
    ''' </summary>
    Private Sub ListBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox7.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteWordCaseItem()
            e.Handled = True
        ElseIf e.KeyValue = Keys.Insert Then
            AddWordCaseItem()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Insert and Delete on ListBox3 run the same routines as its Add and Delete buttons.
    ''' </summary>
    Private Sub ListBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox3.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteCaseItem()
            e.Handled = True
        ElseIf e.KeyValue = Keys.Insert Then
            AddCaseItem()
            e.Handled = True
        End If
    End Sub
#End Region

End Class
