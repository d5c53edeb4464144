' Fills the form's combo-box menus from string arrays, adds files to DataGridView1 by
' drag-and-drop or the open-file dialog, writes their creation and modification dates, sizes the
' columns, clears the list and runs simulated rename passes. Both add paths split each full path
' at its last backslash into a name (cell 2) and a folder (cell 3), number the row in cell 0, then
' fill cells 4 and 5 through UpdateFileDates and call SetupRenumber. Simulation state lives in
' sSimulate, dSimulate1 and dSimulate2, which Clear_List and the first Simulate pass resize to
' nMax by the row count, while nSimIndex counts passes up to nUndoMax.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Drawing = System.Drawing
Imports System.Drawing.Text
Imports System.XML

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim d As Short
    Dim h As System.Collections.ArrayList

    ''' <summary>
    ''' Replaces ComboBox5's items with sRegExSearchArray in order, so an empty array leaves the box
    ''' empty; LoadDosSourceMenu fills the same box, so whichever runs last decides its list.
    ''' </summary>
    Private Sub LoadRegExSearchMenu()
		Dim n As Integer

		ComboBox5.Items.Clear()
		For n = 0 To sRegExSearchArray.Length - 1
			ComboBox5.Items.Add(sRegExSearchArray(n))
		Next

	End Sub
	''' <summary>
	''' Same pattern for ComboBox6 with sRegExReplaceArray; LoadDosReplaceMenu also fills this box
	''' and replaces this list.
	''' </summary>
	Private Sub LoadRegExReplaceMenu()
		Dim n As Integer

		ComboBox6.Items.Clear()
		For n = 0 To sRegExReplaceArray.Length - 1
			ComboBox6.Items.Add(sRegExReplaceArray(n))
		Next

	End Sub
	''' <summary>
	''' Does nothing, not even clearing ComboBox1, unless CheckBox7 is checked.
	''' </summary>
	Private Sub LoadDateMenu()
		Dim n As Integer
		Dim s As String
		Dim ss As String

		If CheckBox7.Checked Then
			s = ""
			ss = ""
			ComboBox1.Items.Clear()
            ' The separator from Settings.TextBox18, with each "{space}" turned into a real space,
            ' goes before every entry when NumericUpDown7 is negative and after it otherwise, zero
            ' included; a separator "{space}-" with value 2 turns entry X into "X -".
            If NumericUpDown7.Value < 0 Then
                s = Replace(Settings.TextBox18.Text, "{space}", " ")
            Else
                ss = Replace(Settings.TextBox18.Text, "{space}", " ")
            End If
            For n = 0 To sDateArray.Length - 1
				ComboBox1.Items.Add(s & sDateArray(n) & ss)
			Next
		End If

	End Sub
	Private Sub LoadTagMenu()
		Dim n As Integer

		' Both boxes get the identical tag list, in the same order.
		ComboBox2.Items.Clear()
		ComboBox3.Items.Clear()
		For n = 0 To sTagArray.Length - 1
			ComboBox2.Items.Add(sTagArray(n))
			ComboBox3.Items.Add(sTagArray(n))
		Next

	End Sub
	Private Sub LoadReformatMenu()
		Dim n As Integer
		Dim s As String
		Dim ss As String

		' Leaves ComboBox7 and ComboBox8 untouched unless CheckBox1 is checked.
		If CheckBox1.Checked Then
			s = ""
			ss = ""
			ComboBox7.Items.Clear()
			ComboBox8.Items.Clear()
            ' A separator is added only when Settings.CheckBox57 is checked: RadioButton9 puts it
            ' on both sides, RadioButton10 after, RadioButton11 before, and with none of them
            ' checked the entries stay bare.
            If Settings.CheckBox57.Checked Then
                If RadioButton9.Checked Then
                    s = Replace(Settings.TextBox18.Text, "{space}", " ")
                    ss = Replace(Settings.TextBox18.Text, "{space}", " ")
                ElseIf RadioButton10.Checked Then
                    ss = Replace(Settings.TextBox18.Text, "{space}", " ")
                ElseIf RadioButton11.Checked Then
                    s = Replace(Settings.TextBox18.Text, "{space}", " ")
                End If
            End If

            For n = 0 To sReformatArray.Length - 1
				ComboBox7.Items.Add(s & sReformatArray(n) & ss)
				ComboBox8.Items.Add(s & sReformatArray(n) & ss)
			Next
		End If

	End Sub
	''' <summary>
	''' Fixed wildcard patterns; each replacement in LoadDosReplaceMenu at the same position has one
	''' placeholder per wildcard here, three for "* - *.*" and five for "?? * - *.*".
	''' </summary>
	Private Sub LoadDosSourceMenu()

		ComboBox5.Items.Clear()
		ComboBox5.Items.Add("* - *.*")
		ComboBox5.Items.Add("* - *")
		ComboBox5.Items.Add("?? * - *.*")
		ComboBox5.Items.Add("?? * - *")

	End Sub
	''' <summary>
	''' Each template reorders the numbered placeholders around the " - ", so it must stay paired
	''' with the pattern at the same index in ComboBox5.
	''' </summary>
	Private Sub LoadDosReplaceMenu()

		ComboBox6.Items.Clear()
		ComboBox6.Items.Add("$2 - $1.$3")
		ComboBox6.Items.Add("$2 - $1")
		ComboBox6.Items.Add("$1$2 $4 - $3.$5")
		ComboBox6.Items.Add("$1$2 $4 - $3")

	End Sub

    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter

        ' Any other kind of data keeps the default no-drop effect, so DataGridView1_DragDrop only
        ' ever sees a file-drop list.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy

    End Sub
    ''' <summary>
    ''' Adds one row per dropped file; a dropped folder is expanded into its files only when
    ''' CheckBox8 is checked, and then recursively when Settings.CheckBox10 is checked.
    ''' </summary>
    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop

        Dim LargestIndex As Integer
        Dim filename As String
        Dim file As String
        Dim path As String
        Dim value As Object

        Dim SearchLocation As Microsoft.VisualBasic.FileIO.SearchOption
        LargestIndex = 0
        SearchLocation = FileIO.SearchOption.SearchTopLevelOnly

        If Settings.CheckBox10.Checked Then
            SearchLocation = FileIO.SearchOption.SearchAllSubDirectories
        End If

        '############################################################
        DataGridView1.RowTemplate.Height = nRowHeight
        '############################################################

        'Paste all selected Files or Folders
        For Each value In CType(e.Data.GetData(DataFormats.FileDrop), String())
            path = Replace(value, "/", "\") ' Mono drops the paths with "/"

            ' GetAttributes throws for a path that no longer exists; a folder dropped while
            ' CheckBox8 is unchecked goes to the Else branch and becomes one row of its own.
            If (System.IO.File.GetAttributes(path) And FileAttributes.Directory) = FileAttributes.Directory And CheckBox8.Checked = True Then

                For Each file In My.Computer.FileSystem.GetFiles(value, SearchLocation, "*.*")
                    ' Splits at the last backslash: "C:\Music\a.mp3" has it at position 9, so Mid
                    ' from 10 gives the name "a.mp3" and Mid(1, 9) gives "C:\Music\", trailing
                    ' backslash kept.
                    filename = Replace(file, "/", "\")

                    DataGridView1.Rows.Add()
                    ' After Add the new row is the last one, so with 3 rows already present the
                    ' index is 3 and cell 0 shows the 1-based number 4.
                    LargestIndex = DataGridView1.Rows.Count - 1
                    DataGridView1.Rows.Item(LargestIndex).Cells(0).Value = LargestIndex + 1
                    'Column 2
                    file = Mid(filename, InStrRev(filename, "\") + 1, Len(filename))
                    DataGridView1.Rows.Item(LargestIndex).Cells(2).Value = file
                    'Column 3&4
                    path = Mid(filename, 1, InStrRev(filename, "\"))
                    DataGridView1.Rows.Item(LargestIndex).Cells(3).Value = path
                    'Column 5&6
                    Call UpdateFileDates(filename, LargestIndex)
                Next

            Else

                DataGridView1.Rows.Add()
                LargestIndex = DataGridView1.Rows.Count - 1
                DataGridView1.Rows.Item(LargestIndex).Cells(0).Value = LargestIndex + 1

                ' For an unexpanded folder such as "C:\Music" this gives the name "Music" and the
                ' folder "C:\".
                file = Mid(path, InStrRev(path, "\") + 1, Len(path))
                DataGridView1.Rows.Item(LargestIndex).Cells(2).Value = file

                path = Mid(path, 1, InStrRev(path, "\"))
                DataGridView1.Rows.Item(LargestIndex).Cells(3).Value = path
                Call UpdateFileDates(value, LargestIndex)

            End If

        Next value
        DataGridView1.ClearSelection()

        ' With CheckBox29 checked the count label is left as it was.
        If Not CheckBox29.Checked Then
            Label23.Text = DataGridView1.Rows.Count.ToString
        End If
        ' Rows changed, so an earlier rename can no longer be undone against this list.
        UndoRenameToolStripMenuItem.Enabled = False
        SetupRenumber()

        bDoScrollBar = True                     'Update when form resized

    End Sub
    ''' <summary>
    ''' Cell 4 gets the creation time and cell 5 the last-write time; Settings.CheckBox67 picks a
    ''' fixed day-first 24-hour layout, otherwise the culture's short date and short time are used,
    ''' and in both layouts the "/" becomes the current culture's date separator.
    ''' </summary>
    Private Sub UpdateFileDates(ByVal path, ByVal nRow)
        Dim s As String

          If Settings.CheckBox67.Checked Then
            s = System.IO.File.GetCreationTime(path).ToString("dd/MM/yyyy") & " "
            s = s & System.IO.File.GetCreationTime(path).ToString("HH:mm")
        Else
            s = System.IO.File.GetCreationTime(path).ToShortDateString() & " "
            s = s & System.IO.File.GetCreationTime(path).ToShortTimeString()
        End If
        DataGridView1.Rows.Item(nRow).Cells(4).Value = s

        If Settings.CheckBox67.Checked Then
            s = System.IO.File.GetLastWriteTime(path).ToString("dd/MM/yyyy") & " "
            s = s & System.IO.File.GetLastWriteTime(path).ToString("HH:mm")
        Else
            s = System.IO.File.GetLastWriteTime(path).ToShortDateString() & " "
            s = s & System.IO.File.GetLastWriteTime(path).ToShortTimeString()
        End If
        DataGridView1.Rows.Item(nRow).Cells(5).Value = s

    End Sub
    ''' <summary>
    ''' Rewrites every date cell in the layout chosen by Settings.CheckBox67, parsing the existing
    ''' text with the current culture; a time of 14:07 becomes "14:07" in the 24-hour layout and
    ''' "2:07" with the culture's PM designator in the other.
    ''' </summary>
    Public Sub UpdateDataGrid()
        Dim odate As Date
        Dim sDefaultDate As String
        Dim sDefaultDate24 As String
        Dim sMyDate As String
        sDefaultDate = "d/MM/yyyy h:mm tt"
        sDefaultDate24 = "dd/MM/yyyy HH:mm"

        If Settings.CheckBox67.Checked Then
            sMyDate = sDefaultDate24
        Else
            sMyDate = sDefaultDate
        End If

        For iRow As Integer = 0 To DataGridView1.Rows.Count - 1

            'Column5
            odate = Date.Parse(DataGridView1.Rows.Item(iRow).Cells(4).Value)
            DataGridView1.Rows.Item(iRow).Cells(4).Value = odate.ToString(sMyDate)

            'Column6
            odate = Date.Parse(DataGridView1.Rows.Item(iRow).Cells(5).Value)
            DataGridView1.Rows.Item(iRow).Cells(5).Value = odate.ToString(sMyDate)

        Next

    End Sub
    ''' <summary>
    ''' Gives column 3 half of what remains after fixed widths of 40 and 25 and the two date
    ''' columns, whose width follows the font size; if Current_FontSize matches none of the three
    ''' sizes, both date widths stay 0.
    ''' </summary>
    Private Sub AdjustForScrollbar()

        Dim newWidth As Integer
        Dim totalWidth As Integer
        Dim Date1 As Integer
        Dim Date2 As Integer
        '#######################################
        Dim lWidth As Integer
        Dim mWidth As Integer
        '#######################################

        totalWidth = DataGridView1.Size.Width - 4

        'SubTract Constant Widths
        'Subtract date1&2

        '#############################################
        lWidth = 25
        mWidth = 40

        If Current_FontSize = Small_FontSize Then
            Date1 = 115
            Date2 = 115
        ElseIf Current_FontSize = Medium_FontSize Then
            Date1 = 145
            Date2 = 145
        ElseIf Current_FontSize = Large_FontSize Then
            Date1 = 165
            Date2 = 165
        End If

        ' Example: a grid 804 wide at the small font leaves 800 - 40 - 25 - 115 - 115 = 505, so
        ' column 3 gets Int(252.5) = 252.
        newWidth = totalWidth - mWidth - lWidth - Date1 - Date2

        ''#############################################

        If DataGridView1.DisplayedRowCount(False) < DataGridView1.RowCount And Me.Visible Then
            ' When not all rows fit and the form is showing, 16 more is taken off for the vertical
            ' scroll bar, giving 236 in the example.
            DataGridView1.Columns(3).Width = Int(newWidth / 2) - 16   'Folder & Drive                    'Spin Wheel Size
        Else
            DataGridView1.Columns(3).Width = Int(newWidth / 2)   'Folder & Drive
        End If

        DataGridView1.Columns(4).Width = Date1                  'Date Created
        DataGridView1.Columns(5).Width = Date2                  'Date Modified

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call Clear_List()
    End Sub
    ''' <summary>
    ''' Returns 0 in every case; if simulated passes are pending (nSimIndex above 0) the list is
    ''' cleared only after the user answers Yes.
    ''' </summary>
    Private Function Clear_List() As Object
        Dim bOkay As Boolean

        bOkay = False
        If nSimIndex = 0 Then
            bOkay = True
        Else

            If MessageBox.Show(sSimPendingMessage, sSimPendingCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                bOkay = True
            End If
        End If

        If bOkay Then

            DataGridView1.Rows.Clear()
            ' The rows are already cleared, so these arrays get a second upper bound of 0.
            ReDim sSimulate(nMax, DataGridView1.Rows.Count)
            ReDim dSimulate1(nMax, DataGridView1.Rows.Count)
            ReDim dSimulate2(nMax, DataGridView1.Rows.Count)
            Label23.Text = DataGridView1.Rows.Count.ToString
            UndoRenameToolStripMenuItem.Enabled = False
            SetupRenumber()

            '#############################################################
            Button3.Enabled = True
            SimulateToolStripMenuItem.Enabled = True
            '#############################################################

            nSimIndex = 0
            Button4.Enabled = False
            Button26.Enabled = False
            UndoSimulateToolStripMenuItem.Enabled = False
            Label6.Text = ""
            '#############################################################
            DataGridView1.Columns(0).HeaderCell.SortGlyphDirection = SortOrder.None
            DataGridView1.Columns(1).HeaderCell.SortGlyphDirection = SortOrder.None
            DataGridView1.Columns(2).HeaderCell.SortGlyphDirection = SortOrder.None
            DataGridView1.Columns(3).HeaderCell.SortGlyphDirection = SortOrder.None
            DataGridView1.Columns(4).HeaderCell.SortGlyphDirection = SortOrder.None
            DataGridView1.Columns(5).HeaderCell.SortGlyphDirection = SortOrder.None
            '#############################################################
            PictureBox1.Visible = False
            Button19.Visible = False
            Button20.Visible = False
            Button38.Visible = False
            Label25.Visible = False
            '#############################################################

        End If

        Return 0

    End Function

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' WriteIni runs before the application exits.
        WriteIni()
        System.Windows.Forms.Application.Exit()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shown modally, then disposed once it closes.
        AboutBox1.ShowDialog()
        AboutBox1.Dispose()
    End Sub
    ''' <summary>
    ''' Does the same per-file split as DataGridView1_DragDrop but never expands folders, and
    ''' updates Label23 whatever CheckBox29 holds.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim LargestIndex As Integer
        Dim filename As String
        Dim file As String
        Dim path As String

        LargestIndex = 0

        '############################################################
        DataGridView1.RowTemplate.Height = nRowHeight
        '############################################################

        'Paste all selected files
        For Each filename In OpenFileDialog1.FileNames()
            filename = Replace(filename, "/", "\") ' Mono's dialog returns the paths with "/"
            DataGridView1.Rows.Add()
            LargestIndex = DataGridView1.Rows.Count - 1
            DataGridView1.Rows.Item(LargestIndex).Cells(0).Value = LargestIndex + 1
            'Column 2
            file = Mid(filename, InStrRev(filename, "\") + 1, Len(filename))
            DataGridView1.Rows.Item(LargestIndex).Cells(2).Value = file
            'Column 3&4
            path = Mid(filename, 1, InStrRev(filename, "\"))
            DataGridView1.Rows.Item(LargestIndex).Cells(3).Value = path
            'Column 5&6
            Call UpdateFileDates(filename, LargestIndex)
        Next filename

        DataGridView1.ClearSelection()

        Label23.Text = DataGridView1.Rows.Count.ToString
        UndoRenameToolStripMenuItem.Enabled = False
        SetupRenumber()

        bDoScrollBar = True                     'Update when form resized
    End Sub
    Private Sub AddFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFilesToolStripMenuItem.Click
        OpenFileDialog1.Title = "Please Select a File"
        ' Clears the previous choice; the rows are added by OpenFileDialog1_FileOk, not here.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Simulate()
    End Sub

    ''' <summary>
    ''' Returns 0 in every case and does nothing on an empty list; the first pass sizes the
    ''' simulation arrays to the current row count and disables rename undo.
    ''' </summary>
    Public Function Simulate()

        If DataGridView1.Rows.Count > 0 Then
            If nSimIndex = 0 Then
                ReDim sSimulate(nMax, DataGridView1.Rows.Count)
                ReDim dSimulate1(nMax, DataGridView1.Rows.Count)
                ReDim dSimulate2(nMax, DataGridView1.Rows.Count)
                UndoRenameToolStripMenuItem.Enabled = False
                SetupRenumber()
            End If

            If nSimIndex < nUndoMax Then
                ' Only a positive result from Simulate_Rename counts as a pass that can be undone.
                If Simulate_Rename() > 0 Then
                    'File was Renamed
                    nSimIndex = nSimIndex + 1

                    'Enable Undo Buttons & Update Label
                    Button4.Enabled = True
                    Button26.Enabled = True
                    UndoSimulateToolStripMenuItem.Enabled = True
                    Label6.Text = nSimIndex.ToString

                    ' At nUndoMax both Simulate controls are disabled; Clear_List re-enables them.
                    If nSimIndex = nUndoMax Then
                        'Disable Simulate when limit reached
                        Button3.Enabled = False
                        SimulateToolStripMenuItem.Enabled = False
                        If Settings.CheckBox3.Checked = True Then
                            MessageBox.Show(sMaxSimMessage, sMaxSimCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    End If

                End If

                ' Runs after every attempt below the limit, even when Simulate_Rename renamed
                ' nothing.
                If CheckDuplicates() Then
                    MessageBox.Show(sDuplicateMessage, sDuplicateCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End If
        End If

        Return 0

    End Function
    ''' <summary>
    ''' Compares each name in cell 2 with every later row, an exact string comparison, and keeps
    ''' scanning after a match; names "a", "b", "a" give True on the pair of rows 0 and 2.
    ''' </summary>
    Public Function CheckDuplicates() As Boolean

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim sSrc As String

        Dim rValue As Boolean
        rValue = False

        For i = 0 To DataGridView1.Rows.Count - 1
            sSrc = DataGridView1.Rows(i).Cells(2).Value.ToString
            j = i + 1
            ' Only the last row fails this test, and it has no later rows to compare with.
            If j < DataGridView1.Rows.Count Then
                For k = j To DataGridView1.Rows.Count - 1
                    If sSrc = DataGridView1.Rows.Item(k).Cells(2).Value.ToString Then
                        rValue = True
                    End If
                Next
            End If
        Next

        Return rValue

    End Function

End Class
