' Reads a sectioned .ini-style text file line by line and pushes its contents into controls on the
' Settings, Help and SaveOptions forms, into controls on this form, and into shared arrays and
' fields. ReadIni first picks the file's location, checking the application folder and then a
' fixed subfolder of LOCALAPPDATA, and marks on the Settings form which one it found. It then
' walks the file once. A bracketed header line switches the current section through a set of
' Boolean flags. Every other line is read either as a key=value setting or as a list entry for the
' current section. List sections only load when the matching Settings checkbox is already checked
' as their lines are read, so the [settings] section that sets those checkboxes has to come
' earlier in the file for its choices to apply.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 on every path, whether or not a file was found and read, so the result gives the
    ''' caller no information; all the work is done through side effects on forms and shared fields.
    ''' With no As clause, the declared return type is Object. Exceptions from CInt, CDbl, CBool or
    ''' array indexing are not caught here, so they pass straight to the caller.
    ''' </summary>
    Private Function ReadIni()

        'create the variable
        Dim readLine As String = ""

        'create array to hold key value pairs
        Dim keyValue(2) As String

        'set flags to false
        Dim bSettings As Boolean = False
        Dim bApostrophes As Boolean = False
        Dim bTemplates1 As Boolean = False
        Dim bTemplates2 As Boolean = False
        Dim bTemplates3 As Boolean = False
        Dim bTemplates4 As Boolean = False
        Dim bTemplates5 As Boolean = False
        Dim bWordCase As Boolean = False
        Dim bCaseWords As Boolean = False
        Dim bCamelChars As Boolean = False
        Dim bSubstList As Boolean = False
        Dim bUnicodeList As Boolean = False

        'set up the array index to a zero value
        Dim index As Integer = 0

        ' This is read from the environment on each call. If LOCALAPPDATA is unset the value is
        ' Nothing, concatenation treats it as empty, and the second candidate path becomes
        ' root-relative on the current drive.
        Dim LocalAppData As String = Environment.GetEnvironmentVariable("LOCALAPPDATA")

        'first check if the ini file exists in the application folder
        Dim foldername As String = sAppPath
        ' The application folder wins when both copies exist. sAppPath is joined to sIniFileName
        ' with no separator added, so sAppPath must already end in a path separator for this test
        ' to find the file.
        If My.Computer.FileSystem.FileExists(foldername & sIniFileName) Then
            'put details on Settings form It is empty when a new version overwrites it. Is always in app folder
            Settings.RadioButton2.Checked = True 'application selected
        Else
            ' The second candidate keeps a trailing backslash, because the existence test and the
            ' StreamReader below simply append sIniFileName to it.
            foldername = LocalAppData & "\FFR Plus\"
            If My.Computer.FileSystem.FileExists(foldername & sIniFileName) Then
                'put details on Settings form
                Settings.RadioButton1.Checked = True 'Roaming selected
            Else
                ' An empty folder name is the signal tested below that no file exists. Reading is
                ' then skipped entirely, and every control and array keeps whatever state it
                ' already had, apart from the radio button set on the next line.
                foldername = ""
                'if iniFile doesn't exist, then default is to save to application folder
                Settings.RadioButton3.Checked = True 'default is Application selected
            End If
        End If

        'put details on Settings form
        Settings.Label17.Text = sAppPath
        ' Both candidate locations are written to the Settings form regardless of which one, if
        ' either, held the file.
        Settings.Label18.Text = LocalAppData & "\FFR Plus\"

        If foldername <> "" Then
            Dim objReader As StreamReader
            ' StreamReader opened from a path detects a byte-order mark and otherwise decodes as
            ' UTF-8. The reader is closed only after the loop has finished.
            objReader = New StreamReader(foldername & sIniFileName)

            'Loops through the ini file and treats each line according to the heading it falls into
            While objReader.Peek <> -1
                'reads an entire line at a time from the .ini file
                readLine = objReader.ReadLine()

                ' Each whole line is compared with the header texts exactly. A header with leading
                ' or trailing spaces, or any other bracketed text, matches none of them and falls
                ' to Case Else, where it is handled as data for whichever section is current.
                Select Case readLine

                    ' Each header case sets its own flag and clears all the others, so at most one
                    ' flag is True at a time, and Case Else relies on that to decide what a data
                    ' line means. [settings] is the only header that leaves index alone. index
                    ' only counts entries within list sections, and every list header resets it to
                    ' 0 so that section's first entry goes to element 0.
                    Case "[settings]"
                        bSettings = True
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                    ' The list box is cleared before any entry is read, and only when the save
                    ' option is on. CheckBox39 is set by the SaveApostrophes key in [settings], so
                    ' file order decides the outcome: if [apostrophes] came before [settings], the
                    ' checkbox would still hold its earlier state when this test ran.
                    Case "[apostrophes]"
                        index = 0
                        bSettings = False
                        bApostrophes = True
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting to save the apostrophe list is turned on, the arrays are allowed to load up and clear the committed apostrophes.
                        If Settings.CheckBox39.Checked Then Settings.ListBox1.Items.Clear()

                    ' All five template headers clear the same ListBox2. Their entries fill arrays
                    ' only, and nothing in this method adds items back to ListBox2, so after
                    ' loading it is empty whenever CheckBox42 is checked and any template header
                    ' is present.
                    Case "[templates1]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = True
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save templates is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox42.Checked Then Settings.ListBox2.Items.Clear()

                    ' The entries of this second template section go to sRegExReplaceArray. Each
                    ' template section has its own array, but all five are gated by the single
                    ' CheckBox42.
                    Case "[templates2]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = True
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save templates is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox42.Checked Then Settings.ListBox2.Items.Clear()

                    ' The entries of the third template section go to sDateArray.
                    Case "[templates3]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = True
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save templates is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox42.Checked Then Settings.ListBox2.Items.Clear()

                    ' The entries of the fourth template section go to sTagArray.
                    Case "[templates4]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = True
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save templates is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox42.Checked Then Settings.ListBox2.Items.Clear()

                    ' The entries of the fifth template section go to sReformatArray.
                    Case "[templates5]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = True
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save templates is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox42.Checked Then Settings.ListBox2.Items.Clear()

                    ' The word-case list is gated by CheckBox59 and fills sWordCaseArray and
                    ' ListBox7 together.
                    Case "[wordcase]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = True
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save WordCases is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox59.Checked Then Settings.ListBox7.Items.Clear()

                    ' If a header such as this one appears twice, index restarts at 0 and the list
                    ' box is cleared again. The second section's entries then overwrite the array
                    ' from element 0, and the ReDim Preserve trims it, so only the last occurrence
                    ' of the section survives.
                    Case "[casewords]" 'Used to store the Capitalisation array
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = True
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save templates is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox46.Checked Then Settings.ListBox3.Items.Clear()

                    ' The camel-case list is gated by CheckBox51 and fills sCamelArray and
                    ' ListBox4 together.
                    Case "[camelchars]" 'Used to store the Capitalisation Camel Case array
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = True
                        bSubstList = False
                        bUnicodeList = False

                        'If the setting in the .exe to save templates is turned on, the arrays are allowed to load up and clear the comitted templates.
                        If Settings.CheckBox51.Checked Then Settings.ListBox4.Items.Clear()

                    ' The substitution list is gated by CheckBox53. Its entries are pipe-separated
                    ' pairs, handled further down.
                    Case "[substlist]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = True
                        bUnicodeList = False

                        'If the setting in the .exe to save the substitution list is turned on, the arrays are allowed to load up and clear the previous list.
                        If Settings.CheckBox53.Checked Then Settings.ListBox5.Items.Clear()

                    ' The unicode list is gated by CheckBox63. Its entries are pipe-separated
                    ' pairs whose left part is converted before it is stored.
                    Case "[unicodelist]"
                        index = 0
                        bSettings = False
                        bApostrophes = False
                        bTemplates1 = False
                        bTemplates2 = False
                        bTemplates3 = False
                        bTemplates4 = False
                        bTemplates5 = False
                        bWordCase = False
                        bCaseWords = False
                        bCamelChars = False
                        bSubstList = False
                        bUnicodeList = True

                        'If the setting in the .exe to save the unicode list is turned on, the arrays are allowed to load up and clear the previous list.
                        If Settings.CheckBox63.Checked Then Settings.ListBox8.Items.Clear()

                    ' Lines that are not exact headers land here, and so do blank lines and any
                    ' lines that come before the first header.
                    Case Else   'no match so must be a keyValue pair
                        ' Only one branch runs per line, chosen by the single flag that is True.
                        ' When no flag is set, the line is dropped without effect.
                        If (bSettings = True) Then
                            'Split the key value pair
                            keyValue = readLine.Split(New Char() {"="c}, 2)

                            ' String.Split with a count of 2 splits at the first '=' only, so a
                            ' value may itself contain '='; for example, "Delimiter==" gives the
                            ' key "Delimiter" and the value "=". A blank line splits to one empty
                            ' key that matches no case. A known key with no '=' yields a single
                            ' element, and reading keyValue(1) then throws
                            ' IndexOutOfRangeException. Unknown keys are ignored.
                            Select Case keyValue(0)
                                Case "HelpMode"
                                    ' Only the exact text "True" selects the first layout, which
                                    ' checks RadioButton2 and shows Button2 and WebBrowser1 while
                                    ' hiding TabControl1. Any other value, including "true" or an
                                    ' empty string, selects the opposite layout.
                                    If keyValue(1) = "True" Then
                                        Help.RadioButton1.Checked = False
                                        Help.RadioButton2.Checked = True
                                        Help.Button2.Visible = True
                                        Help.WebBrowser1.Visible = True
                                        Help.TabControl1.Visible = False
                                    Else
                                        Help.RadioButton1.Checked = True
                                        Help.RadioButton2.Checked = False
                                        Help.Button2.Visible = False
                                        Help.WebBrowser1.Visible = False
                                        Help.TabControl1.Visible = True
                                    End If
                                Case "SaveWindowSize"
                                    ' SaveWindowSize has to come before WindowWidth and
                                    ' WindowHeight in the file, because those two keys only take
                                    ' effect when CheckBox18 is already checked at the moment they
                                    ' are read. Otherwise Default_Width and Default_Height keep
                                    ' their earlier values.
                                    Settings.CheckBox18.CheckState = nChk(keyValue(1))
                                Case "WindowWidth"
                                    ' CInt accepts fractional text and rounds ties to the nearest
                                    ' even number, so "800.5" gives 800 and "800.6" gives 801.
                                    ' Text that is not numeric throws InvalidCastException.
                                    If Settings.CheckBox18.Checked Then Default_Width = CInt(keyValue(1))
                                Case "WindowHeight"
                                    If Settings.CheckBox18.Checked Then Default_Height = CInt(keyValue(1))
                                Case "SaveRowHeight"
                                    Settings.CheckBox19.CheckState = nChk(keyValue(1))
                                Case "RowHeight"
                                    ' This has the same ordering dependency as the window size:
                                    ' nRowHeight changes only if SaveRowHeight has already checked
                                    ' CheckBox19 earlier in the file.
                                    If Settings.CheckBox19.Checked Then nRowHeight = CInt(keyValue(1))
                                Case "CountChanges"
                                    Settings.CheckBox1.CheckState = nChk(keyValue(1))
                                Case "CountFiles"
                                    Settings.CheckBox2.CheckState = nChk(keyValue(1))
                                Case "WarnMaxSimulate"
                                    Settings.CheckBox3.CheckState = nChk(keyValue(1))
                                Case "DeleteOldIni"
                                    Settings.CheckBox4.CheckState = nChk(keyValue(1))
                                Case "AppendSpace"
                                    Settings.CheckBox5.CheckState = nChk(keyValue(1))
                                Case "AppendToday"
                                    Settings.CheckBox8.CheckState = nChk(keyValue(1))
                                Case "WarnRegExProblem"
                                    Settings.CheckBox6.CheckState = nChk(keyValue(1))
                                Case "WarnBeforeRename"
                                    Settings.CheckBox7.CheckState = nChk(keyValue(1))
                                Case "WarnRenameProblem"
                                    Settings.CheckBox11.CheckState = nChk(keyValue(1))
                                Case "EnableFilenameEdit"
                                    Settings.CheckBox12.CheckState = nChk(keyValue(1))
                                    ' One file value drives two controls, the option on the
                                    ' Settings form and the matching checkbox on this form, so
                                    ' both start in the same state.
                                    Me.CheckBox19.CheckState = nChk(keyValue(1))
                                Case "EnableFilenameSelect"
                                    Settings.CheckBox60.CheckState = nChk(keyValue(1))
                                    ' As with EnableFilenameEdit, the value is copied to both the
                                    ' Settings checkbox and this form's CheckBox29.
                                    Me.CheckBox29.CheckState = nChk(keyValue(1))
                                Case "WindowsFileSave"
                                    Settings.CheckBox68.CheckState = nChk(keyValue(1))
                                Case "EnableDragDropFilesInFolder"
                                    Settings.CheckBox61.CheckState = nChk(keyValue(1))
                                    ' The value is copied to both the Settings checkbox and this
                                    ' form's CheckBox8.
                                    Me.CheckBox8.CheckState = nChk(keyValue(1))
                                Case "EnableTagEdit"
                                    Settings.CheckBox13.CheckState = nChk(keyValue(1))
                                Case "SaveOldMP3"
                                    Settings.CheckBox14.CheckState = nChk(keyValue(1))
                                Case "RemovePrevTag"
                                    Settings.CheckBox15.CheckState = nChk(keyValue(1))
                                Case "SaveMP3Length"
                                    Settings.CheckBox16.CheckState = nChk(keyValue(1))
                                Case "LengthFromTag"
                                    Settings.CheckBox17.CheckState = nChk(keyValue(1))
                                Case "LineShade"
                                    Settings.CheckBox9.CheckState = nChk(keyValue(1))
                                Case "AllSubFolders"
                                    Settings.CheckBox10.CheckState = nChk(keyValue(1))
                                Case "SaveApostrophes"
                                    Settings.CheckBox39.CheckState = nChk(keyValue(1))
                                Case "ShowRowMoveControls"
                                    Settings.CheckBox55.CheckState = nChk(keyValue(1))
                                Case "ShowRowHeightControls"
                                    Settings.CheckBox40.CheckState = nChk(keyValue(1))
                                Case "ShowRenumberButton"
                                    Settings.CheckBox41.CheckState = nChk(keyValue(1))
                                Case "ShowFontSizeButtons"
                                    Settings.CheckBox66.CheckState = nChk(keyValue(1))
                                Case "FontSize"
                                    ' Current_FontSize is stored even when it equals none of the
                                    ' three sizes. In that case none of the three size routines is
                                    ' called.
                                    Current_FontSize = CInt(keyValue(1))
                                    If Current_FontSize = Large_FontSize Then
                                        LargeFontSize()
                                    ElseIf Current_FontSize = Medium_FontSize Then
                                        MediumFontSize()
                                    ElseIf Current_FontSize = Small_FontSize Then
                                        SmallFontSize()
                                    End If
                                Case "24hrFormat"
                                    Settings.CheckBox67.CheckState = nChk(keyValue(1))
                                Case "SaveTemplates"
                                    Settings.CheckBox42.CheckState = nChk(keyValue(1))
                                Case "DisableToolTips"
                                    Settings.CheckBox43.CheckState = nChk(keyValue(1))
                                Case "HideIcons"
                                    Settings.CheckBox65.CheckState = nChk(keyValue(1))
                                Case "ForceDateChange"
                                    Settings.CheckBox44.CheckState = nChk(keyValue(1))
                                Case "DisableAttributes"
                                    Settings.CheckBox45.CheckState = nChk(keyValue(1))
                                Case "SaveWordCase"
                                    Settings.CheckBox59.CheckState = nChk(keyValue(1))
                                Case "SaveSelectiveCase"
                                    Settings.CheckBox46.CheckState = nChk(keyValue(1))
                                Case "WarnDeleteApostrophe"
                                    Settings.CheckBox47.CheckState = nChk(keyValue(1))
                                Case "WarnDeleteTemplate"
                                    Settings.CheckBox48.CheckState = nChk(keyValue(1))
                                Case "WarnDeleteWordCase"
                                    Settings.CheckBox58.CheckState = nChk(keyValue(1))
                                Case "WarnDeleteSelectiveCase"
                                    Settings.CheckBox49.CheckState = nChk(keyValue(1))
                                Case "WarnDeleteCamelCase"
                                    Settings.CheckBox50.CheckState = nChk(keyValue(1))
                                Case "SaveCamelCase"
                                    Settings.CheckBox51.CheckState = nChk(keyValue(1))
                                Case "WarnDeleteUnicode"
                                    Settings.CheckBox62.CheckState = nChk(keyValue(1))
                                Case "SaveUnicode"
                                    Settings.CheckBox63.CheckState = nChk(keyValue(1))
                                Case "UnicodeURL"
                                    ' The URL text is stored in two places, the Settings text box
                                    ' and sUnicode, so both hold the same string after loading.
                                    Settings.TextBox23.Text = keyValue(1)
                                    sUnicode = keyValue(1)
                                Case "UnicodeLocalFile"
                                    Settings.CheckBox64.CheckState = nChk(keyValue(1))
                                Case "DefaultDate"
                                    Settings.CheckBox54.CheckState = nChk(keyValue(1))
                                Case "DefaultDay"
                                    ' A value inside the range nDayMin to nDayMax is used as is,
                                    ' and anything else falls back to 1. CInt runs before the
                                    ' range test, so non-numeric text throws instead of falling
                                    ' back.
                                    If CInt(keyValue(1)) >= nDayMin And CInt(keyValue(1)) <= nDayMax Then
                                        Settings.NumericUpDown3.Value = CInt(keyValue(1))
                                    Else
                                        Settings.NumericUpDown3.Value = 1
                                    End If
                                Case "DefaultMonth"
                                    ' Month values follow the same rule: inside nMonthMin to
                                    ' nMonthMax they are kept, otherwise they become 1.
                                    If CInt(keyValue(1)) >= nMonthMin And CInt(keyValue(1)) <= nMonthMax Then
                                        Settings.NumericUpDown4.Value = CInt(keyValue(1))
                                    Else
                                        Settings.NumericUpDown4.Value = 1
                                    End If
                                Case "DefaultYear"
                                    ' Years outside nYearMin to nYearMax fall back to the fixed
                                    ' year in the Else branch, not to either bound.
                                    If CInt(keyValue(1)) >= nYearMin And CInt(keyValue(1)) <= nYearMax Then
                                        Settings.NumericUpDown5.Value = CInt(keyValue(1))
                                    Else
                                        Settings.NumericUpDown5.Value = 2024
                                    End If
                                Case "ButtonRepeat"
                                    Settings.CheckBox56.CheckState = nChk(keyValue(1))
                                Case "ButtonDelay"
                                    ' The delay is parsed as a Double, checked against nMinDelay
                                    ' and nMaxDelay, and otherwise replaced by nDefaultDelay. The
                                    ' Double is converted implicitly to the Decimal that
                                    ' NumericUpDown.Value holds.
                                    If CDbl(keyValue(1)) >= nMinDelay And CDbl(keyValue(1)) <= nMaxDelay Then
                                        Settings.NumericUpDown7.Value = CDbl(keyValue(1))
                                    Else
                                        Settings.NumericUpDown7.Value = nDefaultDelay
                                    End If
                                Case "ButtonRate"
                                    ' The rate is parsed as an Integer and checked against
                                    ' nMinRate and nMaxRate, falling back to nDefaultRate.
                                    If CInt(keyValue(1)) >= nMinRate And CInt(keyValue(1)) <= nMaxRate Then
                                        Settings.NumericUpDown6.Value = CInt(keyValue(1))
                                    Else
                                        Settings.NumericUpDown6.Value = nDefaultRate
                                    End If
                                Case "DisplayRowsSetting"
                                    'First   Middle  Last  Nothing
                                    Select Case keyValue(1)
                                        ' A value outside the four listed words checks none of
                                        ' these buttons, so the radio group keeps its earlier
                                        ' selection.
                                        Case "First"
                                            Settings.RadioButton4.Checked = True
                                        Case "Middle"
                                            Settings.RadioButton5.Checked = True
                                        Case "Last"
                                            Settings.RadioButton6.Checked = True
                                        Case "Nothing"
                                            Settings.RadioButton7.Checked = True
                                    End Select
                                Case "Separator"
                                    ' Every plain space in the stored value is replaced by
                                    ' Settings.sSpace before it is shown, and vbBinaryCompare
                                    ' matches by exact character code. For example, " - " becomes
                                    ' sSpace & "-" & sSpace.
                                    Settings.TextBox9.Text = Replace(keyValue(1), " ", Settings.sSpace, , , Compare:=vbBinaryCompare)
                                Case "Whitespace"
                                    ' Unlike Separator, this value is shown exactly as stored,
                                    ' with no substitution.
                                    Settings.TextBox17.Text = keyValue(1)
                                Case "DateSeparator"
                                    Settings.TextBox18.Text = keyValue(1)
                                Case "EnableDateSeparator"
                                    Settings.CheckBox57.CheckState = nChk(keyValue(1))
                                Case "SaveTitle"
                                    SaveOptions.TextBox1.Text = keyValue(1)
                                Case "IncludeTitle"
                                    SaveOptions.CheckBox1.CheckState = nChk(keyValue(1))
                                Case "IncludeHeaders"
                                    SaveOptions.CheckBox2.CheckState = nChk(keyValue(1))
                                Case "IncludeLineNumbers"
                                    SaveOptions.CheckBox3.CheckState = nChk(keyValue(1))
                                Case "IncludePath"
                                    SaveOptions.CheckBox4.CheckState = nChk(keyValue(1))
                                Case "IncludeExt"
                                    SaveOptions.CheckBox5.CheckState = nChk(keyValue(1))
                                Case "SeparateExt"
                                    SaveOptions.CheckBox6.CheckState = nChk(keyValue(1))
                                Case "HtmlFragment"
                                    SaveOptions.CheckBox7.CheckState = nChk(keyValue(1))
                                Case "IncludeLength"
                                    SaveOptions.CheckBox8.CheckState = nChk(keyValue(1))
                                Case "StripTrackNo"
                                    SaveOptions.CheckBox9.CheckState = nChk(keyValue(1))
                                Case "AddLeadingZeros"
                                    SaveOptions.CheckBox10.CheckState = nChk(keyValue(1))
                                Case "SaveFormat"
                                    ' All three format buttons are cleared first, so a value other
                                    ' than text, csv or html leaves none of them checked.
                                    SaveOptions.RadioButton1.Checked = False
                                    SaveOptions.RadioButton2.Checked = False
                                    SaveOptions.RadioButton3.Checked = False
                                    Select Case keyValue(1)
                                        Case "text"
                                            SaveOptions.RadioButton1.Checked = True
                                        Case "csv"
                                            SaveOptions.RadioButton2.Checked = True
                                        Case "html"
                                            SaveOptions.RadioButton3.Checked = True
                                    End Select
                                Case "Delimiter"
                                    SaveOptions.TextBox2.Text = keyValue(1)
                                Case "CheckBox101"
                                    ' Key names map onto the two-dimensional array: the first
                                    ' digit, 1 to 3, gives row 0 to 2, and the last two digits, 01
                                    ' to 10, give column 0 to 9. For example, CheckBox205 sets
                                    ' bCheckBox(1, 4). CBool accepts "True" or "False" in any
                                    ' letter case and throws InvalidCastException on other text.
                                    bCheckBox(0, 0) = CBool(keyValue(1))
                                Case "CheckBox102"
                                    bCheckBox(0, 1) = CBool(keyValue(1))
                                Case "CheckBox103"
                                    bCheckBox(0, 2) = CBool(keyValue(1))
                                Case "CheckBox104"
                                    bCheckBox(0, 3) = CBool(keyValue(1))
                                Case "CheckBox105"
                                    bCheckBox(0, 4) = CBool(keyValue(1))
                                Case "CheckBox106"
                                    bCheckBox(0, 5) = CBool(keyValue(1))
                                Case "CheckBox107"
                                    bCheckBox(0, 6) = CBool(keyValue(1))
                                Case "CheckBox108"
                                    bCheckBox(0, 7) = CBool(keyValue(1))
                                Case "CheckBox109"
                                    bCheckBox(0, 8) = CBool(keyValue(1))
                                Case "CheckBox110"
                                    bCheckBox(0, 9) = CBool(keyValue(1))
                                Case "CheckBox201"
                                    bCheckBox(1, 0) = CBool(keyValue(1))
                                Case "CheckBox202"
                                    bCheckBox(1, 1) = CBool(keyValue(1))
                                Case "CheckBox203"
                                    bCheckBox(1, 2) = CBool(keyValue(1))
                                Case "CheckBox204"
                                    bCheckBox(1, 3) = CBool(keyValue(1))
                                Case "CheckBox205"
                                    bCheckBox(1, 4) = CBool(keyValue(1))
                                Case "CheckBox206"
                                    bCheckBox(1, 5) = CBool(keyValue(1))
                                Case "CheckBox207"
                                    bCheckBox(1, 6) = CBool(keyValue(1))
                                Case "CheckBox208"
                                    bCheckBox(1, 7) = CBool(keyValue(1))
                                Case "CheckBox209"
                                    bCheckBox(1, 8) = CBool(keyValue(1))
                                Case "CheckBox210"
                                    bCheckBox(1, 9) = CBool(keyValue(1))
                                Case "CheckBox301"
                                    bCheckBox(2, 0) = CBool(keyValue(1))
                                Case "CheckBox302"
                                    bCheckBox(2, 1) = CBool(keyValue(1))
                                Case "CheckBox303"
                                    bCheckBox(2, 2) = CBool(keyValue(1))
                                Case "CheckBox304"
                                    bCheckBox(2, 3) = CBool(keyValue(1))
                                Case "CheckBox305"
                                    bCheckBox(2, 4) = CBool(keyValue(1))
                                Case "CheckBox306"
                                    bCheckBox(2, 5) = CBool(keyValue(1))
                                Case "CheckBox307"
                                    bCheckBox(2, 6) = CBool(keyValue(1))
                                Case "CheckBox308"
                                    bCheckBox(2, 7) = CBool(keyValue(1))
                                Case "CheckBox309"
                                    bCheckBox(2, 8) = CBool(keyValue(1))
                                Case "CheckBox310"
                                    bCheckBox(2, 9) = CBool(keyValue(1))
                                Case "RadioButton101"
                                    ' The radio keys use the same scheme with only three columns,
                                    ' so RadioButton302 sets bRadioButton(2, 1).
                                    bRadioButton(0, 0) = CBool(keyValue(1))
                                Case "RadioButton102"
                                    bRadioButton(0, 1) = CBool(keyValue(1))
                                Case "RadioButton103"
                                    bRadioButton(0, 2) = CBool(keyValue(1))
                                Case "RadioButton201"
                                    bRadioButton(1, 0) = CBool(keyValue(1))
                                Case "RadioButton202"
                                    bRadioButton(1, 1) = CBool(keyValue(1))
                                Case "RadioButton203"
                                    bRadioButton(1, 2) = CBool(keyValue(1))
                                Case "RadioButton301"
                                    bRadioButton(2, 0) = CBool(keyValue(1))
                                Case "RadioButton302"
                                    bRadioButton(2, 1) = CBool(keyValue(1))
                                Case "RadioButton303"
                                    bRadioButton(2, 2) = CBool(keyValue(1))
                                Case "Title01"
                                    ' Title01 to Title03 fill sTitle(0) to sTitle(2), and Delim01
                                    ' to Delim03 fill sDelim in the same way. The values are
                                    ' stored as raw text.
                                    sTitle(0) = keyValue(1)
                                Case "Title02"
                                    sTitle(1) = keyValue(1)
                                Case "Title03"
                                    sTitle(2) = keyValue(1)
                                Case "Delim01"
                                    sDelim(0) = keyValue(1)
                                Case "Delim02"
                                    sDelim(1) = keyValue(1)
                                Case "Delim03"
                                    sDelim(2) = keyValue(1)
                                Case "PageOrientation"
                                    If keyValue(1) = "Landscape" Then
                                        ' Only the exact text "Landscape" gives True, and any
                                        ' other value, including an empty one, gives False.
                                        bPageOrientation = True
                                    Else
                                        bPageOrientation = False
                                    End If
                                Case "PageLeftMargin"
                                    ' The four page margins are stored as parsed, with no range
                                    ' check, unlike the date and button values above.
                                    nLeftMargin = CInt(keyValue(1))
                                Case "PageRightMargin"
                                    nRightMargin = CInt(keyValue(1))
                                Case "PageTopMargin"
                                    nTopMargin = CInt(keyValue(1))
                                Case "PageBottomMargin"
                                    nBottomMargin = CInt(keyValue(1))
                                Case "NumSimLevels"
                                    Dim nVal As Integer = CInt(keyValue(1))
                                    ' The value is clamped rather than replaced with a default: a
                                    ' value below nMin is raised to nMin and one above nMax is
                                    ' lowered to nMax, so NumericUpDown1 receives a value between
                                    ' nMin and nMax whenever nMin is not greater than nMax.
                                    If nVal < nMin Then nVal = nMin
                                    If nVal > nMax Then nVal = nMax
                                    Settings.NumericUpDown1.Value = nVal
                            End Select
                        ElseIf (bApostrophes = True) Then
                            ' Blank lines are skipped and do not advance index. ReDim Preserve
                            ' sets the upper bound to index and keeps the earlier elements, so the
                            ' third kept line has index 2 and leaves sArray with three elements.
                            ' The first kept line cuts any longer earlier array back to one
                            ' element, so the final length equals the number of lines kept. A
                            ' section with no kept lines leaves sArray untouched.
                            If Settings.CheckBox39.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sArray(index)
                                sArray(index) = readLine
                                ' The array and ListBox1 are filled together, so list item i
                                ' matches sArray(i). This holds because the box is cleared at the
                                ' header under the same CheckBox39 condition that lets lines in
                                ' here.
                                Settings.ListBox1.Items.Add(readLine)
                                index += 1
                            End If
                        ElseIf (bTemplates1 = True) Then
                            ' The five template sections use the same grow-by-one pattern, each
                            ' with its own array, and add nothing to a list box.
                            If Settings.CheckBox42.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sRegExSearchArray(index)
                                sRegExSearchArray(index) = readLine
                                index += 1
                            End If
                        ElseIf (bTemplates2 = True) Then
                            If Settings.CheckBox42.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sRegExReplaceArray(index)
                                sRegExReplaceArray(index) = readLine
                                ' index is shared by all sections but reset at each header, so
                                ' template counts never carry over from one section to the next.
                                index += 1
                            End If
                        ElseIf (bTemplates3 = True) Then
                            If Settings.CheckBox42.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sDateArray(index)
                                sDateArray(index) = readLine
                                ' sDateArray ends up with as many elements as non-blank lines in
                                ' [templates3], provided at least one line was kept.
                                index += 1
                            End If
                        ElseIf (bTemplates4 = True) Then
                            If Settings.CheckBox42.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sTagArray(index)
                                sTagArray(index) = readLine
                                ' The entries are stored as raw text, with no parsing or
                                ' splitting.
                                index += 1
                            End If
                        ElseIf (bTemplates5 = True) Then
                            If Settings.CheckBox42.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sReformatArray(index)
                                sReformatArray(index) = readLine
                                ' This is the last template array. As with the other four, nothing
                                ' here updates ListBox2.
                                index += 1
                            End If
                        ElseIf (bWordCase = True) Then
                            ' The word-case list fills sWordCaseArray and ListBox7 together, so
                            ' their positions match.
                            If Settings.CheckBox59.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sWordCaseArray(index)
                                sWordCaseArray(index) = readLine
                                Settings.ListBox7.Items.Add(readLine)
                                index += 1
                            End If
                        ElseIf (bCaseWords = True) Then
                            ' The case-words list follows the same pattern, with sCaseArray and
                            ' ListBox3 filled side by side under CheckBox46.
                            If Settings.CheckBox46.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sCaseArray(index)
                                sCaseArray(index) = readLine
                                Settings.ListBox3.Items.Add(readLine)
                                index += 1
                            End If
                        ElseIf (bCamelChars = True) Then
                            ' The camel-case list is gated by CheckBox51 and fills sCamelArray and
                            ' ListBox4 side by side.
                            If Settings.CheckBox51.Checked And readLine <> "" Then
                                'resize array by one 
                                ReDim Preserve sCamelArray(index)
                                sCamelArray(index) = readLine
                                Settings.ListBox4.Items.Add(readLine)
                                index += 1
                            End If
                        ElseIf (bSubstList = True) Then
                            ' The raw line is kept unchanged in sSubstArray, while the list box
                            ' gets a display form built from the text before and after the first
                            ' '|'.
                            If Settings.CheckBox53.Checked And readLine <> "" Then
                                Dim MyItem As String
                                'resize array by one 
                                ReDim Preserve sSubstArray(index)
                                sSubstArray(index) = readLine
                                ' This is the VB Split function, which splits at every '|', so
                                ' only the first two pieces reach the display: "a|b|c" shows a and
                                ' b, while sSubstArray still holds the whole line. A line with no
                                ' '|' gives one piece, and keyValue(1) then throws
                                ' IndexOutOfRangeException.
                                keyValue = Split(readLine, "|")
                                MyItem = keyValue(0)
                                ' sHT is appended twice when the left part is shorter than 8
                                ' characters, once for 8 to 15 characters, and not at all for 16
                                ' or more. For example, "abc" gets two and "abcdefghij" gets one.
                                If keyValue(0).Length < 16 Then MyItem += sHT
                                If keyValue(0).Length < 8 Then MyItem += sHT
                                MyItem += "|" & keyValue(1)
                                Settings.ListBox5.Items.Add(MyItem)
                                index += 1
                            End If
                        ElseIf (bUnicodeList = True) Then
                            ' Unlike the substitution list, this array entry is not the raw line.
                            ' It is written only after the display text is built and the item
                            ' added to ListBox8, and both share index, so ListBox8 item i
                            ' corresponds to sUnicodeArray(i).
                            If Settings.CheckBox63.Checked And readLine <> "" Then
                                Dim MyItem As String
                                'resize array by one 
                                ReDim Preserve sUnicodeArray(index)

                                ' The split, the padding and the single-piece
                                ' IndexOutOfRangeException all behave as in the substitution list.
                                ' ToString on a String returns the same text.
                                keyValue = Split(readLine, "|")
                                MyItem = keyValue(0).ToString
                                If keyValue(0).Length < 16 Then MyItem += sHT
                                If keyValue(0).Length < 8 Then MyItem += sHT
                                MyItem += "|" & keyValue(1)
                                Settings.ListBox8.Items.Add(MyItem)
                                ' The hex text is turned into the character itself. For example,
                                ' "00E9|e" becomes ChrW(233) & "|e". Text that is not hex makes
                                ' Convert.ToInt32 throw.
                                sUnicodeArray(index) = Settings.CodePointText(keyValue(0)) & "|" & keyValue(1)
                                ' index advances only after a line has been fully stored in both
                                ' the list box and the array.
                                index += 1
                            End If
                        End If
                End Select
            End While
            ' This is reached only when the loop ends without an exception. Closing the reader
            ' releases the file handle.
            objReader.Close()
        End If
        ' The constant result does not tell the caller whether a file was found or whether any
        ' section loaded.
        Return 0

    End Function

End Class
