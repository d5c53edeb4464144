''' <summary>
''' When this form closes, disables Button42 on the default Form1 instance.
''' </summary>
Public Class List

    Private Sub List_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Form1.Button42.Enabled = False
    End Sub
End Class
