' Wires the main form's buttons, check boxes, spinners and timers to the file grid DataGridView1
' and to option controls on the Settings form. Paths passed on the command line become grid rows
' in Form1_Shown. The font-size routines and ResizeGrid set column widths and row height, then
' raise bDoScrollBar so the next grid Paint calls AdjustForScrollbar. Several options are kept
' mutually exclusive by handlers that uncheck each other, and each uncheck raises the other
' handler in turn, so the order of steps inside them matters. The held-down buttons share Timer1,
' and their direction flags are non-zero only while a button is down.
Imports System.IO
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lowers the row height by one pixel per press. When repeat is enabled in Settings, it also
    ''' starts Timer1 and sets nHeightDirection so the change can continue while the button is held.
    ''' </summary>
    Private Sub Button24_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button24.MouseDown
        'decrease height of rows while mouse button is down

        'decrease row height
        If nRowHeight > nRowMinHeight Then
            nRowHeight -= 1
            Call ChangeRowHeight(nRowHeight)
        End If

        'Is this control repeated?
        If Settings.CheckBox56.Checked Then

            'Specify interval 
            Timer1.Interval = 1000 * Settings.NumericUpDown7.Value

            'Start timer
            nHeightDirection = -1 'going down
            ' The Settings value is in seconds and Interval is in milliseconds, so 0.5 becomes 500
            ' ms. The direction flag is set before the timer starts.
            Timer1.Start()
        End If

    End Sub

    ''' <summary>
    ''' Timer1 is shared with the two row-move buttons, so releasing any of them stops whichever
    ''' repeat is running and zeroes this flag.
    ''' </summary>
    Private Sub Button24_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button24.MouseUp
        'stop decreasing height because mouse button has been released
        Timer1.Stop()
        nHeightDirection = 0
    End Sub

    ''' <summary>
    ''' Moves the current row one place up at once, then optionally repeats through Timer1 the same
    ''' way as the row-height button, with nMoveDirection set to -1.
    ''' </summary>
    Private Sub Button16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button16.MouseDown
        'move row up

        Call MoveRow(-1)

        'Is this control repeated?
        If Settings.CheckBox56.Checked Then

            'Specify interval 
            Timer1.Interval = 1000 * Settings.NumericUpDown7.Value

            'Start timer
            nMoveDirection = -1 'going up
            Timer1.Start()

        End If

    End Sub

    Private Sub Button16_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button16.MouseUp
        'stop moving row because mouse button has been released
        Timer1.Stop()
        nMoveDirection = 0
    End Sub

    ''' <summary>
    ''' Mirror of Button16 with a step of +1 and nMoveDirection set to 1.
    ''' </summary>
    Private Sub Button15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button15.MouseDown
        'Move row down

        Call MoveRow(1)

        'Is this control repeated?
        If Settings.CheckBox56.Checked Then

            'Specify interval 
            Timer1.Interval = 1000 * Settings.NumericUpDown7.Value

            'Start timer   
            nMoveDirection = 1 'going down
            Timer1.Start()
        End If


    End Sub

    ''' <summary>
    ''' Releasing the button returns nMoveDirection to 0, so the flag is non-zero only while a move
    ''' button is held.
    ''' </summary>
    Private Sub Button15_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button15.MouseUp
        'stop moving row because mouse button has been released
        Timer1.Stop()
        nMoveDirection = 0
    End Sub

    ''' <summary>
    ''' Any edit to the find text unchecks these five options, so the user must choose them again
    ''' after changing the text.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        CheckBox1.Checked = False
        CheckBox4.Checked = False
        CheckBox24.Checked = False
        CheckBox25.Checked = False
        CheckBox27.Checked = False

    End Sub

    ''' <summary>
    ''' Same reset as the find box, triggered by edits to the replace text.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        CheckBox1.Checked = False
        CheckBox4.Checked = False
        CheckBox24.Checked = False
        CheckBox25.Checked = False
        CheckBox27.Checked = False

    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        'Date tag and random tag checkboxes are linked. One is selected, the other is not.

        If CheckBox7.Checked = True Then
            ' Unchecking CheckBox28 first raises its handler, which clears ComboBox1. LoadDateMenu
            ' then refills the list; swapping these two lines would wipe the freshly loaded list
            ' before item 0 is read.
            CheckBox28.Checked = False
            Call LoadDateMenu()
            ' Reading item 0 requires LoadDateMenu to have left at least one entry in the list.
            ComboBox1.Text = ComboBox1.Items(0) 'use first item in list
        Else
            ComboBox1.Items.Clear()
            ComboBox1.Text = ""
        End If

    End Sub

    Private Sub CheckBox28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
        'Date tag and random tag checkboxes are linked. One is selected, the other is not.

        If CheckBox28.Checked = True Then
            ' Same order as the date handler: CheckBox7's handler clears the list first, then
            ' LoadRndMenu fills it.
            CheckBox7.Checked = False
            Call LoadRndMenu()
            ComboBox1.Text = ComboBox1.Items(0) 'use first item in list
        Else
            ComboBox1.Items.Clear()
            ComboBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Builds three patterns in which each "n" marks a digit that FormatAppendRnd fills later: the
    ''' bare run, the tag with the run, and the tag with the run in brackets. With length 3 and tag
    ''' "_", a negative NumericUpDown7 gives "nnn", "_nnn", "_[nnn]"; a positive one gives "nnn",
    ''' "nnn_", "[nnn]_".
    ''' </summary>
    Private Sub LoadRndMenu()
        'Populate the combobox with randomized number options
        If CheckBox28.Checked = False Then Return
        Dim sTag As String = ""

        'Add the random numbers
        ComboBox1.Items.Clear()
        ' The literal token {space} in the tag setting becomes a real space.
        sTag = Replace(Settings.TextBox18.Text, "{space}", " ")
        ' The run length comes from Settings.NumericUpDown8; a value of 0 gives an empty run.
        Dim sRND As String = New String("n"c, Settings.NumericUpDown8.Value)
        ComboBox1.Items.Add(sRND)
        If NumericUpDown7.Value < 0 Then
            ComboBox1.Items.Add(sTag & sRND)
            ComboBox1.Items.Add(sTag & "[" & sRND & "]")
        Else
            ComboBox1.Items.Add(sRND & sTag)
            ComboBox1.Items.Add("[" & sRND & "]" & sTag)
        End If

    End Sub

    ''' <summary>
    ''' Walks ComboBox1.Text one character at a time. Each lowercase "n" becomes a random digit and
    ''' every other character is copied as is, so "[nnn]_" might become "[407]_".
    ''' </summary>
    Private Function FormatAppendRnd() As String
        'From the combobox, add a randomized tag to the file name when renaming
        Dim sCbChk As String = ""
        Dim sRnd As String = ""
        For k As Integer = 1 To Len(ComboBox1.Text)
            sCbChk = Mid(ComboBox1.Text, k, 1)
            If sCbChk = "n" Then
                ' Rnd returns a value in [0, 1); times 10 and floored by Int, it gives a digit
                ' from 0 to 9.
                sRnd += CInt(Int(Rnd() * 10)).ToString 'use random number
            Else
                sRnd += Mid(ComboBox1.Text, k, 1)
            End If
        Next
        Return sRnd
    End Function

    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckBox7.Checked = True Then 'date tag is being used
            Call LoadDateMenu()
        ElseIf CheckBox28.Checked = True Then 'random tag is being used
            Call LoadRndMenu()
        End If

    End Sub

    ''' <summary>
    ''' All three reformat radio buttons share one rebuild, so the menu follows whichever option is
    ''' now set.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        Call LoadReformatMenu()
    End Sub
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        Call LoadReformatMenu()
    End Sub
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        Call LoadReformatMenu()
    End Sub

    Private Sub CheckBox29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox29.CheckedChanged

        'clear any selections
        Call Clear_Selections()

        ' Selections are cleared before either branch, so entering or leaving select mode always
        ' starts with nothing selected.
        If CheckBox29.Checked = True Then

            'button tooltips for select mode
            Button21.ForeColor = Color.Black
            Button22.ForeColor = Color.Black
            Button7.ForeColor = Color.Black

            ' CheckBox19 is offered only in select mode.
            CheckBox19.Visible = True
            Settings.CheckBox60.Checked = True 'group tags when using select.

            ToolTip1.SetToolTip(Button21, "Select all files")
            ToolTip1.SetToolTip(Button22, "Invert selection on each file")
            ToolTip1.SetToolTip(Button7, "Clear all selections")

            ' The image-remove button shows only when a tag image is on screen and CheckBox10 is
            ' checked. Otherwise any pending removal is cancelled and the button returns to its
            ' keep state, the same reset ClearTagImageDisplay performs.
            If PictureBox1.Visible And CheckBox10.Checked Then
                Button38.Visible = True
            Else
                Button38.Visible = False
                iImageNum = -1 'keep original image
                Button38.ForeColor = SystemColors.ControlText
                Button38.BackColor = SystemColors.Control
                ToolTip1.SetToolTip(Button38, "Click to remove this image from tag")
            End If
        Else

            ' Gray text marks the three select-only buttons as inactive, and their tooltips say
            ' how to enable them.
            Button21.ForeColor = Color.Gray
            Button22.ForeColor = Color.Gray
            Button7.ForeColor = Color.Gray

            ' Unchecking CheckBox19 raises its handler, which also clears Settings.CheckBox12 and
            ' resets Button14's background.
            CheckBox19.Checked = False
            CheckBox19.Visible = False
            Settings.CheckBox60.Checked = False 'do not group tags when using select.

            ToolTip1.SetToolTip(Button21, "Check Select to enable")
            ToolTip1.SetToolTip(Button22, "Check Select to enable")
            ToolTip1.SetToolTip(Button7, "Check Select to enable")

            Button38.Visible = False
            iImageNum = -1 'keep original image
            Button38.ForeColor = SystemColors.ControlText
            Button38.BackColor = SystemColors.Control
            ToolTip1.SetToolTip(Button38, "Click to remove this image from tag")
        End If

        'select mode
        ToolTip1.ShowAlways = True
    End Sub

    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged
        ' Zero is skipped. The value jumps to the opposite side of the last sign stored in
        ' nUpDown7Sign, so stepping down from 1 lands on -1 and stepping up from -1 lands on 1. Setting
        ' Value here raises this event again with a non-zero value, so the menus below get rebuilt
        ' twice.
        If NumericUpDown7.Value = 0 Then
            If nUpDown7Sign = 1 Then
                NumericUpDown7.Value = -1
            Else
                NumericUpDown7.Value = 1
            End If
            nUpDown7Sign = NumericUpDown7.Value
        End If

        ' Rebuilds whichever tag menu is active, so prefix or suffix placement follows the new
        ' sign. With neither tag mode on, the box is emptied.
        If CheckBox7.Checked = True Then
            Call LoadDateMenu()
            ComboBox1.Text = ComboBox1.Items(0) 'use first item in list
        ElseIf CheckBox28.Checked = True Then
            Call LoadRndMenu()
            ComboBox1.Text = ComboBox1.Items(0) 'use first item in list
        Else
            ComboBox1.Items.Clear()
            ComboBox1.Text = ""
        End If
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        ' Settings is shown modally, so this handler waits here until the dialog closes.
        Settings.ShowDialog()
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        TextBox3.Text = ""
        TextBox3.Focus()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        ' When the box held text, clearing it raises TextBox1_TextChanged and unchecks the five
        ' dependent options.
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ' When the box held text, clearing it raises TextBox2_TextChanged and resets the same five
        ' options.
        TextBox2.Text = ""
        TextBox2.Focus()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        TextBox4.Text = ""
        TextBox4.Focus()
    End Sub

    Private Sub NumericUpDown6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged
        If NumericUpDown6.Value = 0 Then
            ' Same zero skip as NumericUpDown7, remembered in nUpDown6Sign.
            If nUpDown6Sign = 1 Then
                NumericUpDown6.Value = -1
            Else
                NumericUpDown6.Value = 1
            End If
            nUpDown6Sign = NumericUpDown6.Value
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If NumericUpDown1.Value = 0 Then
            ' Same zero skip as NumericUpDown7, remembered in nUpDown1Sign.
            If nUpDown1Sign = 1 Then
                NumericUpDown1.Value = -1
            Else
                NumericUpDown1.Value = 1
            End If
            nUpDown1Sign = NumericUpDown1.Value
        End If

    End Sub

    ''' <summary>
    ''' Mirrors CheckBox19 into Settings.CheckBox12. Unchecking also returns Button14 to the default
    ''' background.
    ''' </summary>
    Private Sub CheckBox19_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        If CheckBox19.Checked = True Then
            Settings.CheckBox12.Checked = True
        Else
            Settings.CheckBox12.Checked = False
            Button14.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        'fit the datagrid columns to the form
        Call ResizeGrid()
    End Sub

    ''' <summary>
    ''' Gives the two button columns fixed widths chosen by the current font size. Columns 2 and 3
    ''' split what is left after subtracting those two widths, a 40 and a 25 pixel allowance, and a
    ''' 4 pixel margin.
    ''' </summary>
    Private Sub ResizeGrid()
        'size the columns to fit the form 
        Dim Width1 As Integer
        Dim Width2 As Integer
        Dim WidthRemaining As Integer
        Dim Width3 As Integer
        Dim Width4 As Integer

        Dim SBwidth As Integer = DataGridView1.Size.Width - 4
        Width3 = 40
        Width4 = 25

        ' If Current_FontSize matches none of the three sizes, Width1 and Width2 stay 0 and the
        ' file and folder columns share all the remaining width.
        If Current_FontSize = Small_FontSize Then
            Width1 = 115
            Width2 = 115
        ElseIf Current_FontSize = Medium_FontSize Then
            Width1 = 115 + 30
            Width2 = 115 + 30
        ElseIf Current_FontSize = Large_FontSize Then
            Width1 = 165
            Width2 = 165
        End If

        ' Example: a grid 804 wide with the small font gives 800 - 40 - 25 - 115 - 115 = 505, and
        ' each of columns 2 and 3 gets Int(252.5) = 252. Width3 and Width4 are subtracted here but
        ' not assigned to any column.
        WidthRemaining = SBwidth - Width3 - Width4 - Width1 - Width2
        DataGridView1.Columns(2).Width = Int(WidthRemaining / 2) 'file
        DataGridView1.Columns(3).Width = Int(WidthRemaining / 2) 'folder
        DataGridView1.Columns(4).Width = Width1 ' buttons
        DataGridView1.Columns(5).Width = Width2 ' buttons
        ' Setting the widths above raises ColumnWidthChanged, which clears bDoScrollBar. The flag
        ' is therefore raised only after all four assignments.
        bDoScrollBar = True
        Call AdjustForScrollbar()

    End Sub

    ''' <summary>
    ''' One-shot: the timer stops after its first tick, so Help appears once each time Timer2 is
    ''' started.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'display help after a moment of hovering
        Help.Show()
        Timer2.Stop()
    End Sub

    ''' <summary>
    ''' While CheckBox16 is checked, the second picker copies the first on every change.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        If CheckBox16.Checked = True Then
            DateTimePicker2.Value = DateTimePicker1.Value
        End If
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged

        'Add all files in folder, with or without sub-folder flag

        If CheckBox8.Checked = True Then
            Settings.CheckBox61.Checked = True 'make it stick
        Else
            Settings.CheckBox61.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Runs when the form is first shown. It loads any paths from the command line into the grid,
    ''' expanding folders into their files when CheckBox8 is checked.
    ''' </summary>
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown 'add files 
        Dim nInc As Integer = 0
        Dim SearchOpt As FileIO.SearchOption = FileIO.SearchOption.SearchTopLevelOnly
        ' Settings.CheckBox10 decides whether folder expansion also walks sub-folders.
        If Settings.CheckBox10.Checked Then SearchOpt = FileIO.SearchOption.SearchAllSubDirectories

        ' Set before any rows are added, so every new row takes the current height.
        DataGridView1.RowTemplate.Height = nRowHeight

        'Add file selected via right-click menu Send To or file batch file, or other command-line equivelant
        Dim sParam As String = Command()

        ' With no arguments, the method returns here and the count label, undo item and renumber
        ' setup below are left untouched.
        If sParam = "" Then Exit Sub
        Dim sFileName As String
        Dim sPathName As String
        ' SplitQuotedArgs breaks the command line into separate paths, and any quote marks left in
        ' each one are removed on the next line.
        Dim sArgs() As String = SplitQuotedArgs(sParam)
        Dim i As Integer
        For i = LBound(sArgs) To UBound(sArgs)
            Dim arg As String = Replace(sArgs(i), """", "")

            ' A path that does not exist is left out, as File.GetAttributes throws for it. A
            ' folder passed while CheckBox8 is unchecked falls into the else branch and is added
            ' as a single row.
            If Not File.Exists(arg) And Not Directory.Exists(arg) Then Continue For
            If (File.GetAttributes(arg) And FileAttributes.Directory) = FileAttributes.Directory And CheckBox8.Checked = True Then
                'its a folder - add all the files it contains
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(arg, SearchOpt, "*.*")
                    foundFile = Replace(foundFile, "/", "\") ' Mono lists the files with "/"
                    DataGridView1.Rows.Add()
                    ' The new row is always the last one, and cell 0 gets its 1-based position, so
                    ' numbering continues after any rows already in the grid.
                    nInc = DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(nInc).Cells(0).Value = nInc + 1 'renumber

                    ' Example: "C:\a\b.txt" has its last backslash at position 5, giving the name
                    ' "b.txt" and the path "C:\a\" with a trailing backslash. With no backslash,
                    ' InStrRev returns 0, the whole string becomes the name and the path is empty.
                    sFileName = Mid(foundFile, InStrRev(foundFile, "\") + 1, Len(foundFile)) 'get file name
                    DataGridView1.Rows(nInc).Cells(2).Value = sFileName 'file name
                    sPathName = Mid(foundFile, 1, InStrRev(foundFile, "\")) 'get path
                    DataGridView1.Rows(nInc).Cells(3).Value = sPathName  'file path

                    'Update dates
                    Call UpdateFileDates(foundFile, nInc) 'update file information

                Next
            Else
                'its a file - add it
                DataGridView1.Rows.Add()
                nInc = DataGridView1.Rows.Count - 1
                DataGridView1.Rows(nInc).Cells(0).Value = nInc + 1 'renumber

                sFileName = Mid(arg, InStrRev(arg, "\") + 1, Len(arg)) 'get file name
                DataGridView1.Rows(nInc).Cells(2).Value = sFileName 'file name
                sPathName = Mid(arg, 1, InStrRev(arg, "\")) 'get path
                DataGridView1.Rows(nInc).Cells(3).Value = sPathName  'file path

                'Update dates
                Call UpdateFileDates(arg, nInc) 'update file information

            End If

        Next

        ' No row is left selected after loading, and Label23 is updated with the row count only
        ' outside select mode.
        DataGridView1.ClearSelection()
        If Not CheckBox29.Checked Then Label23.Text = DataGridView1.Rows.Count.ToString

        'no rename to undo after adding files
        UndoRenameToolStripMenuItem.Enabled = False
        Call SetupRenumber() 'renumber from here

    End Sub

    ''' <summary>
    ''' Toggles the renumber direction: an nInc of 0 counts up and 1 counts down, and the glyph and
    ''' tooltip show the direction now in force. Form1_Shown and Button41 declare their own local
    ''' nInc, so they leave this value alone.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        'toggle the renumber direction
        If nInc = 0 Then
            Button37.Text = ChrW(&HF082) 'descending
            ToolTip1.SetToolTip(Button37, "Decrement numbers")
            nInc = 1
        Else
            Button37.Text = ChrW(&HF081) 'ascending
            ToolTip1.SetToolTip(Button37, "Increment numbers")
            nInc = 0
        End If
    End Sub

    ''' <summary>
    ''' One-shot: runs AdjustForScrollbar once on the first tick, then stops.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Call AdjustForScrollbar()
        Timer3.Stop()

    End Sub

    ''' <summary>
    ''' An iImageNum of -1 means keep the image. Any other value holds nImageNum, the image
    ''' currently shown, and marks it for removal, which the red button signals.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        'flag this image to be removed from the selected file(s) tag
        If iImageNum = -1 Then
            iImageNum = nImageNum 'flag this image for removal
            Button38.ForeColor = Color.White
            Button38.BackColor = Color.Red
            ToolTip1.SetToolTip(Button38, "Click to keep this image in tag")
        Else
            iImageNum = -1 'keep original image
            Button38.ForeColor = SystemColors.ControlText
            Button38.BackColor = SystemColors.Control
            ToolTip1.SetToolTip(Button38, "Click to remove this image from tag")
        End If

    End Sub

    ''' <summary>
    ''' Hides the picture and its three controls and label, then cancels any pending image removal
    ''' so the next image starts in the keep state.
    ''' </summary>
    Private Sub ClearTagImageDisplay()
        'tag image display
        PictureBox1.Visible = False
        Button19.Visible = False
        Button20.Visible = False
        Button38.Visible = False
        Label25.Visible = False
        iImageNum = -1 'reset remove image status
        Button38.ForeColor = SystemColors.ControlText
        Button38.BackColor = SystemColors.Control
        ToolTip1.SetToolTip(Button38, "Click to remove this image from tag")
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        'open the text list editor
        List.Show()
        List.TextBox1.Text = ""
        Button42.Enabled = True 'save text file button

    End Sub

    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        'open the list editor with a text file loaded
        Dim sText As String

        OpenFileDialog3.Title = "Please Select a List"
        OpenFileDialog3.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        OpenFileDialog3.FileName = ""

        ' Cancelling the dialog leaves the editor as it was. Otherwise the whole file is read as
        ' text into the editor.
        If OpenFileDialog3.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        sText = File.ReadAllText(OpenFileDialog3.FileName)
        List.Show()
        List.TextBox1.Text = sText
        Button42.Enabled = True 'save text file button

    End Sub

    ''' <summary>
    ''' Writes one line per grid row into the list editor, built from the original file name and,
    ''' when CheckBox33 is checked, a leading row number.
    ''' </summary>
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        'Dump datagridview to text list editor

        Dim nInc As Integer
        Dim sFile As String
        Dim sTemp As String = ""

        List.Show()
        List.TextBox1.Text = ""
        Button42.Enabled = True 'save text file button

        For i As Integer = 0 To DataGridView1.Rows.Count - 1

            sFile = DataGridView1.Rows(i).Cells(2).Value.ToString 'get original file name
            sTemp = ""

            If Not CheckBox32.Checked Then
                ' Unless CheckBox32 is checked, everything from the last dot on is dropped:
                ' "photo.jpg" becomes "photo", "a.b.c" becomes "a.b", and a name with no dot is
                ' kept whole.
                If InStrRev(sFile, ".") > 0 Then sFile = Mid(sFile, 1, InStrRev(sFile, ".") - 1)
            End If

            If CheckBox33.Checked Then

                If CheckBox34.Checked Then
                    ' Zero-padding adds one "0" for each digit the row number is shorter than the
                    ' row count. With 120 rows, row 5 runs the loop from 2 down to 1 and becomes
                    ' "005"; row 100 skips the loop.
                    Dim nFormat As Integer = DataGridView1.Rows.Count
                    For nInc = Len(CStr(nFormat)) - 1 To Len(CStr(i + 1)) Step -1
                        sTemp = sTemp + "0"
                    Next
                End If
                sTemp += CStr(i + 1)
                ' Settings.CheckBox5 puts a space between the number and the name.
                If Settings.CheckBox5.Checked Then sTemp += " "
            End If

            ' Each line ends with sCR followed by sLF.
            List.TextBox1.Text = List.TextBox1.Text & sTemp & sFile & sCR & sLF
        Next

    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        'Save list to a file

        SaveFileDialog3.Title = "Save List to File"
        SaveFileDialog3.DefaultExt = "txt"
        SaveFileDialog3.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If SaveFileDialog3.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        ' WriteAllText replaces any existing file at the chosen path with the editor's text.
        File.WriteAllText(SaveFileDialog3.FileName, List.TextBox1.Text)
    End Sub

    Private Sub CheckBox33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox33.CheckedChanged
        ' The zero-padding option only applies to numbered output, so it is shown only while
        ' numbering is on.
        If CheckBox33.Checked Then
            CheckBox34.Visible = True
        Else
            CheckBox34.Visible = False
        End If
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When CloseFFRplus returns False, the close is cancelled and the form stays open.
        If Not CloseFFRplus() Then e.Cancel = True
    End Sub

    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        Call LargeFontSize()
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Sets the grid font, then stores Current_FontSize before ResizeGrid runs, because ResizeGrid
    ''' picks the fixed column widths from it. The active size's button gets ControlText and the
    ''' other two get Highlight. Row height is the default plus 4 for large, plus 2 for medium and
    ''' plus 0 for small.
    ''' </summary>
    Private Sub LargeFontSize()
        DataGridView1.Font = New System.Drawing.Font("Microsoft Sans Serif", Large_FontSize)
        Current_FontSize = Large_FontSize
        ResizeGrid()
        Button43.ForeColor = SystemColors.ControlText
        Button44.ForeColor = SystemColors.Highlight
        Button45.ForeColor = SystemColors.Highlight
        nRowHeight = nRowDefaultHeight + 4
        ChangeRowHeight(nRowHeight)
        ' Raised again after the row-height change, so the next grid Paint refits the layout for
        ' the scrollbar.
        bDoScrollBar = True

    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        Call MediumFontSize()
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Same sequence as LargeFontSize, with the medium font, 145-pixel button columns and a row
    ''' height of the default plus 2.
    ''' </summary>
    Private Sub MediumFontSize()

        DataGridView1.Font = New System.Drawing.Font("Microsoft Sans Serif", Medium_FontSize)
        Current_FontSize = Medium_FontSize
        Call ResizeGrid()
        Button43.ForeColor = SystemColors.Highlight
        Button44.ForeColor = SystemColors.ControlText
        Button45.ForeColor = SystemColors.Highlight
        nRowHeight = nRowDefaultHeight + 2
        ChangeRowHeight(nRowHeight)
        bDoScrollBar = True

    End Sub

    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        Call SmallFontSize()
        DataGridView1.Focus()
    End Sub


    ''' <summary>
    ''' Same sequence as LargeFontSize, with the small font, 115-pixel button columns and the
    ''' default row height.
    ''' </summary>
    Private Sub SmallFontSize()
        DataGridView1.Font = New System.Drawing.Font("Microsoft Sans Serif", Small_FontSize)
        Current_FontSize = Small_FontSize
        Call ResizeGrid()
        Button43.ForeColor = SystemColors.Highlight
        Button44.ForeColor = SystemColors.Highlight
        Button45.ForeColor = SystemColors.ControlText
        nRowHeight = nRowDefaultHeight
        ChangeRowHeight(nRowHeight)
        bDoScrollBar = True


    End Sub

    Private Sub DataGridView1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DataGridView1.Paint
        ' Repeats AdjustForScrollbar on each paint while the flag is set. ResizeGrid and the font
        ' routines set the flag, and any column width change clears it.
        If bDoScrollBar = True Then Call AdjustForScrollbar()

    End Sub

    ''' <summary>
    ''' Bracket mode swaps the find and replace text boxes for six radio buttons and unchecks the
    ''' text-only options.
    ''' </summary>
    Private Sub CheckBox35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox35.CheckedChanged
        'bracket mode
        If CheckBox35.Checked Then
            Label1.Text = "Find Bracket"
            Label2.Text = "Replace Bracket"

            'hide these fields
            TextBox1.Visible = False
            TextBox2.Visible = False
            Button33.Visible = False
            Button34.Visible = False

            'show this
            RadioButton14.Visible = True
            RadioButton15.Visible = True
            RadioButton16.Visible = True
            RadioButton17.Visible = True
            RadioButton18.Visible = True
            RadioButton19.Visible = True

            'turn off these
            CheckBox24.Checked = False
            ' CheckBox31 in turn unchecks CheckBox35 when it is checked, so the two modes cannot
            ' both stay on.
            CheckBox25.Checked = False
            CheckBox27.Checked = False
            CheckBox31.Checked = False

        Else
            'normal text mode
            Label1.Text = "Find Text"
            Label2.Text = "Replace Text"

            'show these fields
            TextBox1.Visible = True
            TextBox2.Visible = True
            Button33.Visible = True
            Button34.Visible = True

            'hide this
            RadioButton14.Visible = False
            RadioButton15.Visible = False
            RadioButton16.Visible = False
            RadioButton17.Visible = False
            RadioButton18.Visible = False
            RadioButton19.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' Buttons 14 to 16 and 17 to 19 form two trios, each kept exclusive by hand. The pairs 14/17,
    ''' 15/18 and 16/19 are never left checked together; here a click on 14 while 17 is set moves
    ''' the second trio to 18.
    ''' </summary>
    Private Sub RadioButton14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        RadioButton14.Checked = True

        If RadioButton17.Checked Then
            RadioButton17.Checked = False
            RadioButton18.Checked = True
            RadioButton19.Checked = False
        End If
        RadioButton15.Checked = False
        RadioButton16.Checked = False

    End Sub

    ''' <summary>
    ''' Clicking 15 while 18 is set moves the second trio to 17, keeping the 15/18 pair apart.
    ''' </summary>
    Private Sub RadioButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        RadioButton15.Checked = True

        If RadioButton18.Checked Then
            RadioButton17.Checked = True
            RadioButton18.Checked = False
            RadioButton19.Checked = False
        End If
        RadioButton14.Checked = False
        RadioButton16.Checked = False

    End Sub

    ''' <summary>
    ''' Clicking 16 while 19 is set moves the second trio to 17, keeping the 16/19 pair apart.
    ''' </summary>
    Private Sub RadioButton16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        RadioButton16.Checked = True

        If RadioButton19.Checked Then
            RadioButton17.Checked = True
            RadioButton18.Checked = False
            RadioButton19.Checked = False
        End If

        'radio button behavior
        RadioButton14.Checked = False
        RadioButton15.Checked = False
    End Sub

    ''' <summary>
    ''' Clicking 17 while 14 is set moves the first trio to 15, keeping the 14/17 pair apart.
    ''' </summary>
    Private Sub RadioButton17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton17.Click
        RadioButton17.Checked = True

        If RadioButton14.Checked Then
            RadioButton14.Checked = False
            RadioButton15.Checked = True
            RadioButton16.Checked = False
        End If
        RadioButton18.Checked = False
        RadioButton19.Checked = False
    End Sub

    ''' <summary>
    ''' Clicking 18 while 15 is set moves the first trio to 14, keeping the 15/18 pair apart.
    ''' </summary>
    Private Sub RadioButton18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton18.Click
        RadioButton18.Checked = True

        If RadioButton15.Checked Then
            RadioButton14.Checked = True
            RadioButton15.Checked = False
            RadioButton16.Checked = False
        End If

        RadioButton17.Checked = False
        RadioButton19.Checked = False

    End Sub

    ''' <summary>
    ''' Clicking 19 while 16 is set moves the first trio to 14, keeping the 16/19 pair apart.
    ''' </summary>
    Private Sub RadioButton19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton19.Click
        RadioButton19.Checked = True

        If RadioButton16.Checked Then
            RadioButton14.Checked = True
            RadioButton15.Checked = False
            RadioButton16.Checked = False
        End If

        RadioButton17.Checked = False
        RadioButton18.Checked = False
    End Sub

    Private Sub DataGridView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        ' Any column width change stops the paint-time scrollbar adjustment until ResizeGrid or a
        ' font change raises the flag again.
        bDoScrollBar = False
    End Sub

    ''' <summary>
    ''' Checking CheckBox31 clears seven options. Unchecking CheckBox35 raises its handler, which
    ''' restores the normal text fields.
    ''' </summary>
    Private Sub CheckBox31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox31.CheckedChanged
        'disable conflicting options
        If CheckBox31.Checked = True Then
            CheckBox1.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox24.Checked = False
            CheckBox25.Checked = False
            CheckBox27.Checked = False
            CheckBox35.Checked = False
        End If
    End Sub
End Class
