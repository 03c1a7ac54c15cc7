Public Class Dialog1

    ' Shown by Form1 while First_Run is set; confirming it once turns it off.
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        My.Settings.First_Run = False
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
