Public Class ExportTests
    Private Function Export(ByVal oForm As Form1, ByVal oFormat As Func(Of SaveOptions, RadioButton), ByVal sFile As String) As String()
        Dialogs.WhenModal(Sub(oDialog)
                              Dim oOptions As SaveOptions = DirectCast(oDialog, SaveOptions)
                              oFormat(oOptions).PerformClick()
                              oOptions.OK_Button.PerformClick()
                          End Sub)
        oForm.SaveOptionsToolStripMenuItem.PerformClick()
        Dialogs.ChooseFile(sFile)
        oForm.PrintToFileToolStripMenuItem.PerformClick()
        Return File.ReadAllLines(sFile)
    End Function

    <Fact>
    Public Sub SaveToFileWritesTextCsvAndHtml()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   For Each sName As String In {"a.txt", "b.txt", "c.txt"}
                       File.WriteAllText(sFolder & sName, "")
                   Next
                   Dim oForm As Form1 = Ui.StartForm1(sFolder & "a.txt", sFolder & "b.txt", sFolder & "c.txt")
                   Assert.Equal({"Plain Text File List", "", "  Filename", "a.txt", "b.txt", "c.txt"}, Export(oForm, Function(o) o.RadioButton1, sFolder & "list.txt"))
                   Dim sCsv() As String = Export(oForm, Function(o) o.RadioButton2, sFolder & "list.csv")
                   Assert.Equal({"CSV File List", "", sFolder & ",a,txt", sFolder & ",b,txt", sFolder & ",c,txt"}, sCsv.Take(2).Concat(sCsv.Skip(3)))
                   Assert.Equal({"<table>", "<tr><td>No</td><td>Filename</td><td>Length</td></tr>", "<tr><td>01</td><td>a</td></tr>", "<tr><td>02</td><td>b</td></tr>", "<tr><td>03</td><td>c</td></tr>", "</table>"}, Export(oForm, Function(o) o.RadioButton3, sFolder & "list.htm"))
               End Sub)
    End Sub
End Class
