Imports System.IO
Imports System.Globalization
Imports System.Resources
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Declarations"

    'string/variable declaration and initialization area

    'form items
    Public nSimIndex As Integer = 0     'Index into table of record of simulation info
    Public nUndoMax As Integer = 20     'Max number of simulations to record
    Public bProgress As Boolean = False 'boolean to show rename/tag write is in progress

    'generic values
    Public nUpDown1Sign As Integer = 1
    Public nUpDown6Sign As Integer = 1
    Public nUpDown7Sign As Integer = 1
    Public nInc As Integer = 0


    'Various Default Initializations

    'Specials - unicode values
    Public sArrayDefault() As String = New String() {"won't", "hasn't", "doesn't", "can't", "shouldn't", "wouldn't", "they'll", _
     "you've", "they've", "here's", "isn't", "there's", "wasn't", "couldn't", "you'll", "he's", _
     "she's", "I'm", "ain't", "that's"}
    ''' <summary>
    ''' In VB the bound is the upper index, so this holds Length + 1 slots, one more than the
    ''' defaults. It relies on sArrayDefault being initialized above it; declared earlier, it would
    ''' read Nothing and throw. The same holds for every "(xxxDefault.Length)" array below.
    ''' </summary>
    Public sArray(sArrayDefault.Length) As String

    ''' <summary>
    ''' These code points feed ChrW in sUnicodeArrayDefault below. Instance initializers run in
    ''' textual order, so if they were declared after that array they would still be 0 when it is
    ''' built.
    ''' </summary>
    Public nHyphen As Integer = 8208          '-
    Public nFigureDash As Integer = 8210      '-
    Public nEnDash As Integer = 8211          '-
    Public nEmDash As Integer = 8212          '-
    Public nHorizontalBar As Integer = 8213   '-
    Public nLeftSingleQuote As Integer = 8216 '‘
    Public nRightSingleQuote As Integer = 8217 '’
    Public nSingleLowQuote As Integer = 8218  '‚
    Public nSingleRevQuote As Integer = 8219  '‛
    Public nLeftDoubleQuote As Integer = 8220 '“
    Public nRightDoubleQuote As Integer = 8221 '”
    Public nLowDoubleQuote As Integer = 8222  '„ HTML quote
    Public nRevDoubleQuote As Integer = 8223  '‟
    Public nBullet As Integer = 8226          '•
    Public nTriBullet As Integer = 8227       '‣ alt
    Public nFractionSlash As Integer = 8260  '/ 
    Public nRightPointer As Integer = 9658    '►
    Public nBigSolidus As Integer = 10744     '⧸
    Public nFullDoubleQuote As Integer = 65282 '＂
    Public nFullApostrophe As Integer = 65287 '＇
    Public nFullHyphen As Integer = 65293     '－
    Public nFullSolidus As Integer = 65295    '／
    Public nFullAsterisk As Integer = 65290   '＊
    Public nFullPlus As Integer = 65291       '＋
    Public nFullColon As Integer = 65306      '：
    Public nFullQuestionMark As Integer = 65311  '？


    'Unicode Character Replacements (e.g. - Hyphen is replace by regular hyphen)
    ' format of entries in array is "<unicode string / replacement string" e.g. Hyphen / -
    Public sUnicodeArrayDefault() As String = New String() {ChrW(nHyphen) & "|-", ChrW(nFigureDash) & "|-", ChrW(nEnDash) & "|-", ChrW(nEmDash) & _
        "|-", ChrW(nHorizontalBar) & "|-", ChrW(nLeftSingleQuote) & "|'", ChrW(nRightSingleQuote) & "|'", ChrW(nSingleLowQuote) & "|'", ChrW(nSingleRevQuote) & _
        "|'", ChrW(nLeftDoubleQuote) & "|''", ChrW(nRightDoubleQuote) & "|''", ChrW(nLowDoubleQuote) & "|''", ChrW(nRevDoubleQuote) & "|''", ChrW(nBullet) & "|-", _
        ChrW(nTriBullet) & "|-", ChrW(nFractionSlash) & "|-", ChrW(nRightPointer) & "|-", ChrW(nBigSolidus) & "|-", ChrW(nFullDoubleQuote) & "|''", ChrW(nFullApostrophe) & "|''", _
        ChrW(nFullHyphen) & "|-", ChrW(nFullSolidus) & "|-", ChrW(nFullAsterisk) & "|#", ChrW(nFullPlus) & "|+", ChrW(nFullColon) & "|-", ChrW(nFullQuestionMark) & "|"}
    ''' <summary>
    ''' Each entry is the special character, a "|", then its replacement. The replacements avoid the
    ''' reserved filename characters: double-quote forms become two apostrophes, the full-width
    ''' colon becomes "-", the asterisk becomes "#", and the full-width question mark maps to an
    ''' empty string, so it is dropped.
    ''' </summary>
    Public sUnicodeArray(sUnicodeArrayDefault.Length) As String

    'Unicode Default URL
    Public sUnicodeDefault = "https://www.unicode.org/charts/"        'Default Unicode Search URL
    Public sUnicode As String = sUnicodeDefault
    'Word Case Array - Make these words lowercase E.G. Mcdonald
    Public sWordCaseArrayDefault() As String = New String() {"Mc", "Mac", "L'"}
    Public sWordCaseArray(sWordCaseArrayDefault.Length) As String
    'Case Insensitive Array - Make these words lowercase
    Public sCaseArrayDefault() As String = New String() {"a", "are", "as", "at", "ft", "if", "in", "is", "it", "of", "on", "rev", _
     "the", "to", "vs", "ver"}
    Public sCaseArray(sCaseArrayDefault.Length) As String
    'CamelCase Array - Replace these characters with underscore
    Public sCamelArrayDefault() As String = New String() {" ", "-", "_"}
    Public sCamelArray(sCamelArrayDefault.Length) As String
    'Word Substitution Array - Replace SomeWord with Replacement
    ' Format of entry in Substitution array is: "SomeWord | Replacement" 
    ' but double click on name, substitute <tab> for the '|' on rightclick
    Public sSubstArrayDefault() As String = New String() {"&|and", "feat.|ft", "feat|ft", "featuring|ft", "revision|rev", "version|ver"}
    Public sSubstArray(sSubstArrayDefault.Length) As String
    'Regular Expression Search Array - Search filename for regular expressions
    Public sRegExSearchDefault() As String = New String() {"(\d{2}) (.*) - (.*)", "(.*) - (.*)", "([^A-Z])([A-Z])", "^\w{4}"}
    Public sRegExSearchArray(sRegExSearchDefault.Length) As String
    'Regular Expression Replace Array - Replace regular expression with this
    Public sRegExReplaceDefault() As String = New String() {"$1 $3 - $2", "$2 - $1", "$1_$2", "$1"}
    ''' <summary>
    ''' Worked example with Regex.Replace: "(\d{2}) (.*) - (.*)" with "$1 $3 - $2" turns "01 Artist
    ''' - Title" into "01 Title - Artist".
    ''' </summary>
    Public sRegExReplaceArray(sRegExReplaceDefault.Length) As String
    'Date Array - Date Format Templates
    Public sDateDefault() As String = New String() {"yyyy-mm-dd", "dd Mmmm yyyy", "dd Mmm yy", "dd-mm-yyyy", "d-m-yy", "Mmmm dd, yyyy", _
     "Mmm dd, yy", "mm-dd-yyyy", "m-d-yy", "Dddd, dd Mmmm yyyy", "Ddd, dd Mmm yy"}
    ''' <summary>
    ''' These are the form's own templates, not .NET custom format strings. In .NET "mm" means
    ''' minutes, so they cannot be handed to DateTime.ToString unchanged.
    ''' </summary>
    Public sDateArray(sDateDefault.Length) As String
    'Reformat Date Array - Reorder date to 'day month year'
    Public sReformatDefault() As String = New String() {"dd Mmmm yyyy", "dd Mmm yy", "dd-mm-yyyy", "d-m-yy", "Mmmm dd, yyyy", "Mmm dd, yy", "mm-dd-yyyy", "m-d-yy", "Dddd, dd Mmmm yyyy", "Ddd, dd Mmm yy"}
    ''' <summary>
    ''' Same templates as sDateDefault without the leading "yyyy-mm-dd".
    ''' </summary>
    Public sReformatArray(sReformatDefault.Length) As String
    'Tag Array - Templates for combining tags
    'Supported marker names:
    '           track, genre, title, artist, album, year, comment
    Public sTagDefault() As String = New String() {"%track% %title%", "%track% - %title%", "%track% %artist% - %title%", "%artist% - %title%", "%track% %title% - %artist%", "%title% - %artist%", _
     "%track% %artist% - %title% (%year% - %album%) - %genre%", "%year% - %album% %track% %artist% - %title% (%genre%)"}
    ''' <summary>
    ''' Every default template contains %title%, which satisfies the rule in sMustTagMessage that
    ''' %track% and/or %title% be present.
    ''' </summary>
    Public sTagArray(sTagDefault.Length) As String

    'Main Form Check and Radio Button actual values and boolean Defaults
    Public bCheckBox(3, 10) As Boolean             'Store Current Settings for Checkboxes
    ''' <summary>
    ''' Both arrays use upper bounds: bCheckBox is 4 x 11 and this one is 4 x 4. That leaves room
    ''' for the three save list types with ten check boxes and three radio buttons each.
    ''' </summary>
    Public bRadioButton(3, 3) As Boolean            'Store Current Settings for Radiobuttons
    Public sTitle(3) As String                      'Store Titles 
    Public sDelim(3) As String                      'Store Delimiters
    'Defaults Settings for Check and Radio buttons
    'First CheckBox is Select File CheckBox value (third column values are with dirname included in filename)
    Public bCheckBoxDefault1() As Boolean = New Boolean() {True, True, False, False, True, False, False, False, False, False}       ' Plain Text File List
    Public bCheckBoxDefault2() As Boolean = New Boolean() {True, True, False, True, True, True, False, False, False, False}         ' CSV File List
    Public bCheckBoxDefault3() As Boolean = New Boolean() {False, True, True, False, False, False, True, True, True, True}         ' HTML List Fragment
    ''' <summary>
    ''' Each save type selects only its own radio button: text is the first, CSV the second, HTML
    ''' the third.
    ''' </summary>
    Public bRadioButtonDefault1() As Boolean = New Boolean() {True, False, False}       ' Plain Text File List
    Public bRadioButtonDefault2() As Boolean = New Boolean() {False, True, False}         ' CSV File List
    Public bRadioButtonDefault3() As Boolean = New Boolean() {False, False, True}         ' HTML List Fragment
    Public sTitleDefault1 As String = "Plain Text File List"
    Public sDelimDefault1 As String = ","
    Public sTitleDefault2 As String = "CSV File List"
    Public sDelimDefault2 As String = ","
    Public sTitleDefault3 As String = "HTML Song List Fragment"
    Public sDelimDefault3 As String = ","


    'Special HyperText characters
    Private sHT As String = vbTab     'Horizontal tab as string
    ''' <summary>
    ''' Declared before the messages that join sCR &amp; sLF. If moved below them, they would be
    ''' Nothing at that point and VB's &amp; would add nothing, so the line breaks would vanish. sDQ
    ''' likewise feeds the reserved-character text and sReservedChars.
    ''' </summary>
    Private sLF As String = vbLf      'Linefeed as string
    Private sCR As String = vbCr      'Carriage Return as string
    Private sDQ As String = """"      'Double Quote

    'Form Defaults for first Form Display
    Private Default_Height As Integer = 525
    Private Default_Width As Integer = 765

    'Various Font Sizes
    Private Large_FontSize As Int16 = 12
    Private Medium_FontSize As Int16 = 10
    Private Small_FontSize As Int16 = 8
    ''' <summary>
    ''' Set from Small_FontSize, which must therefore be declared above it.
    ''' </summary>
    Private Current_FontSize As Int16 = Small_FontSize

    'nMin, nDefault, nMax used for Value Increment/Decrement Box
    Private nMin As Integer = 5
    ''' <summary>
    ''' The increment box range is 5 to 30, and the default of 20 must stay inside it.
    ''' </summary>
    Private nDefault As Integer = 20
    Private nMax As Integer = 30
    Private bChangeCase As Boolean = False
    Private nRowHidden As Single = 0.8   'Ratio of font size to rowheight when rows are Hidden

    'Scroll Bar
    Private bDoScrollBar As Boolean = True      'Scrollbar visible if True

    'Alt key flag
    Private bAltFlag As Boolean = False  'used to detect when alt has been pressed
    ''' <summary>
    ''' Keys.Menu is the key code Windows Forms reports for Alt in KeyCode and KeyValue.
    ''' </summary>
    Private nAlt As Integer = Keys.Menu    'Alt key value

    'Disk File Attributes
    Private sAttributes As String = ""      ' attributes for a file

    'Default Setting File
    Public sIniFileName As String = "FastFileRenamerPlus.ini"
    Public sAppPath As String = ""
    Public sDoButton = "Do Rename  "

    'Various Warning Messages

    ' Warnings
    '  File List Manipulation Warnings
    Private sSortMessage As String = "You have simulations pending." & sCR & sLF & "Perform a rename or undo all simulations before sorting the File List."
    Private sSortCaption As String = "Sort Warning"
    Private sReorderMessage As String = "You have simulations pending." & sCR & sLF & "Perform a rename or undo all simulations before reordering the File List."
    Private sReorderCaption As String = "Reorder Warning"
    Private sMoveMessage As String = "You have simulations pending." & sCR & sLF & "Perform a rename or undo all simulations before moving entries in the File List."
    Private sMoveCaption As String = "Move Warning"
    Private sRemoveMessage As String = "You have simulations pending." & sCR & sLF & "Perform a rename or undo all simulations before removing entries from the File List."
    Private sRemoveCaption As String = "Remove Warning"
    Private sTagSaveMessage As String = "You have simulations pending." & sCR & sLF & "Perform a rename or undo all simulations before saving MP3 tags."
    Private sTagSaveCaption As String = "Tag Save Warning"

    'File Rename Warnings
    Private sRenameMessage1 As String = "You are about to rename "
    ''' <summary>
    ''' With sRenameMessage1 and a count between them, this reads "You are about to rename 12
    ''' files(s)." and then the undo note on a new line.
    ''' </summary>
    Private sRenameMessage2 As String = " files(s)." & sCR & sLF & "You can undo after rename unless you make further changes."
    Private sRenameCaption1 As String = "File Rename Warning"
    Private sRenameProblem1 As String = "Unable to rename file "
    Private sRenameCaption2 As String = "File Rename Problem"
    Private sBackupProblem1 As String = "Unable to backup file "
    Private sBackupCaption2 As String = "File Backup Problem"

    'Save Date Warnings
    Private sSaveDateMessage1 As String = "You are about to save attributes to "
    Private sSaveDateMessage2 As String = " files(s)." & sCR & sLF & "You cannot undo this action."
    Private sSaveDateCaption1 As String = "File Attributes Warning"
    Private sSaveDateProblem1 As String = "Unable to save attributes to file "
    Private sReadOnlyProblem1 As String = "The file "
    Private sReadOnlyProblem2 As String = " is read only." & sCR & sLF & "You cannot modify dates on this file." & sCR & sLF & "Clear Read Only attribute or check " & sDQ & "Force Date Change" & sDQ & sCR & sLF & "in View -> Settings -> Action."
    Private sReadOnlyCaption1 As String = "Read Only File Warning"

    'Save Tag Warnings
    Private sSaveTagMessage1 As String = "You are about to save ID3 tags to "
    Private sSaveTagMessage2 As String = " files(s)." & sCR & sLF & "You cannot undo this action."
    Private sSaveTagCaption1 As String = "Save Tag Warning"

    'Regular Expression Warnings
    Private sRegExProblem1 As String = "Search using Regular Expression " & sCR & sLF & "    "
    Private sRegExProblem2 As String = sCR & sLF & " was not successful."
    Private sRegExCaption As String = "Problem with Regular Expression"

    'Reserved Character Warnings
    Public sReservedCharProblem1 As String = "You cannot use any of the characters " & sCR & sLF & "    "
    ''' <summary>
    ''' Lists the same characters as sReservedChars, for display.
    ''' </summary>
    Public sReservedCharProblem2 As String = "\ / : * ? " & sDQ & "< > |" & sCR & sLF & " in a filename."
    Public sReservedCharCaption As String = "Problem with Reserved Characters in Filename"

    'Supported Tags In Tag Templates Warnings
    Private sTagMessage As String = "There is a problem with the Tag template." & sCR & sLF & "Check that all markers start and end with %"
    Private sTagMessage1 As String = "Tag '"
    Private sTagMessage2 As String = "' is not supported."
    Private sMustTagMessage As String = "%track% and/or %title% must be included in template."
    Public sTagCaption As String = "Tag Marker Problem"

    'Maximum Nested Simulations
    Private sMaxSimMessage As String = "Max number of nested simulations reached."
    Private sMaxSimCaption As String = "Simulation Limit"

    'No File Entered
    Private sFilenameMessage As String = "File Name must not be empty."
    Private sFilenameCaption As String = "Filename Error"

    'No Files Selected
    Private sNoneSelectedProblem As String = "No files selected.  Clear Select box to rename all files."
    Private sNoneSelectedCaption As String = "File Rename Problem"

    Private sSimLimitMessage As String = "Max nested simulations reached."
    Private sSimLimitCaption As String = "FFR Plus simulation level"


    'Highlighting duplicate Filenames   
    Private sDuplicateMessage As String = "Duplicate Filenames Found"
    Private sDuplicateCaption As String = "Naming Problem"

    Private sSimPendingMessage As String = "You have simulations pending" & sLF & "Are you sure you wish to clear the list?"
    Private sSimExitMessage As String = "You have simulations pending" & sLF & "Are you sure you wish to exit?"
    Private sSimPendingCaption As String = "Simulations Pending"

    Private sNoTemplateMessage As String = "Please enter both templates"
    Private sNoTemplateCaption As String = "Missing Templates"

    Private sNoSaveSettingsMessage As String = "Unable to save settings file"
    Private sNoRemoveSettings As String = "Unable to remove old settings file"
    Private sProblemCaption As String = "Problem"

    Private sNoDefaultTypeMessage As String = "Please select a default file type in Save Options"
    Private sSaveProblemCaption As String = "Problem with Save"

    Private sRemoveTagMessage = "Do you wish to remove the MP3 tag?"
    Private sRemoveTagCaption = "Remove MP3 tag"

    'Help Shown
    Public bHelpShowing As Boolean = False

    Private bEditOn As Boolean = False      'Edit Button Toggle
    Private bEditingFilename As Boolean = False

    'Month Names and Day Names
    Private sMonthText() As String = New String() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
    ''' <summary>
    ''' The list starts at Monday, while .NET DayOfWeek numbers Sunday as 0, so an index taken from
    ''' DayOfWeek needs shifting. Month names start at January in slot 0, so Month - 1 indexes them.
    ''' </summary>
    Private sDayText() As String = New String() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"}

    ''' <summary>
    ''' Each entry starts with a plain form, followed by space-separated letters that look like it.
    ''' For example, "AE Æ Ǣ Ǽ" pairs Æ with the two-letter AE.
    ''' </summary>
    Private sAccent() As String = New String() {"A À Á Â Ã Ä Å Ā Ă Ą", "a à á â ã ä å ā ă ą", "AE Æ Ǣ Ǽ", "ae æ ǣ ǽ", "B ß Ɓ Ƀ Β", "b ƀ Ƃ ƃ Ƅ ƅ", "C Ç Ć Ĉ Ċ Č", _
        "c ç ć ĉ ċ č", "D Ď Đ Ɖ Ɗ", "d ď đ Ƌ ƌ ȡ", "E È É Ê Ë Ē Ĕ Ė Ę Ě", "e è é ê ë", "F Ƒ", "f ƒ", "G Ĝ Ğ Ġ Ģ", "g ĝ ğ ġ ģ", "H Ĥ Ħ", "h ĥ ħ", "I Ì Í Î Ï", _
        "i ì í î ï", "J Ĵ", "j ĵ", "K Ķ ĸ Ǩ", "k ķ ǩ", "L Ĺ Ļ Ľ Ŀ Ł", "l ĺ ļ ľ ŀ ł", "N Ñ Ń Ņ Ň Ŋ", "n ñ ń ņ ň ŉ ŋ", "O Ò Ó Ô Õ Ö Ō Ŏ Ő Ø", "o ò ó ô õ ö ō ŏ ő ø", "OE Œ", _
        "oe œ", "R Ŕ Ŗ Ř Ȑ Ȓ", "r ŕ ŗ ř ř ȑ ȓ", "S Ś Ŝ Ş Š Ș", "s ś ŝ ş š ș", "T Ţ Ť Ŧ Ƭ Ʈ Ț", "t ţ ť ŧ ƫ ƭ ț", "U Ù Ú Û Ü Ũ Ū Ŭ Ů Ű Ų Ư", "u ù ú û ü ũ ū ŭ ů ű ų ư", _
        "W Ŵ", "w ŵ", "Y Ŷ Ÿ Ƴ", "y ŷ ƴ", "Z Ź Ż Ž Ƶ", "z ź ż ž ƶ"}

    'Row heights and rates
    Private nRowDefaultHeight As Integer = 20   'Default Row Height
    ''' <summary>
    ''' Starts at the default of 20; nRowMinHeight of 15 sets the lower limit.
    ''' </summary>
    Private nRowHeight As Integer = nRowDefaultHeight        'Current Row Height
    Private nRowMinHeight As Integer = 15       'Minimum Row Height

    ''' <summary>
    ''' The movement rate runs from 1 to 10, starting at 5.
    ''' </summary>
    Private nDefaultRate As Integer = 5         'Default Value of Movement Rate
    Private nMinRate As Integer = 1             'Minimum Value
    Private nMaxRate As Integer = 10            'Maximum Value

    ''' <summary>
    ''' The initial delay runs from 0.2 to 2.0, starting at 0.5.
    ''' </summary>
    Private nDefaultDelay As Double = 0.5       'Default value for Initial Delay
    Private nMinDelay As Double = 0.2           'Minimum Value
    Private nMaxDelay As Double = 2.0           'Maximum Value

    ''' <summary>
    ''' The same names as the template markers listed above, written without % signs, plus "ignore".
    ''' </summary>
    Private sID3Tags() As String = New String() {"track", "artist", "title", "album", "year", "genre", "comment", "ignore"}

    ''' <summary>
    ''' These are the characters Windows forbids in file names. Keep them in step with the text in
    ''' sReservedCharProblem2.
    ''' </summary>
    Private sReservedChars() As String = New String() {"\", "/", ":", "*", "?", sDQ, "<", ">", "|"}

    ''' <summary>
    ''' The position matches the ID3v2 attached-picture type code, 0 to 20 (Front Cover is 3).
    ''' Inserting or reordering entries shifts every type after it.
    ''' </summary>
    Private sPictureTypes() As String = New String() {"Other", "32x32 PNG icon", "Other icon", "Front Cover", "Back Cover", "Leaflet page", "Pic of Media", "Lead artist, performer or soloist", _
        "Artist or performer", "Conductor", "Band or Orchestra", "Composer", "Lyricist or Writer", "Recording Location", "During recording", "During performance", "Screen Capture", "A bright coloured fish", _
        "Illustration", "Band or Artist Logo", "Publisher or Studio Logo"}

    'Handling JPG/PNG image added to tag

    Private sTagImageType As String = ""

    Private nNumPicsInTag As Integer = 0
    Private bImageFromFile As Boolean = False
    Private nTagImageFile As Integer = 0
    Private sPictureData As String = ""
    Private nImageNum As Integer = 0
    Private iImageNum As Integer = -1


    'Minimum margins for photo
    Private nLeftMargin As Integer = 100
    Private nTopMargin As Integer = 100
    Private nBottomMargin As Integer = 100
    Private nRightMargin As Integer = 100

    'Date limits for Calendar
    Private nDayMin As Integer = 1
    ''' <summary>
    ''' 28 is the largest day every month has, February included.
    ''' </summary>
    Private nDayMax As Integer = 28
    Private nMonthMin As Integer = 1
    Private nMonthMax As Integer = 12
    Private nYearMin As Integer = 1981
    Private nYearMax As Integer = 2080

    'Fast File Renamer Plus file format, Compatible with Fast File Renamer
    Public rows(1000, 8) As String

    'Print Preview and Print Page Heading
    Private lPageNo As String = ""
    Private sPageNo As String = ""


    'Saved File extension
    Private sSavedFileExt As String = ""

    'Create Tooltip
    Private toolTip As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip()

    '===============================================================

    'Flag for direction of moving a row up the file list in a Sort
    Private nHeightDirection As Integer = 0     ' +/- 1 used to ensure row movement to up
    Private nMoveDirection As Integer = 0     ' +/- 1 used to ensure row movement to down

#End Region

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Field initializers run before this body, so every array and default above already exists
    ''' when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is disposed even if disposing the components
        ' throws.
        Try
            ' When called with disposing False, the managed components are left alone and only the
            ' base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
