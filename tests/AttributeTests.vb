''' <summary>
''' Checks that saving on the attributes tab changes the files on disk, read back with
''' File.GetLastWriteTime and File.GetAttributes after Button5 is clicked. In the first test only
''' the selected grid rows are expected to change, and every row once the selection is cleared. In
''' the second, the save is expected to write the date shown by the Button3 preview, not a picker
''' value changed after that preview.
''' </summary>
Public Class AttributeTests
    <Fact>
    Public Sub SaveAttributesChangesTheSelectedFilesOrAll()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt", "b.txt", "c.txt")
                   Dim dOld As DateTime = File.GetLastWriteTime(sFolder & "c.txt")
                   oForm.TabControl1.SelectedIndex = 5
                   oForm.CheckBox17.Checked = True
                   oForm.DateTimePicker1.Value = New DateTime(2021, 1, 2, 15, 4, 0)
                   ' The picker's text is expected to begin with the time 15:04:00, which shows
                   ' the value set above reached the control.
                   Assert.StartsWith("15:04:00", oForm.DateTimePicker1.Text)
                   oForm.CheckBox20.Checked = True
                   oForm.CheckBox21.Checked = True
                   oForm.CheckBox29.Checked = True
                   oForm.DataGridView1.Rows(0).Selected = True
                   oForm.DataGridView1.Rows(1).Selected = True
                   oForm.Button5.PerformClick()
                   For Each sName As String In {"a.txt", "b.txt"}
                       Assert.Equal(New DateTime(2021, 1, 2, 15, 4, 0), File.GetLastWriteTime(sFolder & sName))
                       Assert.True(File.GetAttributes(sFolder & sName).HasFlag(FileAttributes.ReadOnly))
                   Next
                   ' c.txt was not selected, so its write time must still equal the value read
                   ' before any change, and it must not be read-only.
                   Assert.Equal(dOld, File.GetLastWriteTime(sFolder & "c.txt"))
                   Assert.False(File.GetAttributes(sFolder & "c.txt").HasFlag(FileAttributes.ReadOnly))

                   ' With no rows selected, the same click is expected to act on every row, so
                   ' c.txt now gets the new time too.
                   oForm.DataGridView1.ClearSelection()
                   oForm.Button5.PerformClick()
                   Assert.Equal(New DateTime(2021, 1, 2, 15, 4, 0), File.GetLastWriteTime(sFolder & "c.txt"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAttributesWritesThePreviewedDates()
        Ui.Run(Sub()
                   Dim sFolder As String = Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartWithFiles(sFolder, "a.txt")
                   oForm.TabControl1.SelectedIndex = 5
                   oForm.CheckBox17.Checked = True
                   oForm.CheckBox18.Checked = True
                   oForm.DateTimePicker1.Value = New DateTime(2022, 3, 4, 10, 20, 0)
                   oForm.DateTimePicker2.Value = New DateTime(2020, 6, 7, 8, 9, 0)
                   oForm.Button3.PerformClick()
                   ' Changing the picker after the preview must not count: the save is expected to
                   ' write the previewed 2022 time, not 1 January 2023.
                   oForm.DateTimePicker1.Value = New DateTime(2023, 1, 1)
                   oForm.Button5.PerformClick()
                   Assert.Equal(New DateTime(2022, 3, 4, 10, 20, 0), File.GetLastWriteTime(sFolder & "a.txt"))
                   ' Cell 4 is expected to hold the second picker's date, 7 June 2020, written day
                   ' first.
                   Assert.StartsWith("07/06/2020", CStr(oForm.DataGridView1.Rows(0).Cells(4).Value))
               End Sub)
    End Sub
End Class
