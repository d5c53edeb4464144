' Sets up the main window and its option state. On load it shapes the grid, sets the number limits
' of the Settings window, hides or disables controls until they are needed, loads the working
' option values from their defaults, and then calls Initialise. Initialise runs ReadIni and the
' menu loaders before it reads Settings check boxes to decide sizes and visibility. SetDefaults
' resets form, Settings and SaveOptions controls to fixed values. SetupRenumber, SetupFontSize and
' CheckMP3Save each show or enable a group of controls from one Settings check box. Helpers test
' for or strip the characters in sReservedChars and split a string into quote-aware arguments.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "check_states"
    'checkstate to integer
    Private Function nChk(ByVal CheckState As String) As Integer
        ' Gives 1 only for the text "Checked" or "1" and 0 for anything else, so "Unchecked",
        ' "Indeterminate" or an empty string all give 0.
        Return If((CheckState = "Checked") Or (CheckState = "1"), 1, 0)
    End Function
#End Region

#Region "functions"
    ''' <summary>
    ''' Returns False at the first entry of sReservedChars found anywhere in sString, and True only
    ''' when no entry occurs, so an empty string passes.
    ''' </summary>
    Public Function CheckReservedChars(ByVal sString As String) As Boolean
        For i As Integer = 0 To sReservedChars.Length - 1
            ' InStr gives the 1-based position of the match or 0 when absent, and any nonzero
            ' position counts as True here; the binary compare makes the test case-sensitive.
            If InStr(sString, sReservedChars(i), CompareMethod.Binary) Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Strips every occurrence of each sReservedChars entry in turn, so the result passes
    ''' CheckReservedChars for single-character entries.
    ''' </summary>
    Public Function RemoveReservedChars(ByVal sString As String) As String
        For i As Integer = 0 To sReservedChars.Length - 1
            sString = Replace(sString, sReservedChars(i), "")
        Next
        Return sString
    End Function
    ''' <summary>
    ''' SetupRenumber and SetupFontSize run before Initialise, so they read the Settings check boxes
    ''' before ReadIni and the menu loaders have been called.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'allow changing the tables
        Form.CheckForIllegalCrossThreadCalls = False
        'remove row header
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowHeadersVisible = False
        'align grid values
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Label6.Text = ""
        UndoSimulateToolStripMenuItem.Enabled = False
        UndoRenameToolStripMenuItem.Enabled = False
        Randomize() 'random numbers differ from one start to the next
        'renumber setup
        Settings.NumericUpDown1.Minimum = nMin
        Settings.NumericUpDown1.Maximum = nMax
        Settings.NumericUpDown3.Minimum = nDayMin
        Settings.NumericUpDown3.Maximum = nDayMax
        Settings.NumericUpDown4.Minimum = nMonthMin
        Settings.NumericUpDown4.Maximum = nMonthMax
        Settings.NumericUpDown5.Minimum = nYearMin
        Settings.NumericUpDown5.Maximum = nYearMax
        Settings.NumericUpDown6.Minimum = nMinRate
        Settings.NumericUpDown6.Maximum = nMaxRate
        Settings.NumericUpDown7.Minimum = nMinDelay
        Settings.NumericUpDown7.Maximum = nMaxDelay
        Settings.TextBox23.Text = sUnicode
        'hide first toolbar items until table is populated
        SetupRenumber()
        SetupFontSize()
        CheckBox5.Visible = False
        ComboBox5.Visible = False
        ComboBox6.Visible = False
        ComboBox7.Visible = False
        ComboBox8.Visible = False
        Button12.Visible = False
        Button13.Visible = False
        ProgressBar1.Visible = False
        CheckBox21.Enabled = False
        CheckBox22.Enabled = False
        CheckBox23.Enabled = False
        CheckBox30.Enabled = False
        Label16.Text = "Auto"
        Label16.Visible = True
        'initialise arrays with defaults
        sUnicodeArray = sUnicodeArrayDefault
        sArray = sArrayDefault
        sCaseArray = sCaseArrayDefault
        sWordCaseArray = sWordCaseArrayDefault
        sCamelArray = sCamelArrayDefault
        sSubstArray = sSubstArrayDefault
        sRegExSearchArray = sRegExSearchDefault
        sRegExReplaceArray = sRegExReplaceDefault
        sDateArray = sDateDefault
        sTagArray = sTagDefault
        sReformatArray = sReformatDefault
        ' The check box and radio button states are copied one element at a time into three rows
        ' of the two-dimensional arrays, ten check boxes and three radio buttons per row.
        For i As Integer = 0 To 9
            bCheckBox(0, i) = bCheckBoxDefault1(i)
            bCheckBox(1, i) = bCheckBoxDefault2(i)
            bCheckBox(2, i) = bCheckBoxDefault3(i)
        Next
        For i As Integer = 0 To 2
            bRadioButton(0, i) = bRadioButtonDefault1(i)
            bRadioButton(1, i) = bRadioButtonDefault2(i)
            bRadioButton(2, i) = bRadioButtonDefault3(i)
        Next
        'initialise delimiter name
        sTitle(0) = sTitleDefault1
        sDelim(0) = sDelimDefault1
        sTitle(1) = sTitleDefault2
        sDelim(1) = sDelimDefault2
        sTitle(2) = sTitleDefault3
        sDelim(2) = sDelimDefault3
        'set application path
        sAppPath = System.Windows.Forms.Application.StartupPath + "\"
        'enable tooltips
        ToolTip1.Active = True
        'help section
        Help.WebBrowser1.Visible = False
        Help.TabControl1.Visible = True
        Help.RadioButton1.Checked = True
        DataGridView1.Enabled = True
        DataGridView1.ReadOnly = True
        ' Called only after the defaults above are in place and the Settings ranges are set.
        Initialise()
        'picture box
        PictureBox1.Visible = False
        Button19.Visible = False
        Button20.Visible = False
        Button38.Visible = False
        Label25.Visible = False
        bImageFromFile = False
        'unicode search page
        If sUnicode = "" Then
            ' Settings.TextBox23 was filled from sUnicode earlier in this method, before this
            ' fallback, so it can still be empty while the browser is sent to the default page.
            sUnicode = sUnicodeDefault
        End If
        Form2.WebBrowser1.Navigate(sUnicode)
        ToolTip1.SetToolTip(TableLayoutPanel1, "")
    End Sub

    ''' <summary>
    ''' Splits at spaces outside double quotes; the quote characters themselves are kept, so a "b c"
    ''' d gives three items: a, "b c" with its quotes, and d. An unclosed quote puts the rest of the
    ''' string into the last item.
    ''' </summary>
    Function SplitQuotedArgs(ByVal args As String) As String()
        Dim i As Integer, QINARG As Boolean = False
        Dim arg As String, nArgs = 0
        ' Each run of spaces becomes one space, and leading and trailing spaces are removed so
        ' they don't create empty arguments.
        args = Trim(System.Text.RegularExpressions.Regex.Replace(args, " {2,}", " "))
        ' A string of n characters can hold at most n arguments, so n slots are enough before the
        ' array is trimmed; an empty string gives an empty array here.
        Dim argv(Len(args) - 1) As String
        For i = 1 To Len(args)
            arg = Mid$(args, i, 1)
            Select Case arg
                Case """"
                    QINARG = Not QINARG
                Case " "
                    ' Both statements belong to the If, so a space inside quotes falls through and
                    ' is appended to the current argument. Because runs of spaces were collapsed
                    ' first, two spaces inside quotes also become one.
                    If Not QINARG Then nArgs = nArgs + 1 : GoTo don1
                Case Else
            End Select
            argv(nArgs) = argv(nArgs) & arg
don1:
        Next
        ' Keeps the nArgs + 1 filled slots; for an empty input this leaves one slot holding
        ' Nothing.
        ReDim Preserve argv(nArgs)
        SplitQuotedArgs = argv
    End Function
    ''' <summary>
    ''' ReadIni and the menu loaders run first; only then are the Settings check boxes read.
    ''' nUndoMax comes from Settings.NumericUpDown1, whose range Form1_Load limits to nMin to nMax.
    ''' </summary>
    Public Sub Initialise()
        ReadIni()
        LoadRegExSearchMenu()
        LoadRegExReplaceMenu()
        LoadDateMenu()
        LoadTagMenu()
        LoadReformatMenu()
        'view pages
        If Settings.CheckBox18.Checked Then
            ' With CheckBox18 checked the window is put back to its default size on each call.
            Width = Default_Width
            Height = Default_Height
        End If
        If Settings.CheckBox55.Checked Then
            Button15.Visible = True
            Button16.Visible = True
        Else
            Button15.Visible = False
            Button16.Visible = False
        End If
        If Settings.CheckBox40.Checked Then
            Button23.Visible = True
            Button24.Visible = True
            Label19.Visible = True
        Else
            Button23.Visible = False
            Button24.Visible = False
            Label19.Visible = False
        End If
        'row height
        If (nRowHeight - nRowMinHeight) > 9 Then
            ' Pads the row height offset to two digits: an offset of 12 shows "12", 9 shows "09",
            ' since only values above 9 skip the leading zero.
            Label19.Text = (nRowHeight - nRowMinHeight).ToString
        Else
            Label19.Text = "0" + (nRowHeight - nRowMinHeight).ToString
        End If
        ' The row template only shapes rows the grid adds from now on.
        DataGridView1.RowTemplate.Height = nRowHeight
        'undo max size
        nUndoMax = Settings.NumericUpDown1.Value
        'auto extension
        If Settings.CheckBox12.Checked Then
            ' Button14 is enabled only while Settings.CheckBox12 is checked.
            Button14.Enabled = True
        Else
            Button14.Enabled = False
        End If
        'mp3 tag items
        CheckMP3Save()
    End Sub
    ''' <summary>
    ''' Resets controls to fixed values without calling Initialise, so visibility that Initialise
    ''' derives from these check boxes changes only when Initialise next runs.
    ''' </summary>
    Public Sub SetDefaults()
        bHtmlHelpMode = False
        Settings.CheckBox18.CheckState = CheckState.Unchecked
        Width = 750
        Height = 520
        Settings.CheckBox19.CheckState = CheckState.Unchecked
        Button21.ForeColor = Color.Gray
        Button22.ForeColor = Color.Gray
        Button7.ForeColor = Color.Gray
        CheckBox19.Checked = False
        CheckBox19.Visible = False
        ToolTip1.SetToolTip(Button21, "Check Select to enable")
        ToolTip1.SetToolTip(Button22, "Check Select to enable")
        ToolTip1.SetToolTip(Button7, "Check Select to enable")
        ' Only the stored height changes here; Initialise copies nRowHeight into the grid row
        ' template.
        nRowHeight = 20
        Settings.CheckBox9.CheckState = CheckState.Checked
        Settings.CheckBox10.CheckState = CheckState.Checked
        Settings.CheckBox1.CheckState = CheckState.Unchecked
        Settings.CheckBox2.CheckState = CheckState.Unchecked
        Settings.CheckBox3.CheckState = CheckState.Unchecked
        Settings.CheckBox4.CheckState = CheckState.Unchecked
        Settings.CheckBox5.CheckState = CheckState.Checked
        Settings.CheckBox8.CheckState = CheckState.Unchecked
        Settings.CheckBox6.CheckState = CheckState.Checked
        Settings.CheckBox7.CheckState = CheckState.Checked
        Settings.CheckBox11.CheckState = CheckState.Checked
        Settings.CheckBox12.CheckState = CheckState.Unchecked
        Settings.CheckBox13.CheckState = CheckState.Unchecked
        Settings.CheckBox14.CheckState = CheckState.Unchecked
        Settings.CheckBox15.CheckState = CheckState.Unchecked
        Settings.CheckBox16.CheckState = CheckState.Unchecked
        Settings.CheckBox17.CheckState = CheckState.Unchecked
        Settings.CheckBox39.CheckState = CheckState.Checked
        Settings.CheckBox40.CheckState = CheckState.Checked
        Settings.CheckBox41.CheckState = CheckState.Checked
        Settings.CheckBox42.CheckState = CheckState.Checked
        Settings.CheckBox43.CheckState = CheckState.Unchecked
        Settings.CheckBox44.CheckState = CheckState.Checked
        Settings.CheckBox45.CheckState = CheckState.Unchecked
        Settings.CheckBox46.CheckState = CheckState.Checked
        Settings.CheckBox47.CheckState = CheckState.Checked
        Settings.CheckBox48.CheckState = CheckState.Checked
        Settings.CheckBox49.CheckState = CheckState.Checked
        Settings.CheckBox50.CheckState = CheckState.Checked
        Settings.CheckBox51.CheckState = CheckState.Checked
        Settings.CheckBox58.CheckState = CheckState.Checked
        Settings.CheckBox59.CheckState = CheckState.Checked
        Settings.TextBox9.Text = "-"
        ' These values must lie within the limits set in Form1_Load.
        Settings.NumericUpDown1.Value = nDefault
        Settings.CheckBox56.CheckState = CheckState.Checked
        Settings.NumericUpDown6.Value = nDefaultRate
        Settings.NumericUpDown7.Value = nDefaultDelay
        SaveOptions.TextBox1.Text = "FFR Plus File List"
        SaveOptions.CheckBox1.CheckState = CheckState.Checked
        SaveOptions.CheckBox2.CheckState = CheckState.Checked
        SaveOptions.CheckBox3.CheckState = CheckState.Checked
        SaveOptions.CheckBox4.CheckState = CheckState.Checked
        SaveOptions.CheckBox5.CheckState = CheckState.Checked
        SaveOptions.CheckBox6.CheckState = CheckState.Unchecked
        SaveOptions.CheckBox7.CheckState = CheckState.Unchecked
        SaveOptions.CheckBox8.CheckState = CheckState.Unchecked
        SaveOptions.CheckBox9.CheckState = CheckState.Unchecked
        SaveOptions.CheckBox10.CheckState = CheckState.Unchecked
        bPageOrientation = False
        nLeftMargin = 200
        nRightMargin = 200
        nTopMargin = 200
        nBottomMargin = 200
        SaveOptions.RadioButton1.Checked = True
        SaveOptions.TextBox2.Text = ","
    End Sub
    Public Sub SetupRenumber()
        ' Both menu items start disabled; only the renumber item and Button25 come back on with
        ' Settings.CheckBox41, while undo renumber stays off.
        RenumberListToolStripMenuItem1.Enabled = False
        UndoRenumberToolStripMenuItem1.Enabled = False
        Button25.Visible = False
        If Settings.CheckBox41.Checked Then
            RenumberListToolStripMenuItem1.Enabled = True
            Button25.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Buttons 43 to 45 are hidden first and shown together only when Settings.CheckBox66 is
    ''' checked.
    ''' </summary>
    Public Sub SetupFontSize()
        Button43.Visible = False
        Button44.Visible = False
        Button45.Visible = False
        If Settings.CheckBox66.Checked Then
            Button43.Visible = True
            Button44.Visible = True
            Button45.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Settings.CheckBox13 enables or disables the whole group of tag controls at once, and
    ''' CheckTagTooltip then runs in both cases.
    ''' </summary>
    Public Sub CheckMP3Save()
        If Settings.CheckBox13.Checked Then
            CheckBox10.Enabled = True
            Label11.Enabled = True
            Label12.Enabled = True
            Label13.Enabled = True
            Label14.Enabled = True
            TextBox5.Enabled = True
            TextBox6.Enabled = True
            TextBox7.Enabled = True
            TextBox8.Enabled = True
            TextBox9.Enabled = True
            ComboBox3.Enabled = True
            ComboBox4.Enabled = True
        Else
            CheckBox10.Enabled = False
            Label11.Enabled = False
            Label12.Enabled = False
            Label13.Enabled = False
            Label14.Enabled = False
            TextBox5.Enabled = False
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            TextBox8.Enabled = False
            TextBox9.Enabled = False
            ComboBox3.Enabled = False
            ComboBox4.Enabled = False
        End If
        CheckTagTooltip()
    End Sub
#End Region

End Class
