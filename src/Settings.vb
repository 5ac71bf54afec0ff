''' <summary>
''' Edits the user settings: loading fills the four text boxes and the check box from My.Settings,
''' and OK writes them back and saves them.
''' </summary>
Public Class Settings

    Private Sub Settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The four boxes map in order to library path, media path, on-media folder and save path.
        TextBox1.Text = My.Settings.LibraryPath
        TextBox2.Text = My.Settings.MediaPath
        TextBox3.Text = My.Settings.OnMediaLoc
        TextBox4.Text = My.Settings.SavePath
        CheckBox1.Checked = My.Settings.showwarn
    End Sub

    ' Cancel closes the dialog without storing anything.
    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        My.Settings.LibraryPath = TextBox1.Text
        My.Settings.MediaPath = TextBox2.Text
        My.Settings.OnMediaLoc = TextBox3.Text
        My.Settings.SavePath = TextBox4.Text
        My.Settings.showwarn = CheckBox1.Checked
        My.Settings.Save()
    End Sub

End Class
