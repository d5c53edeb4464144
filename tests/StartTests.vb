''' <summary>
''' Starts Form1 once with no arguments, expecting an empty grid. It then starts Form1 with two file
''' paths on the command line, expecting one row per file, the name in cell 2 and the
''' backslash-ended folder in cell 3.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormLoadsWithTheFilesGiven()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Assert.Equal(0, Ui.StartForm1().DataGridView1.Rows.Count)
               End Sub)
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   ' The space in "b c.txt" checks that the name arrives as one argument and one
                   ' row.
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt", "b c.txt")
                   Assert.Equal("TabPage1", oForm.TabControl1.SelectedTab.Name)
                   Assert.Equal(2, oForm.DataGridView1.Rows.Count)
                   Assert.Equal("b c.txt", oForm.DataGridView1.Rows(1).Cells(2).Value)
                   Assert.Equal(sFolder, oForm.DataGridView1.Rows(1).Cells(3).Value)
               End Sub)
    End Sub
End Class
