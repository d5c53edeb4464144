' Builds a new file name by filling the date template typed in ComboBox8 with day, month and year
' values held in class-level fields, then placing the result before, after or between the text
' parts around the original date. The Find*Text helpers test whether a string starts with a month
' or day name from sMonthText or sDayText. On a match they store the stored spelling in the same
' name fields that ReformatDateInFilename later reads. The rest are form handlers: label and
' tooltip updates for numeric options, ID3 tag removal over grid rows, and a timer that
' auto-repeats row-height changes while Button23 is held.
Imports System.IO
Imports System.IO.StreamReader
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Drawing.Printing
Imports System.Enum
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills in whichever month and day fields are missing from the others, using Settings defaults
    ''' when CheckBox54 is ticked. It then rewrites the template in two passes: tokens to
    ''' placeholders, then placeholders to values. It reads and also changes the class-level fields,
    ''' so the padding and trimming done here stay in those fields after it returns.
    ''' </summary>
    Private Function ReformatDateInFilename() As String

        Dim MyDay As DateTime
        Dim sDate As String = ComboBox8.Text
        Dim sReturnDate As String = ""
        Dim i As Integer
        Dim j As Integer

        ' MyDay is only parsed again inside the day-name branch below; elsewhere it keeps this
        ' starting value and is not read.
        MyDay = CDate("01/01/2000")
        ' The Settings month default is used only when no month name or number is known at all.
        If sShortMonthName = "" And sLongMonthName = "" And sMonthPart = "" Then
            If Settings.CheckBox54.Checked Then
                sMonthPart = Settings.NumericUpDown4.Value.ToString
            End If
        End If

        ' A short name is taken as the first three letters of the long name; a long name is found
        ' by scanning sMonthText for an entry with the same first three letters, and the loop does
        ' not stop early, so the last such entry wins.
        If sShortMonthName = "" And sLongMonthName <> "" Then
            sShortMonthName = Mid(sLongMonthName, 1, 3)
        ElseIf sShortMonthName <> "" And sLongMonthName = "" Then
            For j = 0 To sMonthText.Count - 1
                If sShortMonthName = Mid(sMonthText(j), 1, 3) Then
                    sLongMonthName = sMonthText(j)
                End If
            Next
        End If

        ' Month number is the list index plus one, zero-padded: "March" at index 2 gives "03".
        If sMonthPart = "" And sLongMonthName <> "" Then
            For i = 0 To sMonthText.Count - 1
                If sLongMonthName = sMonthText(i) Then
                    sMonthPart = CStr(i + 1)
                    If Len(sMonthPart) = 1 Then
                        sMonthPart = "0" & sMonthPart
                    End If
                End If
            Next
        ElseIf sMonthPart <> "" And sLongMonthName = "" Then
            ' Goes the other way: sMonthPart "3" reads sMonthText(2), and its first three letters
            ' become the short name.
            sLongMonthName = sMonthText(CInt(sMonthPart) - 1)
            sShortMonthName = Mid(sLongMonthName, 1, 3)
        End If

        If sShortDayName = "" And sLongDayName <> "" Then
            sShortDayName = Mid(sLongDayName, 1, 3)
        ElseIf sShortDayName <> "" And sLongDayName = "" Then
            For j = 0 To sDayText.Count - 1
                If sShortDayName = Mid(sDayText(j), 1, 3) Then
                    sLongDayName = sDayText(j)
                End If
            Next
        End If

        ' As with the month, the day number falls back to the Settings value only when CheckBox54
        ' is ticked.
        If sDayPart = "" Then
            If Settings.CheckBox54.Checked Then
                sDayPart = Settings.NumericUpDown3.Value.ToString
            End If
        End If

        ' Needs both a day and a month number. It overwrites both day names even if only one was
        ' blank.
        If sDayPart <> "" And (sLongDayName = "" Or sShortDayName = "") And sMonthPart <> "" Then
            If sYearPart = "" Then
                If Settings.CheckBox54.Checked Then
                    sYearPart = Settings.NumericUpDown5.Value.ToString
                End If
            End If
            ' The string is built day first, so it is read in a day-first culture whatever the
            ' machine's. DayOfWeek.ToString gives the English enum name, such as "Monday",
            ' whatever sDayText holds.
            MyDay = Date.Parse(sDayPart & "/" & sMonthPart & "/" & sYearPart, New Globalization.CultureInfo("en-GB"))
            sLongDayName = MyDay.DayOfWeek.ToString()
            sShortDayName = Mid(sLongDayName, 1, 3)
        End If

        ' Day tokens are first swapped for z/Z placeholders, and month and year tokens below for q
        ' and x. Inserted text such as "Wednesday" or "May" contains d, m or y, which later passes
        ' would otherwise rewrite. Longer tokens go first so "dddd" is not split into two "dd".
        ' Name tokens use Binary comparison because their letter case picks the output casing.
        ' Numeric tokens use Text because case does not matter for them.
        sDate = Replace(sDate, "dddd", "zzzz", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Dddd", "Zzzz", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "DDDD", "ZZZZ", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "ddd", "zzz", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Ddd", "Zzz", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "DDD", "ZZZ", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "dd", "zz", 1, -1, CompareMethod.Text)
        sDate = Replace(sDate, "d", "z", 1, -1, CompareMethod.Text)

        ' Same scheme for months with q as placeholder; "Mmmm" later yields the month name in
        ' proper case, "MMM" the short name upper-cased.
        sDate = Replace(sDate, "mmmm", "qqqq", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Mmmm", "Qqqq", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "MMMM", "QQQQ", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "mmm", "qqq", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Mmm", "Qqq", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "MMM", "QQQ", 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "mm", "qq", 1, -1, CompareMethod.Text)
        sDate = Replace(sDate, "m", "q", 1, -1, CompareMethod.Text)

        ' Only four- and two-letter year tokens are recognised; a lone "y" stays as literal text.
        sDate = Replace(sDate, "yyyy", "xxxx", 1, -1, CompareMethod.Text)
        sDate = Replace(sDate, "yy", "xx", 1, -1, CompareMethod.Text)

        ' Example: template "Dddd dd MMM" became "Zzzz zz QQQ", so with long day name "monday"
        ' this line-set gives "Monday", later "05" and "MAR" follow.
        sDate = Replace(sDate, "zzzz", StrConv(sLongDayName, VbStrConv.Lowercase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Zzzz", StrConv(sLongDayName, VbStrConv.ProperCase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "ZZZZ", StrConv(sLongDayName, VbStrConv.Uppercase, 0), 1, -1, CompareMethod.Binary)

        sDate = Replace(sDate, "zzz", StrConv(sShortDayName, VbStrConv.Lowercase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Zzz", StrConv(sShortDayName, VbStrConv.ProperCase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "ZZZ", StrConv(sShortDayName, VbStrConv.Uppercase, 0), 1, -1, CompareMethod.Binary)

        ' The day is padded for the two-digit token, then stripped of a leading zero for the
        ' one-digit token: "5" gives "05" for zz and "5" for z, while "12" is unchanged by both
        ' steps.
        If Len(sDayPart) = 1 Then
            sDayPart = "0" & sDayPart
        End If
        sDate = Replace(sDate, "zz", sDayPart, 1, -1, CompareMethod.Text)
        If Mid(sDayPart, 1, 1) = "0" Then
            sDayPart = Mid(sDayPart, 2, 1)
        End If
        sDate = Replace(sDate, "z", sDayPart, 1, -1, CompareMethod.Text)

        sDate = Replace(sDate, "qqqq", StrConv(sLongMonthName, VbStrConv.Lowercase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Qqqq", StrConv(sLongMonthName, VbStrConv.ProperCase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "QQQQ", StrConv(sLongMonthName, VbStrConv.Uppercase, 0), 1, -1, CompareMethod.Binary)

        sDate = Replace(sDate, "qqq", StrConv(sShortMonthName, VbStrConv.Lowercase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "Qqq", StrConv(sShortMonthName, VbStrConv.ProperCase, 0), 1, -1, CompareMethod.Binary)
        sDate = Replace(sDate, "QQQ", StrConv(sShortMonthName, VbStrConv.Uppercase, 0), 1, -1, CompareMethod.Binary)

        ' Same pad-then-strip for the month, so sMonthPart ends without a leading zero after this
        ' call.
        If Len(sMonthPart) = 1 Then
            sMonthPart = "0" & sMonthPart
        End If
        sDate = Replace(sDate, "qq", sMonthPart, 1, -1, CompareMethod.Text)
        If Mid(sMonthPart, 1, 1) = "0" Then
            sMonthPart = Mid(sMonthPart, 2, 1)
        End If
        sDate = Replace(sDate, "q", sMonthPart, 1, -1, CompareMethod.Text)

        ' Two-digit years are widened with a fixed pivot: "95" becomes "1995", while "80" and "07"
        ' become "2080" and "2007". A four-digit year is then cut to its last two digits for the
        ' xx token, so "1995" gives "95".
        If Len(sYearPart) = 2 Then
            If CInt(sYearPart) > 80 Then
                sYearPart = "19" & sYearPart
            Else
                sYearPart = "20" & sYearPart
            End If
        End If
        sDate = Replace(sDate, "xxxx", sYearPart, 1, -1, CompareMethod.Text)
        If Len(sYearPart) = 4 Then
            sYearPart = Mid(sYearPart, 3, 2)
        End If
        sDate = Replace(sDate, "xx", sYearPart, 1, -1, CompareMethod.Text)

        ' sPrePart and sPostPart are the text before and after the original date; the radio
        ' buttons choose where the new date goes.
        If RadioButton10.Checked Then
            'Insert the reformatted date before the original file name
            sReturnDate = sDate & sPrePart & sPostPart
        ElseIf RadioButton11.Checked Then
            'Insert the reformatted date after the end of the file name
            sReturnDate = sPrePart & sPostPart & sDate
        Else
            'Insert the reformatted date in place of the original date
            sReturnDate = sPrePart & sDate & sPostPart
        End If

        Return sReturnDate

    End Function

    ''' <summary>
    ''' Returns the 1-based position of the first character that is a digit and where the nLength
    ''' characters from there are numeric, or 0 if none. For "ab12" with nLength 2: "ab" and "b1"
    ''' fail, "12" passes, so 3 is returned. Near the end Mid returns fewer characters, so "ab1"
    ''' with nLength 2 also returns 3.
    ''' </summary>
    Private Function FindDigit(ByVal sString As String, Optional ByVal nLength As Integer = 1) As Integer

        Dim i As Integer = 1
        Dim j As Integer = 0
        Dim bFound As Boolean = False

        While i <= Len(sString) And Not bFound
            If IsNumeric(Mid(sString, i, nLength)) And IsNumeric(Mid(sString, i, 1)) Then
                j = i
                bFound = True
            Else
                i = i + 1
            End If
        End While

        Return j

    End Function

    ''' <summary>
    ''' Compares the first three characters of sString with each month's first three letters. When
    ''' CheckBox2 is ticked the comparison ignores case; otherwise the month text is recased to
    ''' match sTemplate and compared exactly. On a match the stored three letters go to
    ''' sShortMonthName and 0 is returned; if nothing matches, 1. An empty sMonthText gives 0
    ''' without setting anything.
    ''' </summary>
    Private Function FindShortMonthText(ByVal sString As String, Optional ByVal sTemplate As String = "Mmm") As Integer
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim sMonthShortText As String = ""
        Dim compare As CompareMethod

        For i = 0 To sMonthText.Count - 1
            sMonthShortText = Mid(sMonthText(i), 1, 3)
            If CheckBox2.Checked Then
                'Use text comparison
                compare = CompareMethod.Text
            Else
                'Use binary comparison
                compare = CompareMethod.Binary
                If sTemplate = "mmm" Then
                    'lower case
                    sMonthShortText = StrConv(sMonthShortText, VbStrConv.Lowercase, 0)
                ElseIf sTemplate = "Mmm" Then
                    sMonthShortText = StrConv(sMonthShortText, VbStrConv.ProperCase, 0)
                ElseIf sTemplate = "MMM" Then
                    sMonthShortText = StrConv(sMonthShortText, VbStrConv.Uppercase, 0)
                End If
            End If
            If StrComp(Mid(sString, 1, 3), sMonthShortText, compare) = 0 Then
                sShortMonthName = Mid(sMonthText(i), 1, 3)
                ' Setting the counter to Count ends the For loop after this pass, so the first
                ' month in list order wins and j stays 0.
                i = sMonthText.Count
                j = 0
            Else
                j = 1
            End If
        Next

        Return j

    End Function

    ''' <summary>
    ''' Like FindShortMonthText, but it compares as many leading characters as the full month name
    ''' has. "Marchxyz" therefore matches "March". On a match sLongMonthName is set to the stored
    ''' spelling.
    ''' </summary>
    Private Function FindLongMonthText(ByVal sString As String, Optional ByVal sTemplate As String = "Mmmm") As Integer

        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim sMonthLongText As String = ""
        Dim compare As CompareMethod

        For i = 0 To sMonthText.Count - 1
            sMonthLongText = sMonthText(i)
            If CheckBox2.Checked Then
                'Use text comparison
                compare = CompareMethod.Text
            Else
                'Use binary comparison
                compare = CompareMethod.Binary
                ' A template other than these three forms leaves the name in its stored casing for
                ' the exact comparison.
                If sTemplate = "mmmm" Then
                    'lower case
                    sMonthLongText = StrConv(sMonthLongText, VbStrConv.Lowercase, 0)
                ElseIf sTemplate = "Mmmm" Then
                    sMonthLongText = StrConv(sMonthLongText, VbStrConv.ProperCase, 0)
                ElseIf sTemplate = "MMMM" Then
                    sMonthLongText = StrConv(sMonthLongText, VbStrConv.Uppercase, 0)
                End If
            End If
            If StrComp(Mid(sString, 1, Len(sMonthLongText)), sMonthLongText, compare) = 0 Then
                sLongMonthName = sMonthText(i)
                i = sMonthText.Count
                j = 0
            Else
                j = 1
            End If
        Next

        Return j

    End Function

    ''' <summary>
    ''' Day-name counterpart of FindShortMonthText: three-letter prefix match against sDayText,
    ''' setting sShortDayName and returning 0 on a match, 1 otherwise.
    ''' </summary>
    Private Function FindShortDayText(ByVal sString As String, Optional ByVal sTemplate As String = "Ddd") As Integer

        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim sDayShortText As String = ""
        Dim compare As CompareMethod

        For i = 0 To sDayText.Count - 1
            sDayShortText = Mid(sDayText(i), 1, 3)
            If CheckBox2.Checked Then
                'Use text comparison
                compare = CompareMethod.Text
            Else
                'Use binary comparison
                compare = CompareMethod.Binary
                If sTemplate = "ddd" Then
                    'lower case
                    sDayShortText = StrConv(sDayShortText, VbStrConv.Lowercase, 0)
                ElseIf sTemplate = "Ddd" Then
                    sDayShortText = StrConv(sDayShortText, VbStrConv.ProperCase, 0)
                ElseIf sTemplate = "DDD" Then
                    sDayShortText = StrConv(sDayShortText, VbStrConv.Uppercase, 0)
                End If
            End If
            If StrComp(Mid(sString, 1, 3), sDayShortText, compare) = 0 Then
                sShortDayName = Mid(sDayText(i), 1, 3)
                i = sDayText.Count
                j = 0
            Else
                j = 1
            End If
        Next

        Return j

    End Function

    ''' <summary>
    ''' Full-name day match by prefix of the name's length; sets sLongDayName from the stored list
    ''' on a match.
    ''' </summary>
    Private Function FindLongDayText(ByVal sString As String, Optional ByVal sTemplate As String = "Dddd") As Integer

        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim sDayLongText As String = ""
        Dim compare As CompareMethod

        For i = 0 To sDayText.Count - 1
            sDayLongText = sDayText(i)
            If CheckBox2.Checked Then
                'Use text comparison
                compare = CompareMethod.Text
            Else
                'Use binary comparison
                compare = CompareMethod.Binary
                If sTemplate = "dddd" Then
                    'lower case
                    sDayLongText = StrConv(sDayLongText, VbStrConv.Lowercase, 0)
                ElseIf sTemplate = "Dddd" Then
                    sDayLongText = StrConv(sDayLongText, VbStrConv.ProperCase, 0)
                ElseIf sTemplate = "DDDD" Then
                    sDayLongText = StrConv(sDayLongText, VbStrConv.Uppercase, 0)
                End If
            End If
            If StrComp(Mid(sString, 1, Len(sDayLongText)), sDayLongText, compare) = 0 Then
                sLongDayName = sDayText(i)
                i = sDayText.Count
                j = 0
            Else
                j = 1
            End If
        Next

        Return j

    End Function

    ''' <summary>
    ''' The four dependent check boxes can only be changed while CheckBox20 is ticked.
    ''' </summary>
    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged

        If CheckBox20.Checked Then
            CheckBox21.Enabled = True
            CheckBox22.Enabled = True
            CheckBox23.Enabled = True
            CheckBox30.Enabled = True
        Else
            CheckBox21.Enabled = False
            CheckBox22.Enabled = False
            CheckBox23.Enabled = False
            CheckBox30.Enabled = False
        End If

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

    End Sub

    Private Sub CheckBox10_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox10.EnabledChanged

        CheckTagTooltip()

    End Sub

    ''' <summary>
    ''' Tooltip for the fifth tab (index 4) adds a second line telling the user to enable tag saving
    ''' whenever CheckBox10 is disabled.
    ''' </summary>
    Private Sub CheckTagTooltip()

        If CheckBox10.Enabled Then
            ToolTip1.SetToolTip(TabControl1.TabPages(4), "Use this tab to work with MP3 tags")
        Else
            ToolTip1.SetToolTip(TabControl1.TabPages(4), "Use this tab to work with MP3 tags" & sCR & sLF & _
            "Enable Tag save in Settings")
        End If

    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged

        CheckRemoveText()

    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged

        CheckRemoveText()

    End Sub

    ''' <summary>
    ''' NumericUpDown3 chooses singular or plural wording. The sign of NumericUpDown4 chooses the
    ''' reference point: positive counts from the start, negative from the end. Zero clears Label17
    ''' and shows Label18 instead.
    ''' </summary>
    Private Sub CheckRemoveText()

        If NumericUpDown3.Value = 1 Then
            'single chararcter
            If NumericUpDown4.Value > 0 Then
                Label8.Text = "character starting at position"
                Label17.Text = "from start of filename"
                Label18.Visible = False
            ElseIf NumericUpDown4.Value = 0 Then
                Label8.Text = "character starting at position"
                Label17.Text = ""
                Label18.Visible = True
            Else
                Label8.Text = "character starting at position"
                Label17.Text = "from end of filename"
                Label18.Visible = False
            End If
        Else
            If NumericUpDown4.Value > 0 Then
                Label8.Text = "characters starting at position"
                Label17.Text = "from start of filename"
                Label18.Visible = False
            ElseIf NumericUpDown4.Value = 0 Then
                Label8.Text = "characters starting at position"
                Label17.Text = ""
                Label18.Visible = True
            Else
                Label8.Text = "characters starting at position"
                Label17.Text = "from end of filename"
                Label18.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' 0 and -1 are special values shown as "None" and "Auto" in Label16; any other count hides
    ''' that label. Label21 is singular only when the value is 1.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged

        If NumericUpDown2.Value = 0 Then
            Label16.Text = "None"
            Label16.Visible = True
            ToolTip1.SetToolTip(Label16, "No leading zeros inserted")
            ToolTip1.SetToolTip(NumericUpDown2, "No leading zeros inserted")
        ElseIf NumericUpDown2.Value = -1 Then
            Label16.Text = "Auto"
            Label16.Visible = True
            ToolTip1.SetToolTip(Label16, "Leading zeros match highest number")
            ToolTip1.SetToolTip(NumericUpDown2, "Leading zeros match highest number")
        Else
            Label16.Text = ""
            Label16.Visible = False
            ToolTip1.SetToolTip(Label16, "")
            ToolTip1.SetToolTip(NumericUpDown2, "Leading zeros for single digit number")
        End If
        If NumericUpDown2.Value = 1 Then
            'leading zero
            Label21.Text = "leading 0"
        Else
            Label21.Text = "leading 0s"
        End If

    End Sub

    ''' <summary>
    ''' Removes ID3 tags from the selected grid rows, or from every row when none is selected. A
    ''' confirmation is asked first only if Settings.CheckBox7 is ticked. A count of processed files
    ''' is reported if Settings.CheckBox1 is ticked.
    ''' </summary>
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click

        Dim oID3 As New ID3
        Dim bContinue As Boolean = True
        Dim nSelected As Integer
        Dim i As Integer
        Dim sFilename As String = ""
        Dim sMsg As String = ""

        nSelected = 0
        i = 0
        nSelected = DataGridView1.SelectedRows.Count
        If DataGridView1.Rows.Count > 0 Then
            If nSelected = 0 Then
                sMsg = "Do you wish to remove tags from all MP3 files in the list?"
            Else
                sMsg = "Do you wish to remove MP3 tags from the selected files?"
            End If
            If Settings.CheckBox7.Checked Then
                If MessageBox.Show(sMsg, "Remove MP3 tag", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
                    bContinue = False
                End If
            End If
            If bContinue Then
                ProgressBar1.Enabled = True
                ProgressBar1.Visible = True
                Me.Cursor = Cursors.WaitCursor
                For j As Integer = 0 To DataGridView1.Rows.Count - 1
                    ' Percent done after this row: with 3 rows, row 0 gives 33.3, stored as 33 in
                    ' the integer Value.
                    ProgressBar1.Value = 100 * (j + 1) / (DataGridView1.Rows.Count)
                    If nSelected = 0 Or DataGridView1.Rows(j).Selected Then
                        sFilename = DataGridView1.Rows(j).Cells(2).Value.ToString()
                        ' The full path is column 3 followed by column 2; the value from the line
                        ' above is replaced here.
                        sFilename = DataGridView1.Rows(j).Cells(3).Value.ToString() & DataGridView1.Rows(j).Cells(2).Value.ToString()
                        oID3.Filename = sFilename
                        oID3.RemoveId3()
                        i = i + 1
                    End If
                    ' Lets the form repaint and update the progress bar between files.
                    Application.DoEvents()
                Next
                PictureBox1.Visible = False
                Button19.Visible = False
                Button20.Visible = False
                Button38.Visible = False
                Label25.Visible = False
                ProgressBar1.Visible = False
                ProgressBar1.Enabled = False
                Me.Cursor = Cursors.Arrow
            End If

            If Settings.CheckBox1.Checked Then
                If MessageBox.Show("MP3 tags removed from " & i.ToString & " file(s)", "Remove MP3 tag", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then

                End If
            End If
        End If

    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click

        Settings.ShowDialog()

    End Sub

    Private Sub SaveOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveOptionsToolStripMenuItem.Click

        SaveOptions.ShowDialog()

    End Sub

    Private Sub PageOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageOptionsToolStripMenuItem.Click

        PageOptions()

    End Sub

    ''' <summary>
    ''' Height changes take priority over row moves. Growing has no upper stop here, while shrinking
    ''' halts the timer once nRowMinHeight is reached. Each tick resets the interval to 1000 divided
    ''' by Settings.NumericUpDown6, so a value of 10 gives one step every 100 ms.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If nHeightDirection > 0 Then
            'increasing row height
            nRowHeight = nRowHeight + 1
            ChangeRowHeight(nRowHeight)
        ElseIf nHeightDirection < 0 Then
            If nRowHeight > nRowMinHeight Then
                'decreasing row height
                nRowHeight = nRowHeight - 1
                ChangeRowHeight(nRowHeight)
            Else
                Timer1.Stop()
            End If
        ElseIf nMoveDirection > 0 Then
            'moving row down
            MoveRow(1)
        ElseIf nMoveDirection < 0 Then
            'moving row up
            MoveRow(-1)
        End If
        Timer1.Interval = (1000) / Settings.NumericUpDown6.Value

    End Sub

    ''' <summary>
    ''' Grows the row once immediately. When auto-repeat is on, the first tick waits NumericUpDown7
    ''' seconds, for example 0.5 gives 500 ms. After that tick, Timer1_Tick switches the interval to
    ''' the repeat rate.
    ''' </summary>
    Private Sub Button23_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseDown

        nRowHeight = nRowHeight + 1
        ChangeRowHeight(nRowHeight)
        If Settings.CheckBox56.Checked Then
            Timer1.Interval = 1000 * Settings.NumericUpDown7.Value
            nHeightDirection = 1
            Timer1.Start()
        End If

    End Sub

    ''' <summary>
    ''' Clearing the direction as well as stopping the timer means a later restart does not resume
    ''' growing by itself.
    ''' </summary>
    Private Sub Button23_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseUp

        Timer1.Stop()
        nHeightDirection = 0

    End Sub


End Class
