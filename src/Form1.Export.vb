' Exports the grid's rows to a plain text, CSV or HTML file, with the format, optional fields and
' title all read from the SaveOptions form. When no rows are selected every row is written;
' otherwise only the selected ones are. Each row's column 2 value is split at its last dot into
' name and extension. For MP3 rows a shared ID3 reader opens the file built from column 3 plus
' that name, and DurationToString turns its length into minutes and seconds. The rest sets up the
' grid's header look and resets the width and page counters at the start of each print job.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub PrintToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToFileToolStripMenuItem.Click


        Dim oStreamWriter As StreamWriter
        Dim nRowsCount As Integer
        Dim sSpaces As String = ""
        Dim nMaxColWidth As Integer
        Dim nId3Length As Integer
        Dim i As Integer 'Loop variable
        Dim Rows As Integer
        Dim sPath As String
        nMaxColWidth = 1 'Set starting col width
        ' Counts the selected rows once, before the dialog opens. Each format loop treats zero as
        ' "export all rows" and any other count as "export only selected rows".
        Rows = DataGridView1.SelectedRows.Count
        Dim sPathCell As String = ""

        Dim sFilename As String = ""
        Dim sPrefix As String = ""
        Dim sExtension As String = ""
        Dim nDot As Integer

        ' Only the CSV branch uses this delimiter. It goes between fields and is never written
        ' after the last field of a line.
        Dim sString As String = My.Forms.SaveOptions.TextBox2.Text 'The delimeter selected

        Dim sPrefixWords() As String
        Dim sId3Length As String = ""
        ' One ID3 reader serves every row. Its Filename is set again before each GetId3 call, so
        ' no value carries over between rows.
        Dim oID3 As New ID3

        SaveFileDialog1.Title = My.Resources.Print_Title
        ' The same radio buttons later choose the writer branch, so the dialog's filter matches
        ' the format that will be written.
        If My.Forms.SaveOptions.RadioButton3.Checked = True Then 'HTML selected
            SaveFileDialog1.Filter = My.Resources.Print_Filter_html
        ElseIf My.Forms.SaveOptions.RadioButton2.Checked = True Then 'CSct Selected
            SaveFileDialog1.Filter = My.Resources.Print_Filter_csv
        ElseIf My.Forms.SaveOptions.RadioButton1.Checked = True Then 'Txt selcted
            SaveFileDialog1.Filter = My.Resources.Print_Filter_text
        Else 'No selection made on the options form
            SaveFileDialog1.Filter = My.Resources.Print_Filter_all
        End If
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Width of the counter column, taken as the digit count of the row total or the length
            ' of column 0's header, whichever is larger. For example, 120 rows give 3, but a
            ' 5-letter header raises it to 5.
            nRowsCount = Len(DataGridView1.Rows.Count.ToString)

            If nRowsCount < Len(DataGridView1.Columns.Item(0).HeaderText.ToString) Then
                nRowsCount = Len(DataGridView1.Columns.Item(0).HeaderText.ToString)
            End If

            ' The StreamWriter creates or overwrites the file before any format is checked. If no
            ' format is chosen, the file is simply closed with nothing written.
            oStreamWriter = New StreamWriter(SaveFileDialog1.FileName)
            If My.Forms.SaveOptions.RadioButton1.Checked = True Then 'Text - All work needs to be processed here


                ' The title is followed by a blank line, so it stands apart from the header row or
                ' the data.
                If My.Forms.SaveOptions.CheckBox1.Checked = True Then 'Titlecheck
                    oStreamWriter.WriteLine(My.Forms.SaveOptions.TextBox1.Text)
                    oStreamWriter.WriteLine("")
                End If

                If My.Forms.SaveOptions.CheckBox2.Checked = True Then 'Header row check
                    sSpaces = ""
                    If My.Forms.SaveOptions.CheckBox3.Checked = True Then
                        ' RSet right-aligns the header to nRowsCount. Because nRowsCount is at
                        ' least the header's length, this only pads and never cuts the header.
                        sSpaces = sSpaces & RSet(DataGridView1.Columns.Item(0).HeaderText.ToString, nRowsCount)
                    End If
                    If My.Forms.SaveOptions.CheckBox4.Checked = True Then
                        sSpaces = sSpaces & "  " & DataGridView1.Columns.Item(3).HeaderText.ToString()
                    End If

                    sSpaces = sSpaces & "  " & DataGridView1.Columns.Item(2).HeaderText.ToString()

                    If My.Forms.SaveOptions.CheckBox8.Checked = True Then
                        sSpaces = sSpaces & "  Length"
                    End If
                    oStreamWriter.WriteLine(sSpaces)
                End If
                For i = 0 To DataGridView1.Rows.Count - 1

                    ' Rows = 0 means nothing is selected, so every row passes. Otherwise only rows
                    ' marked Selected are written.
                    If Rows = 0 Or DataGridView1.Rows.Item(i).Selected = True Then
                        sSpaces = ""
                        If My.Forms.SaveOptions.CheckBox3.Checked = True Then

                            'eg (nRow counter numbers) So if the counter exceeds 9, 0s
                            'need to be added before the value
                            If My.Forms.SaveOptions.CheckBox10.Checked = True Then
                                ' Zero-pads the counter to nRowsCount digits. With a width of 3, a
                                ' counter of "7" becomes "007".
                                sSpaces = sSpaces & StrDup(nRowsCount - Len(DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString), "0") & DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString & "  "
                            Else
                                ' Without zero padding, the counter is right-aligned with spaces
                                ' to the same width, so the text columns line up.
                                sSpaces = sSpaces & RSet(DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString, nRowsCount) & "  "
                            End If
                        End If
                        If My.Forms.SaveOptions.CheckBox4.Checked = True Then
                            ' The path is followed directly by the name with no gap. This is the
                            ' same joining used to build the ID3 file name below.
                            sPathCell = DataGridView1.Rows.Item(i).Cells.Item(3).Value.ToString
                            sSpaces = sSpaces & sPathCell

                        End If

                        sFilename = DataGridView1.Rows.Item(i).Cells.Item(2).Value.ToString()
                        nDot = InStrRev(sFilename, ".")
                        If nDot = 0 Then nDot = Len(sFilename) + 1 ' a name without a dot is whole, with no extension
                        ' With no dot, as in "readme", nDot becomes 7. The extension Mid then
                        ' starts past the end and gives "", and the prefix keeps the whole name.
                        sExtension = Mid(sFilename, nDot + 1)
                        ' Text output writes either the full name or the name without its
                        ' extension. Unlike CSV and HTML, it ignores the separate-extension and
                        ' number-stripping options.
                        If My.Forms.SaveOptions.CheckBox5.Checked = True Then
                            sSpaces = sSpaces & sFilename

                        Else

                            ' The name is split at its last dot, so "01 Song.live.mp3" gives
                            ' prefix "01 Song.live" and extension "mp3".
                            sPrefix = Mid(sFilename, 1, nDot - 1)

                            sSpaces = sSpaces & sPrefix


                        End If
                        ' Only rows whose extension is "mp3" in any letter case get a length.
                        ' Other rows end without that field, even when the header includes
                        ' "Length".
                        If My.Forms.SaveOptions.CheckBox8.Checked = True And StrConv(sExtension, VbStrConv.Lowercase) = "mp3" Then
                            oID3.Filename = DataGridView1.Rows.Item(i).Cells.Item(3).Value.ToString & sFilename
                            oID3.GetId3()

                            ' A length of zero or less comes back from DurationToString as "Not
                            ' available", not as a time.
                            nId3Length = CInt(oID3.GetLength)
                            sId3Length = DurationToString(nId3Length)
                            sSpaces = sSpaces & "  " & sId3Length

                        End If


                        oStreamWriter.WriteLine(sSpaces)
                    End If

                Next

            ElseIf My.Forms.SaveOptions.RadioButton2.Checked = True Then 'csv  - All work needs to be processed here

                If My.Forms.SaveOptions.CheckBox1.Checked = True Then 'Titlecheck
                    oStreamWriter.WriteLine(My.Forms.SaveOptions.TextBox1.Text)
                    oStreamWriter.WriteLine("")
                End If

                If My.Forms.SaveOptions.CheckBox2.Checked = True Then 'Header row check
                    sSpaces = ""
                    If My.Forms.SaveOptions.CheckBox3.Checked = True Then
                        sSpaces = sSpaces & DataGridView1.Columns.Item(0).HeaderText.ToString & sString
                    End If
                    If My.Forms.SaveOptions.CheckBox4.Checked = True Then
                        sSpaces = sSpaces & DataGridView1.Columns.Item(3).HeaderText.ToString() & sString
                    End If
                    ' The name header is written unconditionally, so every CSV header has at least
                    ' this field.
                    sSpaces = sSpaces & DataGridView1.Columns.Item(2).HeaderText.ToString() 'Not needed as column is always shown
                    ' "Ext" is added only when both boxes are checked, matching the rows that put
                    ' the extension in its own field.
                    If My.Forms.SaveOptions.CheckBox5.Checked = True And My.Forms.SaveOptions.CheckBox6.Checked = True Then
                        sSpaces = sSpaces & sString & "Ext"
                    End If
                    If My.Forms.SaveOptions.CheckBox8.Checked = True Then
                        sSpaces = sSpaces & sString & "Length"
                    End If
                    oStreamWriter.WriteLine(sSpaces)
                End If
                For i = 0 To DataGridView1.Rows.Count - 1

                    If Rows = 0 Or DataGridView1.Rows.Item(i).Selected = True Then
                        sSpaces = ""
                        If My.Forms.SaveOptions.CheckBox3.Checked = True Then
                            If My.Forms.SaveOptions.CheckBox10.Checked = True Then
                                sSpaces = sSpaces & StrDup(nRowsCount - Len(DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString), "0") & DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString & sString
                            Else
                                sSpaces = sSpaces & DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString & sString
                            End If

                        End If
                        If My.Forms.SaveOptions.CheckBox4.Checked = True Then
                            sSpaces = sSpaces & DataGridView1.Rows.Item(i).Cells.Item(3).Value.ToString & sString
                        End If

                        sFilename = DataGridView1.Rows.Item(i).Cells.Item(2).Value.ToString
                        nDot = InStrRev(sFilename, ".")
                        If nDot = 0 Then nDot = Len(sFilename) + 1 ' a name without a dot is whole, with no extension
                        sExtension = Mid(sFilename, nDot + 1)
                        ' sFilename now holds the name without its extension. The ID3 path below
                        ' adds "." and the extension back, which always matches the real name
                        ' because that branch only runs when an mp3 extension, and so a dot, was
                        ' found.
                        sFilename = Mid(sFilename, 1, nDot - 1)
                        sPrefix = sFilename

                        sPath = DataGridView1.Rows.Item(i).Cells.Item(3).Value

                        If My.Forms.SaveOptions.CheckBox9.Checked = True Then

                            ' Strips a leading positive number used as a track number. "01 Song"
                            ' splits into "01" and "Song", "01" is numeric and greater than 0, so
                            ' Mid from position 3 plus LTrim leaves "Song". "0 Song" is kept as it
                            ' is.
                            sPrefixWords = Split(sPrefix, " ")
                            If IsNumeric(sPrefixWords(0)) AndAlso CInt(sPrefixWords(0)) > 0 Then
                                sPrefix = LTrim(Mid(sPrefix, Len(sPrefixWords(0)) + 1))
                            End If

                        End If

                        If My.Forms.SaveOptions.CheckBox5.Checked = True Then
                            ' Checked puts the extension in its own field. Unchecked rejoins it
                            ' with a dot only when it is non-empty, so "readme" is not written as
                            ' "readme.".
                            If My.Forms.SaveOptions.CheckBox6.Checked = True Then
                                sSpaces = sSpaces & sPrefix & sString & sExtension
                            Else
                                sSpaces = sSpaces & sPrefix & If(sExtension = "", "", "." & sExtension)
                            End If

                        Else
                            sSpaces = sSpaces & sPrefix
                        End If

                        If My.Forms.SaveOptions.CheckBox8.Checked = True And StrConv(sExtension, VbStrConv.Lowercase) = "mp3" Then
                            ' Builds the path from sFilename rather than sPrefix, so number
                            ' stripping changes only what is written, not which file is read.
                            oID3.Filename = sPath & sFilename & "." & sExtension
                            oID3.GetId3()
                            nId3Length = CInt(oID3.GetLength)
                            sId3Length = DurationToString(nId3Length)

                            sSpaces = sSpaces & sString & sId3Length
                        End If


                        oStreamWriter.WriteLine(sSpaces)
                    End If

                Next

            ElseIf My.Forms.SaveOptions.RadioButton3.Checked = True Then 'Html


                ' When CheckBox7 is checked, only the optional heading and the table are written,
                ' without the html, head and body wrapper.
                If My.Forms.SaveOptions.CheckBox7.Checked = False Then
                    ' TextBox1 becomes the page title even when the visible h2 title is turned
                    ' off.
                    oStreamWriter.WriteLine("<html><head><title>" & My.Forms.SaveOptions.TextBox1.Text & "</title></head>" & vbCrLf & "<body>")
                End If

                If My.Forms.SaveOptions.CheckBox1.Checked = True Then 'Titlecheck
                    oStreamWriter.WriteLine("<h2>" & My.Forms.SaveOptions.TextBox1.Text & "</h2>")
                End If
                oStreamWriter.WriteLine("<table>")
                If My.Forms.SaveOptions.CheckBox2.Checked = True Then 'Header row check
                    sSpaces = "<tr>"
                    If My.Forms.SaveOptions.CheckBox3.Checked = True Then
                        sSpaces = sSpaces & "<td>" & DataGridView1.Columns.Item(0).HeaderText.ToString & "</td>"
                    End If
                    If My.Forms.SaveOptions.CheckBox4.Checked = True Then
                        sSpaces = sSpaces & "<td>" & DataGridView1.Columns.Item(3).HeaderText.ToString() & "</td>"
                    End If
                    sSpaces = sSpaces & "<td>" & DataGridView1.Columns.Item(2).HeaderText.ToString() & "</td>" 'Not needed as column is always shown

                    If My.Forms.SaveOptions.CheckBox5.Checked = True And My.Forms.SaveOptions.CheckBox6.Checked = True Then
                        sSpaces = sSpaces & "<td>Ext</td>"
                    End If
                    If My.Forms.SaveOptions.CheckBox8.Checked = True Then
                        sSpaces = sSpaces & "<td>Length</td>"
                    End If
                    sSpaces = sSpaces & "</tr>"
                    oStreamWriter.WriteLine(sSpaces)
                End If
                For i = 0 To DataGridView1.Rows.Count - 1

                    If Rows = 0 Or DataGridView1.Rows.Item(i).Selected = True Then
                        sSpaces = "<tr>"
                        If My.Forms.SaveOptions.CheckBox3.Checked = True Then
                            If My.Forms.SaveOptions.CheckBox10.Checked = True Then
                                ' Applies the same zero padding as the text and CSV formats,
                                ' inside a table cell.
                                sSpaces = sSpaces & "<td>" & StrDup(nRowsCount - Len(DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString), "0") & DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString & "</td>"
                            Else
                                sSpaces = sSpaces & "<td>" & DataGridView1.Rows.Item(i).Cells.Item(0).Value.ToString & "</td>"
                            End If

                        End If
                        If My.Forms.SaveOptions.CheckBox4.Checked = True Then
                            sSpaces = sSpaces & "<td>" & DataGridView1.Rows.Item(i).Cells.Item(3).Value.ToString & "</td>"
                        End If


                        sFilename = DataGridView1.Rows.Item(i).Cells.Item(2).Value.ToString
                        nDot = InStrRev(sFilename, ".")
                        If nDot = 0 Then nDot = Len(sFilename) + 1 ' a name without a dot is whole, with no extension
                        sExtension = Mid(sFilename, nDot + 1)
                        sFilename = Mid(sFilename, 1, nDot - 1)
                        sPrefix = sFilename

                        sPath = DataGridView1.Rows.Item(i).Cells.Item(3).Value

                        If My.Forms.SaveOptions.CheckBox9.Checked = True Then

                            sPrefixWords = Split(sPrefix, " ")
                            If IsNumeric(sPrefixWords(0)) AndAlso CInt(sPrefixWords(0)) > 0 Then
                                sPrefix = LTrim(Mid(sPrefix, Len(sPrefixWords(0)) + 1))
                            End If

                        End If

                        If My.Forms.SaveOptions.CheckBox5.Checked = True Then
                            If My.Forms.SaveOptions.CheckBox6.Checked = True Then
                                ' The extension gets its own cell, lining up with the "Ext" header
                                ' cell.
                                sSpaces = sSpaces & "<td>" & sPrefix & "</td><td>" & sExtension & "</td>"
                            Else
                                sSpaces = sSpaces & "<td>" & sPrefix & If(sExtension = "", "", "." & sExtension) & "</td>"
                            End If

                        Else
                            sSpaces = sSpaces & "<td>" & sPrefix & "</td>"
                        End If
                        ' Non-MP3 rows get no length cell, so they have one cell fewer than a
                        ' header that includes "Length".
                        If My.Forms.SaveOptions.CheckBox8.Checked = True And StrConv(sExtension, VbStrConv.Lowercase) = "mp3" Then
                            oID3.Filename = sPath & sFilename & "." & sExtension

                            oID3.GetId3()
                            nId3Length = CInt(oID3.GetLength)
                            sId3Length = DurationToString(nId3Length)
                            sSpaces = sSpaces & "<td>" & sId3Length & "</td>"
                        End If

                        sSpaces = sSpaces & "</tr>"

                        oStreamWriter.WriteLine(sSpaces)
                    End If

                Next


                oStreamWriter.WriteLine("</table>")
                ' Closes the wrapper under the same condition that opened it, so the tags always
                ' pair up.
                If My.Forms.SaveOptions.CheckBox7.Checked = False Then
                    oStreamWriter.WriteLine("</body></html>")

                End If

            Else
                MessageBox.Show(sNoDefaultTypeMessage, sSaveProblemCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' Closing flushes any buffered text to the file. It is reached for every chosen file,
            ' including the case where no format was selected.
            oStreamWriter.Close()
        End If
    End Sub
    ''' <summary>
    ''' Converts a length in seconds to minutes:seconds, with seconds always two digits and minutes
    ''' at least two. 245 gives 5 seconds, so "05", and Int(245 / 60) = 4, giving "4:05" and then
    ''' "04:05".
    ''' </summary>
    Private Function DurationToString(ByVal nLength As Integer) As String

        Dim sOutput As String = ""
        If nLength > 0 Then

            sOutput = Int(nLength Mod 60).ToString
            If Len(sOutput) = 1 Then
                sOutput = "0" & sOutput
            End If
            ' The "/" here is floating division, and Int floors it. Minutes are not capped at 59,
            ' so 3725 gives "62:05".
            sOutput = Int(nLength / 60).ToString & ":" & sOutput

            ' A length of 4 means the minutes have a single digit, so a leading zero is added.
            ' Longer results are left as they are.
            If Len(sOutput) = 4 Then
                sOutput = "0" & sOutput
            End If

        Else
            sOutput = "Not available"
        End If

        Return sOutput

    End Function


    ''' <summary>
    ''' nColumnCount must be set first and fit in an Integer. The export reads columns 0, 2 and 3,
    ''' so at least four columns are needed.
    ''' </summary>
    Private Sub InitializeDataGridView()
        DataGridView1.ColumnCount = CInt(nColumnCount)
        DataGridView1.ColumnHeadersVisible = True
        DataGridView1.RowHeadersVisible = True
        Dim columnHeaderStyle As New DataGridViewCellStyle
        columnHeaderStyle.BackColor = Color.White
        ' The bold Verdana style is applied to all column headers at once through the default
        ' header style.
        columnHeaderStyle.Font = New Font("Verdana", 10, FontStyle.Bold)
        DataGridView1.ColumnHeadersDefaultCellStyle = columnHeaderStyle
    End Sub

    Private nHeight As Int16
    Private oColumnLefts As ArrayList

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        'Create the components that will be used to generate output 
        'in Printpage event depending on column type in Datagridview 
        oStringFormat = New StringFormat()
        ' Cell text is drawn left-aligned, centred vertically and trimmed with an ellipsis when it
        ' does not fit.
        oStringFormat.Alignment = StringAlignment.Near
        oStringFormat.LineAlignment = StringAlignment.Center
        oStringFormat.Trimming = StringTrimming.EllipsisCharacter

        ' The combo box format keeps text on one line and ends it with an ellipsis instead of
        ' wrapping.
        oStringFormatComboBox = New StringFormat()
        oStringFormatComboBox.LineAlignment = StringAlignment.Center
        oStringFormatComboBox.FormatFlags = StringFormatFlags.NoWrap
        oStringFormatComboBox.Trimming = StringTrimming.EllipsisCharacter

        oButton = New Button()
        oCheckbox = New CheckBox()

        oComboBox = New ComboBox()

        ' Sums every column width as a Short. Columns of 50, 200, 300 and 100 give 650.
        nTotalWidth = 0
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns
            nTotalWidth = CShort(nTotalWidth + oColumn.Width)
        Next
        ' These counters are set back at the start of every print job, so values left by an
        ' earlier job do not carry over.
        nPageNo = 1
        NewPage = True
        nRowPos = 0
    End Sub

End Class
