''' <summary>
''' A dialog whose OK and Cancel buttons each set DialogResult and bValid before closing, so the
''' caller can check either one afterwards.
''' </summary>
Public Class Dialog1
    Public bValid As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        bValid = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        bValid = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Activated is raised whenever the window regains focus, so the cursor goes back to TextBox1
    ''' each time the user returns to the dialog.
    ''' </summary>
    Private Sub Dialog1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TextBox1.Focus()
    End Sub
End Class
