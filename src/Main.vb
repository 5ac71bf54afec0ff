Public Class Main

    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ToolStripStatusLabel1.Text = "Library Path: " & My.Settings.LibraryPath
        ToolStripStatusLabel2.Text = "Media Path: " & My.Settings.MediaPath & My.Settings.OnMediaLoc
        ComboBox1.Items.AddRange(IO.Directory.GetLogicalDrives)
        InstallCardOSToolStripMenuItem.Enabled = False
    End Sub
    '/*********************************************************************************************
    '/*                                                                                         
    '/*  listFiles                                                                                                            
    '/*    This is the function that populates the listbox with the contents of the directory
    '/*    It contains the information needed to populate the files box
    Private Sub ListFiles(ByVal folderPath As String, ByVal exten As String)

        ' Cleared first so that switching nodes never mixes two listings.
        ListBox1.Items.Clear()

        For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
            folderPath, FileIO.SearchOption.SearchTopLevelOnly, exten)

            Dim i As Integer = 0
            Dim location As Long

            ' Search for beginning of actual name of file
            location = InStrRev(foundFile, "\")

            ' Remove path name except for actual name
            foundFile = Mid(foundFile, location + 1)

            ' Populate listbox with files
            ListBox1.Items.Add(foundFile)
            Dim foundFiles(9999) As String
            foundFiles(i) = foundFile
            i = i + 1
        Next foundFile

    End Sub

    Private Sub ListBox1_DoubleClicked( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles ListBox1.DoubleClick

        ' SelectedIndex is -1 when nothing is selected, so no index matches and no message is
        ' shown.
        Dim selectedFile As Integer = ListBox1.SelectedIndex
        Dim i As Integer = 0

        ' Display both the index and value of the selected item.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
                   My.Settings.LibraryPath, FileIO.SearchOption.SearchTopLevelOnly, "*.zip")
            Dim location As Long
            Dim stringName As String

            ' Search for beginning of actual name of file
            location = InStrRev(foundFile, "\")
            stringName = foundFile
            ' Remove path name except for actual name
            foundFile = Mid(foundFile, location + 1)

            Dim foundFiles(9999) As String
            foundFiles(i) = foundFile

            Dim selectedName As String = My.Settings.LibraryPath
            ' The index is matched against a fresh enumeration of the library zips, so it names
            ' the right file only when the list shows that same enumeration in the same order.
            If i = selectedFile Then

                Dim temp As String
                temp = My.Computer.FileSystem.GetFileInfo(stringName).ToString

                MessageBox.Show(foundFiles(i) & "    " & temp)

            End If

            i = i + 1
        Next foundFile
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If TreeView1.SelectedNode.Name Is "Node8" Then 'Media for ROMs
            ListFiles(My.Settings.MediaPath, "*.nds")
            Button1.Text = "Backup ROMs"
            ' ROMs on the card are listed for viewing only, so sending is turned off here.
            Button1.Enabled = False
            If My.Settings.showwarn Then
                MessageBox.Show("These are the ROMs you have on your media, you should not overwrite the ones you have on your computer for the sake of organization!")
            End If
        End If

        If TreeView1.SelectedNode.Name Is "Node6" Then 'Library
            ListFiles(My.Settings.LibraryPath, "*.zip")
            Button1.Text = "Send ROM"
            Button1.Enabled = True
        End If
        If TreeView1.SelectedNode.Name Is "Node2" Then 'Media for saves
            ListFiles(My.Settings.MediaPath, "*.sav")
            Button1.Text = "Backup Saves"
            Button1.Enabled = True
        End If
        If TreeView1.SelectedNode.Name Is "Node4" Then 'Computer for saves
            ListFiles(My.Settings.SavePath, "*.sav")
            Button1.Text = "Send Saves"
            Button1.Enabled = True
        End If
        ' Returns focus to the tree after a warning box may have taken it.
        TreeView1.Focus()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If TreeView1.SelectedNode.Name Is "Node2" Then 'Copy saves to PC
            For Each saveSel As String In ListBox1.SelectedItems
                ' List items are bare file names, so SavePath must end with a path separator for
                ' the names to join into a valid path.
                My.Computer.FileSystem.CopyFile(My.Settings.MediaPath & My.Settings.OnMediaLoc & saveSel, My.Settings.SavePath & saveSel, True)
            Next
            MessageBox.Show("Your selected saves have been backed up to the computer!")
        End If
        If TreeView1.SelectedNode.Name Is "Node6" Then 'Extract, trim and copy rom
            For Each romSel As String In ListBox1.SelectedItems
                ' Each archive is copied to the same ".\rom" file with overwrite on, so archives
                ' are handled one at a time, and each step waits for the tool before the next one
                ' reads its output.
                My.Computer.FileSystem.CopyFile(My.Settings.LibraryPath & "\" & romSel, ".\rom", True)
                ' The 7-Zip "e" command extracts without folder structure, so the extracted files
                ' land directly in the working directory.
                Process.Start(".\7za.exe", "e rom").WaitForExit()
                romSel.Split("."c)
                romSel = romSel & ".nds"
                Process.Start(".\tinytrimmercli.exe", "-f" & romSel).WaitForExit()
                ' Every .nds file under the working directory, including subfolders, is moved to
                ' the card, not only the one just extracted.
                For Each ndsfile In My.Computer.FileSystem.GetFiles( _
                    ".\", FileIO.SearchOption.SearchAllSubDirectories, "*.nds")
                    Dim fileinfo As New System.IO.FileInfo(ndsfile)
                    My.Computer.FileSystem.MoveFile(ndsfile, My.Settings.MediaPath & My.Settings.OnMediaLoc & fileinfo.Name, FileIO.UIOption.AllDialogs)
                Next
                ' Removes the temporary "rom" copy so the next archive starts from a fresh copy.
                For Each nursefile In My.Computer.FileSystem.GetFiles( _
                    ".\", FileIO.SearchOption.SearchTopLevelOnly, "rom")
                    My.Computer.FileSystem.DeleteFile(nursefile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                Next

            Next
            MessageBox.Show("The selected games have been sent to your device!")
        End If
        If TreeView1.SelectedNode.Name = "Node4" Then 'Copy saves to media
            For Each saveSel As String In ListBox1.SelectedItems
                My.Computer.FileSystem.CopyFile(My.Settings.SavePath & saveSel, My.Settings.MediaPath & My.Settings.OnMediaLoc & saveSel, True)
            Next
            MessageBox.Show("The selected saves have been sent to your device!")
        End If
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The stored MediaPath is the chosen drive root, such as "E:\", followed by OnMediaLoc.
        My.Settings.MediaPath = ComboBox1.SelectedItem.ToString & My.Settings.OnMediaLoc
        ToolStripStatusLabel2.Text = "Media Path: " & My.Settings.MediaPath
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Settings.ShowDialog()
    End Sub

    Private Sub ShowLogWindowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowLogWindowToolStripMenuItem.Click
        LogWindow.Show()
    End Sub

    Private Sub FormatSDCardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormatSDCardToolStripMenuItem.Click
        FormatCard.Show()
    End Sub

    Private Sub InstallCardOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstallCardOSToolStripMenuItem.Click
        InstallOS.Show()
    End Sub

End Class
