Public Class SaveOptions

    ''' <summary>
    ''' The format's row in Form1's presets: 0 text, 1 CSV, 2 HTML, as RadioButton1 to 3.
    ''' </summary>
    Private Function nFormat() As Integer
        If RadioButton2.Checked Then Return 1
        If RadioButton3.Checked Then Return 2
        Return 0
    End Function

    Private Function oCheckBoxes() As CheckBox()
        Return New CheckBox() {CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10}
    End Function

    ''' <summary>
    ''' Click, unlike CheckedChanged, comes only from the user, so ReadIni setting the format does
    ''' not overwrite the options it has just read.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        Dim k As Integer = nFormat()
        Dim i As Integer = 0
        For Each oCheckBox As CheckBox In oCheckBoxes()
            oCheckBox.Checked = Form1.bCheckBox(k, i)
            i += 1
        Next
        TextBox1.Text = Form1.sTitle(k)
        TextBox2.Text = Form1.sDelim(k)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim k As Integer = nFormat()
        Dim i As Integer = 0
        For Each oCheckBox As CheckBox In oCheckBoxes()
            Form1.bCheckBox(k, i) = oCheckBox.Checked
            i += 1
        Next
        Form1.bRadioButton(k, 0) = RadioButton1.Checked
        Form1.bRadioButton(k, 1) = RadioButton2.Checked
        Form1.bRadioButton(k, 2) = RadioButton3.Checked
        Form1.sTitle(k) = TextBox1.Text
        Form1.sDelim(k) = TextBox2.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
