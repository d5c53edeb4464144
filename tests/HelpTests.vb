Imports WindowsApplication1.My

Public Class HelpTests
    <Fact>
    Public Sub SwitchingHelpToHtmlSetsTheMode()
        Ui.Run(Sub()
                   Ui.NewFolder()
                   Dim oForm As Form1 = Ui.StartForm1()
                   oForm.ManualToolStripMenuItem.PerformClick()
                   ' The Help form is read through its default instance, which the Visible check
                   ' confirms is the one the menu click showed.
                   Dim oHelp As WindowsApplication1.Help = MyProject.Forms.Help
                   Assert.True(oHelp.Visible)
                   ' Choosing HTML is expected to set Form1's flag and show the browser in place
                   ' of the tab control.
                   oHelp.RadioButton2.PerformClick()
                   Assert.True(oForm.bHtmlHelpMode)
                   Assert.True(oHelp.WebBrowser1.Visible)
                   Assert.False(oHelp.TabControl1.Visible)
                   oHelp.RadioButton1.PerformClick()
                   Assert.False(oForm.bHtmlHelpMode)
               End Sub)
    End Sub
End Class
