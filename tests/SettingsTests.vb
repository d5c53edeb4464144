Imports WindowsApplication1.My

Public Class SettingsTests
    ''' <summary>
    ''' Adds a substitute through Dialog1, answered with the given button.
    ''' </summary>
    Private Sub AddSubstitute(ByVal oSettings As Settings, ByVal sButton As String)
        Dialogs.WhenModal(Sub(oDialog)
                              Dim oAdd As Dialog1 = DirectCast(oDialog, Dialog1)
                              oAdd.TextBox1.Text = "zz"
                              oAdd.TextBox2.Text = "y"
                              Dialogs.ClickButton(oAdd, sButton)
                          End Sub)
        oSettings.Button20.PerformClick()
    End Sub

    <Fact>
    Public Sub Dialog1OkAddsAndCancelDoesNot()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   Dialogs.WhenModal(Sub(oDialog)
                                         Dim oSettings As Settings = DirectCast(oDialog, Settings)
                                         oSettings.TabControl1.SelectedTab = oSettings.TabPage13
                                         Dim nCount As Integer = oSettings.ListBox5.Items.Count
                                         AddSubstitute(oSettings, "Cancel")
                                         Assert.False(MyProject.Forms.Dialog1.bValid)
                                         Assert.Equal(nCount, oSettings.ListBox5.Items.Count)
                                         AddSubstitute(oSettings, "OK")
                                         Assert.True(MyProject.Forms.Dialog1.bValid)
                                         Assert.Equal(nCount + 1, oSettings.ListBox5.Items.Count)
                                         oSettings.Cancel_Button.PerformClick()
                                     End Sub)
                   oForm.SettingsToolStripMenuItem.PerformClick()
               End Sub)
    End Sub
End Class
