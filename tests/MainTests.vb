Public Class MainTests
    Inherits Card

    Private ReadOnly Window As New Main

    Public Sub New()
        Window.Show()
    End Sub

    <Fact>
    Public Sub StartShowsPathsAndDrives()
        Assert.Equal("Brisanix's NDS Rom Manager", Window.Text)
        Assert.Equal("Library Path: " & Library, Window.ToolStripStatusLabel1.Text)
        Assert.StartsWith("Media Path: " & Media, Window.ToolStripStatusLabel2.Text)
        Assert.Equal(IO.Directory.GetLogicalDrives(), Window.ComboBox1.Items.Cast(Of String))
        Assert.False(Window.InstallCardOSToolStripMenuItem.Enabled)
    End Sub
End Class
