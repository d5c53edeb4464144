Public Class Help

    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioButton2.Checked = Form1.bHtmlHelpMode
        WebBrowser1.DocumentText = sManualPage()
    End Sub

    ''' <summary>
    ''' The HTML manual is built from the text pages, so both modes show the same manual.
    ''' </summary>
    Private Function sManualPage() As String
        Dim sContents As String = ""
        Dim sBody As String = ""
        For Each oPage As TabPage In TabControl1.TabPages
            sContents &= "<li><a href=""#" & oPage.Name & """>" & oPage.Text & "</a></li>"
            sBody &= "<h2 id=""" & oPage.Name & """>" & oPage.Text & "</h2><p>" & oPage.Controls(0).Text & "</p>"
        Next
        Return "<html><head><title>" & Me.Text & "</title></head><body><ul>" & sContents & "</ul>" & sBody & "</body></html>"
    End Function

    ''' <summary>
    ''' The mode is kept in Form1.bHtmlHelpMode, which WriteIni saves as HelpMode.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Form1.bHtmlHelpMode = RadioButton2.Checked
        Button2.Visible = RadioButton2.Checked
        WebBrowser1.Visible = RadioButton2.Checked
        TabControl1.Visible = Not RadioButton2.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        WebBrowser1.GoBack()
    End Sub
End Class
