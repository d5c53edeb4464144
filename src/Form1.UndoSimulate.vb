' Fills a date mask from a file's date to build text for a file name, changes which controls and
' captions show when the user switches tabs, and steps back through recorded simulation snapshots.
' Button4 calls Undo_Simulate, which reads the shared nSimIndex, the per-step row counts in
' iSimulate and the snapshot arrays sSimulate, dSimulate1 and dSimulate2. It writes those values
' back into DataGridView1 columns 2, 4 and 5 and clears column 1. It also sets the enabled state
' of the simulate and undo controls.
Imports Microsoft.Win32
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the date by character position, so sFileDate must have a two-digit day, month and
    ''' four-digit year at positions 1, 4 and 7. Only the weekday comes from parsing with the en-GB
    ''' culture. For example, "05/03/2021 ..." with mask "dd-yyyy" becomes "05-2021". Mask text that
    ''' is not a token is returned unchanged.
    ''' </summary>
    Private Function FormatAppendDate(ByVal sFileDate As String, ByVal sDateMask As String) As String
        ' From a file modified date make an alternate date format to append to the file name.
        ' sFileDate - the date we're converting dd/MM/yyyy hh:mm:ss AM/PM format
        ' sDateMask - the date format we're trying to conver to q/qq - day of month  qqq/qqqq - day of week  x/xx/xxx/xxxx - month of year yy/yyyy - year

        Const DAY_OF_WEEK = "qqqq"
        Const DAY_OF_WEEK_ABBR = "qqq"
        Const MONTH_OF_YEAR_WORD = "xxxx"
        Const MONTH_OF_YEAR_ABBR = "xxx"
        Const MONTH_OF_YEAR_NUM = "xx"
        Const DAY_OF_MONTH_NUM = "q"
        Const DAY_OF_MONTH_NUM_2 = "qq"
        Const YEAR_NUM = "yyyy"
        Const YEAR_NUM_2 = "yy"

        Dim dDateFile As DateTime
        Dim sDateString As String = ""

        ' d and m become q and x before anything is inserted, so later day and month replacements
        ' can't hit the d or m inside an inserted name such as "monday".
        sDateMask = Replace(sDateMask, "d", "q")
        sDateMask = Replace(sDateMask, "D", "Q")
        sDateMask = Replace(sDateMask, "m", "x")
        sDateMask = Replace(sDateMask, "M", "X")

        ' A case-blind test finds the token, then a case-sensitive test picks the output case:
        ' "Qqqq" gives proper case, "QQQQ" gives upper case, otherwise lower case. The four-letter
        ' form is checked first so that qqq does not match inside qqqq.
        If InStr(sDateMask, DAY_OF_WEEK, CompareMethod.Text) > 0 Then
            dDateFile = DateTime.Parse(sFileDate, New Globalization.CultureInfo("en-GB"))
            sDateString = dDateFile.DayOfWeek.ToString().ToLower()
            If InStr(sDateMask, "Q" & Mid(DAY_OF_WEEK, 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.ProperCase)
                sDateMask = Replace(sDateMask, "Q" & Mid(DAY_OF_WEEK, 2), sDateString)
            ElseIf InStr(sDateMask, "Q" & Mid("QQQQ", 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.Uppercase)
                sDateMask = Replace(sDateMask, "QQQQ", sDateString)
            Else
                sDateMask = Replace(sDateMask, DAY_OF_WEEK, sDateString)
            End If
        ElseIf InStr(sDateMask, DAY_OF_WEEK_ABBR, CompareMethod.Text) > 0 Then
            dDateFile = DateTime.Parse(sFileDate, New Globalization.CultureInfo("en-GB"))
            ' Takes the first three letters of the English DayOfWeek name, so Wednesday gives
            ' "wed".
            sDateString = Mid(dDateFile.DayOfWeek.ToString(), 1, 3).ToLower()
            If InStr(sDateMask, "Q" & Mid(DAY_OF_WEEK_ABBR, 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.ProperCase)
                sDateMask = Replace(sDateMask, "Q" & Mid(DAY_OF_WEEK_ABBR, 2), sDateString)
            ElseIf InStr(sDateMask, "Q" & Mid("QQQ", 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.Uppercase)
                sDateMask = Replace(sDateMask, "QQQ", sDateString)
            Else
                sDateMask = Replace(sDateMask, DAY_OF_WEEK_ABBR, sDateString)
            End If
        End If
        ' qq is filled before q so that a two-letter token isn't replaced as two single ones.
        If InStr(sDateMask, DAY_OF_MONTH_NUM_2, CompareMethod.Text) > 0 Then
            sDateMask = Replace(sDateMask, DAY_OF_MONTH_NUM_2, Mid(sFileDate, 1, 2), 1, -1, CompareMethod.Text)
        End If
        If InStr(sDateMask, DAY_OF_MONTH_NUM, CompareMethod.Text) > 0 Then
            ' The single q drops a leading zero: day 05 gives 5, day 15 gives 15.
            If Mid(sFileDate, 1, 1) = "0" Then
                sDateMask = Replace(sDateMask, DAY_OF_MONTH_NUM, Mid(sFileDate, 2, 1), 1, -1, CompareMethod.Text)
            Else
                sDateMask = Replace(sDateMask, DAY_OF_MONTH_NUM, Mid(sFileDate, 1, 2), 1, -1, CompareMethod.Text)
            End If
        End If
        ' Characters 4 and 5 hold the month, so month 03 reads sMonthText(2). The same case rules
        ' apply as for the weekday, with X marking the case.
        If InStr(sDateMask, MONTH_OF_YEAR_WORD, CompareMethod.Text) > 0 Then
            sDateString = StrConv(sMonthText(CInt(Mid(sFileDate, 4, 2)) - 1), VbStrConv.Lowercase)
            If InStr(sDateMask, "X" & Mid(MONTH_OF_YEAR_WORD, 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.ProperCase)
                sDateMask = Replace(sDateMask, "X" & Mid(MONTH_OF_YEAR_WORD, 2), sDateString)
            ElseIf InStr(sDateMask, "X" & Mid("XXXX", 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.Uppercase)
                sDateMask = Replace(sDateMask, "XXXX", sDateString)
            Else
                sDateMask = Replace(sDateMask, MONTH_OF_YEAR_WORD, sDateString)
            End If
        ElseIf InStr(sDateMask, MONTH_OF_YEAR_ABBR, CompareMethod.Text) > 0 Then
            sDateString = StrConv(Mid(sMonthText(CInt(Mid(sFileDate, 4, 2)) - 1), 1, 3), VbStrConv.Lowercase)
            If InStr(sDateMask, "X" & Mid(MONTH_OF_YEAR_ABBR, 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.ProperCase)
                sDateMask = Replace(sDateMask, "X" & Mid(MONTH_OF_YEAR_ABBR, 2), sDateString)
            ElseIf InStr(sDateMask, "X" & Mid("XXX", 2), CompareMethod.Binary) > 0 Then
                sDateString = StrConv(sDateString, VbStrConv.Uppercase)
                sDateMask = Replace(sDateMask, "XXX", sDateString)
            Else
                sDateMask = Replace(sDateMask, MONTH_OF_YEAR_ABBR, sDateString)
            End If
        ElseIf InStr(sDateMask, MONTH_OF_YEAR_NUM, CompareMethod.Text) > 0 Then
            ' Only the first xx is replaced, in either case.
            sDateMask = Replace(sDateMask, MONTH_OF_YEAR_NUM, Mid(sFileDate, 4, 2), 1, 1, CompareMethod.Text)
        ElseIf InStr(sDateMask, "x", CompareMethod.Text) > 0 Then
            ' Like the single q, a single x drops a leading zero: month 03 gives 3.
            If Mid(sFileDate, 4, 1) = "0" Then
                sDateMask = Replace(sDateMask, "x", Mid(sFileDate, 5, 1), 1, -1, CompareMethod.Text)
            Else
                sDateMask = Replace(sDateMask, "x", Mid(sFileDate, 4, 2), 1, -1, CompareMethod.Text)
            End If
        End If
        ' yyyy is filled before yy, otherwise yy would match twice inside yyyy and give "2121" for
        ' 2021.
        If InStr(sDateMask, YEAR_NUM, CompareMethod.Text) > 0 Then
            sDateMask = Replace(sDateMask, YEAR_NUM, Mid(sFileDate, 7, 4), 1, -1, CompareMethod.Text)
        End If
        If InStr(sDateMask, YEAR_NUM_2, CompareMethod.Text) > 0 Then
            sDateMask = Replace(sDateMask, YEAR_NUM_2, Mid(sFileDate, 9, 2), 1, -1, CompareMethod.Text)
        End If

        Return sDateMask

    End Function

    ''' <summary>
    ''' Only tabs 0 and 1 show RadioButton6 to RadioButton8 and CheckBox2. Tab 4 hands the captions
    ''' to CheckRenameButton and CheckTagTooltip. Tab 5 relabels Button5 and resets both pickers to
    ''' now. The remaining tabs restore sDoButton.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        Select Case TabControl1.SelectedIndex
            Case 0
                RadioButton6.Visible = True
                RadioButton7.Visible = True
                RadioButton8.Visible = True
                CheckBox2.Visible = True
                ' CheckBox4 takes precedence over CheckBox1. CheckBox5 is shown only in the
                ' CheckBox4 branch, hidden in plain find and replace mode, and left as it was in
                ' the CheckBox1 branch.
                If CheckBox4.Checked = True Then
                    Label1.Text = "Search Pattern"
                    Label2.Text = "Replace Pattern"
                    CheckBox5.Visible = True
                    Button33.Visible = False
                    Button34.Visible = False
                ElseIf CheckBox1.Checked = True Then
                    Label1.Text = "Old Template"
                    Label2.Text = "New Template"
                    Button33.Visible = False
                    Button34.Visible = False
                Else
                    Label1.Text = "Find Text"
                    Label2.Text = "Replace Text"
                    Button33.Visible = True
                    Button34.Visible = True
                    CheckBox5.Visible = False
                End If
                Button5.Text = sDoButton
                PerformRenameToolStripMenuItem.Text = "Perform Rename"
            Case 1
                RadioButton6.Visible = True
                RadioButton7.Visible = True
                RadioButton8.Visible = True
                CheckBox2.Visible = True
                Button5.Text = sDoButton
                PerformRenameToolStripMenuItem.Text = "Perform Rename"
            Case 2
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                CheckBox2.Visible = False
                Button5.Text = sDoButton
                PerformRenameToolStripMenuItem.Text = "Perform Rename"
            Case 3
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                CheckBox2.Visible = False
                Button5.Text = sDoButton
                PerformRenameToolStripMenuItem.Text = "Perform Rename"
            Case 4
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                CheckBox2.Visible = False
                Call CheckRenameButton()
                Call CheckTagTooltip()
            Case 5
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                CheckBox2.Visible = False
                Button5.Text = "Save Attributes"
                PerformRenameToolStripMenuItem.Text = "Save Attributes"
                DateTimePicker1.Value = Now
                DateTimePicker2.Value = Now
            Case 6
                RadioButton6.Visible = False
                RadioButton7.Visible = False
                RadioButton8.Visible = False
                CheckBox2.Visible = False
                Button5.Text = sDoButton
                PerformRenameToolStripMenuItem.Text = "Perform Rename"
        End Select
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' At nSimIndex 0 this passes -1, which restores nothing and only refreshes the button
        ' states.
        Call Undo_Simulate(nSimIndex - 1)
    End Sub

    ''' <summary>
    ''' Makes nIndex the current step and restores its snapshot. For example, with nSimIndex 3,
    ''' Button4 passes 2: the rows recorded for step 2 get columns 2, 4 and 5 back, and Label6 shows
    ''' 2. Always returns 0.
    ''' </summary>
    Private Function Undo_Simulate(ByVal nIndex As Integer)
        Dim nSimMax As Integer
        Dim nSimCount As Integer
        If nIndex >= 0 Then
            nSimIndex = nIndex
            ' ReDim Preserve can only change the last bound of a two-dimensional array, so nMax
            ' must equal sSimulate's existing first bound.
            ReDim Preserve sSimulate(nMax, DataGridView1.Rows.Count)
            ' Keeps iSimulate indices up to nSimIndex + 1 and drops any counts stored beyond that.
            ReDim Preserve iSimulate(nSimIndex + 1)
            ' The step's row count is the one its snapshot recorded.
            nSimMax = iSimulate(nSimIndex)
            ' The clamp keeps Rows(nSimCount) within the grid's current rows.
            If nSimMax > DataGridView1.Rows.Count Then
                nSimMax = DataGridView1.Rows.Count
            End If
            For nSimCount = 0 To nSimMax - 1
                ' An empty stored name leaves the cell as it is instead of blanking it.
                If sSimulate(nSimIndex, nSimCount) <> "" Then
                    DataGridView1.Rows(nSimCount).Cells(2).Value = sSimulate(nSimIndex, nSimCount)
                End If
                If dSimulate1(nSimIndex, nSimCount).ToString <> "" Then
                    DataGridView1.Rows(nSimCount).Cells(4).Value = dSimulate1(nSimIndex, nSimCount).ToShortDateString & " " & dSimulate1(nSimIndex, nSimCount).ToShortTimeString
                End If
                If dSimulate2(nSimIndex, nSimCount).ToString <> "" Then
                    DataGridView1.Rows(nSimCount).Cells(5).Value = dSimulate2(nSimIndex, nSimCount).ToShortDateString & " " & dSimulate2(nSimIndex, nSimCount).ToShortTimeString
                End If
                ' Column 1 is cleared on each restored row, as ClearAllStars does for every row.
                DataGridView1.Rows(nSimCount).Cells(1).Value = ""
            Next
        End If
        Button3.Enabled = True
        SimulateToolStripMenuItem.Enabled = True
        ' Step 0 has nothing earlier to go back to, so the undo controls are disabled. Nothing
        ' here enables them again.
        If nSimIndex = 0 Then  ' Enable/Disable undo simulate bar
            Button4.Enabled = False
            Button26.Enabled = False
            UndoSimulateToolStripMenuItem.Enabled = False
            Label6.Text = ""
        Else
            Label6.Text = nSimIndex.ToString
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Gives the same control state as reaching step 0, but leaves nSimIndex and the grid
    ''' untouched.
    ''' </summary>
    Private Sub Reset_Simulate()    ' Disable Undo Simulate
        Button3.Enabled = True
        SimulateToolStripMenuItem.Enabled = True
        Button4.Enabled = False
        Button26.Enabled = False
        UndoSimulateToolStripMenuItem.Enabled = False
        Label6.Text = ""
    End Sub
    Private Sub ClearAllStars()
        For n = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(n).Cells(1).Value = ""
        Next
    End Sub

    ''' <summary>
    ''' Always calls Perform_Rename, even when tab 5 has relabelled the button "Save Attributes".
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
            Call Perform_Rename()
    End Sub

End Class
