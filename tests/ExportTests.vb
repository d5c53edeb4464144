''' <summary>
''' Runs the list export end to end and checks the files it writes. Export answers the Save Options
''' dialog by clicking a format button, running an optional job and pressing OK. It then picks the
''' target file, clicks the print-to-file item and reads the file back as lines. The tests compare
''' those lines for plain text, CSV and HTML, check an MP3 length, and draw one print page onto a
''' bitmap to inspect the heading cell.
''' </summary>
Public Class ExportTests
    ''' <summary>
    ''' Chooses the format in Save Options, with the options set by the job if given, and saves
    ''' the list to the file.
    ''' </summary>
    Private Function Export(ByVal oForm As Form1, ByVal oFormat As Func(Of SaveOptions, RadioButton), ByVal sFile As String, Optional ByVal job As Action(Of SaveOptions) = Nothing) As String()
        ' The handler is registered before the menu click that opens the dialog, and the job runs
        ' after the format click, so it sees the options as that click left them.
        Dialogs.WhenModal(Sub(oDialog)
                              Dim oOptions As SaveOptions = DirectCast(oDialog, SaveOptions)
                              oFormat(oOptions).PerformClick()
                              If job IsNot Nothing Then job(oOptions)
                              oOptions.OK_Button.PerformClick()
                          End Sub)
        oForm.SaveOptionsToolStripMenuItem.PerformClick()
        ' The file is chosen before the print-to-file click, which is expected to write to it, so
        ' the lines returned are whatever that click produced.
        Dialogs.ChooseFile(sFile)
        oForm.PrintToFileToolStripMenuItem.PerformClick()
        Return File.ReadAllLines(sFile)
    End Function

    <Fact>
    Public Sub SaveToFileWritesTextCsvAndHtml()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt", "b.txt", "README")
                   Assert.Equal({"Plain Text File List", "", "  Filename", "a.txt", "b.txt", "README"}, Export(oForm, Function(o) o.RadioButton1, sFolder & "list.txt"))
                   ' Only the last line is checked: with CheckBox5 cleared, the list is still
                   ' expected to end with README.
                   Assert.Equal("README", Export(oForm, Function(o) o.RadioButton1, sFolder & "names.txt", Sub(o) o.CheckBox5.Checked = False).Last())
                   ' Each CSV row is path, base name and extension; README has no dot, so its
                   ' extension field is empty and its row ends with a comma.
                   Assert.Equal({"CSV File List", "", "Path,Filename,Ext", sFolder & ",a,txt", sFolder & ",b,txt", sFolder & ",README,"}, Export(oForm, Function(o) o.RadioButton2, sFolder & "list.csv"))
                   ' The HTML rows are numbered from 01 with two digits, and the Length cell is
                   ' left out of them although the heading row names it.
                   Assert.Equal({"<table>", "<tr><td>No</td><td>Filename</td><td>Length</td></tr>", "<tr><td>01</td><td>a</td></tr>", "<tr><td>02</td><td>b</td></tr>", "<tr><td>03</td><td>README</td></tr>", "</table>"}, Export(oForm, Function(o) o.RadioButton3, sFolder & "list.htm"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TextExportListsMp3Lengths()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' The 77 frames from Mp3.Audio last two seconds, so the length shown is
                   ' expected to read 00:02.
                   File.WriteAllBytes(sFolder & "song.mp3", Mp3.Audio(77))
                   Dim oForm As Form1 = Ui.StartForm1(sFolder & "song.mp3")
                   Dim sText() As String = Export(oForm, Function(o) o.RadioButton1, sFolder & "list.txt", Sub(o)
                                                                                                       o.CheckBox8.Checked = True
                                                                                                   End Sub)
                   Assert.Equal("song.mp3  00:02", sText.Last())
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintPageDrawsTheColumnHeadings()
        Ui.Run(Sub()
                   Dim oForm As Form1 = Ui.StartWithFiles(Ui.NewFolder(), "a.txt", "b c.txt", "c.txt")
                   Dim oPage As New Bitmap(850, 1100)
                   Dim oGraphics As Graphics = Graphics.FromImage(oPage)
                   oGraphics.Clear(Color.White)
                   ' BeginPrint is raised before PrintPage, in the same order as a real print job.
                   Dialogs.Raise(oForm.PrintDocument1, "BeginPrint", New Printing.PrintEventArgs())
                   Dim oArgs As New Printing.PrintPageEventArgs(oGraphics, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings())
                   Dialogs.Raise(oForm.PrintDocument1, "PrintPage", oArgs)
                   oGraphics.Flush()
                   ' The first heading cell starts at the left margin; its inside, 3 pixels in from
                   ' the border, holds the heading text and not only the grey fill.
                   Dim nWidth As Integer = oForm.DataGridView1.Columns(0).Width * 650 \ oForm.DataGridView1.Columns.Cast(Of DataGridViewColumn).Sum(Function(c) c.Width)
                   ' The scan starts at 103, three pixels inside the 100-pixel margin, and covers
                   ' the column width less three pixels on each side, over 14 rows of the heading.
                   Dim oInside As IEnumerable(Of Integer) = From x In Enumerable.Range(103, nWidth - 6) From y In Enumerable.Range(103, 14) Select oPage.GetPixel(x, y).ToArgb()
                   Assert.Contains(oInside, Function(n) n <> Color.LightGray.ToArgb())
                   ' Three rows fit on one page, so no further page may be requested.
                   Assert.False(oArgs.HasMorePages)
               End Sub)
    End Sub
End Class
