''' <summary>
''' A form that moves ROM archives, ROM images and save files between a library folder, a save
''' folder on the computer and a folder on removable media. Selecting a tree node lists the files of
''' one extension from one folder into ListBox1 and relabels Button1. Button1_Click then acts on the
''' selected names, chosen by the same node, and rebuilds full paths from the settings. ListFiles
''' remembers the listed folder and pattern so the double-click handler can enumerate them again.
''' Each copy or move is passed to LogWindow.Add, and the menu items open the other forms.
''' </summary>
Public Class Main

    ' The folder and file pattern that ListBox1 shows.
    Private listedFolder As String = My.Settings.LibraryPath
    ''' <summary>
    ''' The default matches the library view. ListFiles writes both fields, and
    ''' ListBox1_DoubleClicked reads them, so list indices and enumeration order stay aligned.
    ''' </summary>
    Private listedExten As String = "*.zip"

    ''' <summary>
    ''' Shows the configured paths in the status bar and fills ComboBox1 with drive roots to choose
    ''' the media from. The install menu item starts disabled and nothing here enables it.
    ''' </summary>
    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ToolStripStatusLabel1.Text = "Library Path: " & My.Settings.LibraryPath
        ToolStripStatusLabel2.Text = "Media Path: " & IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc)
        ComboBox1.Items.AddRange(IO.Directory.GetLogicalDrives)
        InstallCardOSToolStripMenuItem.Enabled = False
    End Sub
    '/*********************************************************************************************
    '/*                                                                                         
    '/*  listFiles                                                                                                            
    '/*    This is the function that populates the listbox with the contents of the directory
    '/*    It contains the information needed to populate the files box
    Private Sub ListFiles(ByVal folderPath As String, ByVal exten As String)

        ' Clearing first means the list only ever shows the folder that was just requested. A
        ' missing folder makes GetFiles throw after the list has already been cleared.
        ListBox1.Items.Clear()
        listedFolder = folderPath
        listedExten = exten

        ' The wildcard pattern, such as "*.sav", filters only the top level. The order returned
        ' here becomes the list order that the double-click handler relies on.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
            folderPath, FileIO.SearchOption.SearchTopLevelOnly, exten)

            ' InStrRev gives the 1-based position of the last separator, or 0 if there is none.
            ' For "D:\lib\a.zip" it returns 7, and Mid from 8 leaves "a.zip".
            Dim location As Long

            ' Search for beginning of actual name of file
            location = InStrRev(foundFile, IO.Path.DirectorySeparatorChar)

            ' Remove path name except for actual name
            foundFile = Mid(foundFile, location + 1)

            ' Populate listbox with files
            ListBox1.Items.Add(foundFile)
        Next foundFile

    End Sub

    ''' <summary>
    ''' Recovers the full path of the selected entry by counting through the same enumeration up to
    ''' SelectedIndex. With no selection the index is -1, so nothing matches and no message appears.
    ''' </summary>
    Private Sub ListBox1_DoubleClicked( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles ListBox1.DoubleClick

        Dim selectedIndex As Integer = ListBox1.SelectedIndex
        Dim i As Integer = 0

        ' Display both the index and value of the selected item.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
                   listedFolder, FileIO.SearchOption.SearchTopLevelOnly, listedExten)
            Dim location As Long
            Dim filePath As String

            ' Search for beginning of actual name of file
            location = InStrRev(foundFile, IO.Path.DirectorySeparatorChar)
            filePath = foundFile
            ' Remove path name except for actual name
            foundFile = Mid(foundFile, location + 1)

            ' The index is matched against a fresh enumeration of the folder that the list shows.
            If i = selectedIndex Then

                ' Shows the bare name followed by the string form of the file's FileInfo.
                MessageBox.Show(foundFile & "    " & My.Computer.FileSystem.GetFileInfo(filePath).ToString)

            End If

            ' The counter advances for every file and the loop never exits early, so the whole
            ' folder is always walked.
            i = i + 1
        Next foundFile
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Button1_Click has no branch for this node, so the button is disabled while it is
        ' selected.
        If TreeView1.SelectedNode.Name Is "Node8" Then 'Media for ROMs
            ListFiles(IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc), "*.nds")
            Button1.Text = "Backup ROMs"
            Button1.Enabled = False
            ' The showwarn setting decides whether this reminder appears each time the node is
            ' selected.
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
            ListFiles(IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc), "*.sav")
            Button1.Text = "Backup Saves"
            Button1.Enabled = True
        End If
        If TreeView1.SelectedNode.Name Is "Node4" Then 'Computer for saves
            ListFiles(My.Settings.SavePath, "*.sav")
            Button1.Text = "Send Saves"
            Button1.Enabled = True
        End If
        TreeView1.Focus()
    End Sub

    ''' <summary>
    ''' Only names are taken from the list; each branch rebuilds paths from the settings. The list
    ''' must therefore still show the current node's folder. Copies pass True, so existing files at
    ''' the destination are overwritten.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If TreeView1.SelectedNode.Name Is "Node2" Then 'Copy saves to PC
            For Each saveSel As String In ListBox1.SelectedItems
                My.Computer.FileSystem.CopyFile(IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc, saveSel), IO.Path.Combine(My.Settings.SavePath, saveSel), True)
                LogWindow.Add(IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc, saveSel), IO.Path.Combine(My.Settings.SavePath, saveSel))
            Next
            MessageBox.Show("Your selected saves have been backed up to the computer!")
        End If
        If TreeView1.SelectedNode.Name Is "Node6" Then 'Extract, trim and copy rom
            For Each romSel As String In ListBox1.SelectedItems
                ' The archive is first copied to a fixed file named "rom" in the working folder,
                ' so only one archive is handled at a time.
                My.Computer.FileSystem.CopyFile(IO.Path.Combine(My.Settings.LibraryPath, romSel), ".\rom", True)
                LogWindow.Add(IO.Path.Combine(My.Settings.LibraryPath, romSel), ".\rom")
                ' "e" extracts the archive's files into the working folder without their stored
                ' paths. Each external step is waited on, so extraction ends before trimming
                ' starts and trimming ends before the move.
                Process.Start(".\7za.exe", "e rom").WaitForExit()
                ' The ROM is assumed to be named after its archive: "game.zip" becomes "game.nds".
                ' The trimmer then receives -f"game.nds".
                romSel = IO.Path.ChangeExtension(romSel, ".nds")
                Process.Start(".\tinytrimmercli.exe", "-f""" & romSel & """").WaitForExit()
                ' Only the ROM just extracted and trimmed is moved to the card.
                For Each ndsfile In My.Computer.FileSystem.GetFiles( _
                    ".\", FileIO.SearchOption.SearchTopLevelOnly, romSel)
                    Dim fileinfo As New System.IO.FileInfo(ndsfile)
                    ' AllDialogs shows the shell's progress and overwrite prompts for the move
                    ' onto the media.
                    My.Computer.FileSystem.MoveFile(ndsfile, IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc, fileinfo.Name), FileIO.UIOption.AllDialogs)
                    LogWindow.Add(ndsfile, IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc, fileinfo.Name))
                Next
                For Each romfile In My.Computer.FileSystem.GetFiles( _
                    ".\", FileIO.SearchOption.SearchTopLevelOnly, "rom")
                    ' Deletes the temporary archive copy permanently, bypassing the Recycle Bin.
                    My.Computer.FileSystem.DeleteFile(romfile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                Next

            Next
            MessageBox.Show("The selected games have been sent to your device!")
        End If
        If TreeView1.SelectedNode.Name = "Node4" Then 'Copy saves to media
            For Each saveSel As String In ListBox1.SelectedItems
                My.Computer.FileSystem.CopyFile(IO.Path.Combine(My.Settings.SavePath, saveSel), IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc, saveSel), True)
                LogWindow.Add(IO.Path.Combine(My.Settings.SavePath, saveSel), IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc, saveSel))
            Next
            MessageBox.Show("The selected saves have been sent to your device!")
        End If
    End Sub


    ''' <summary>
    ''' Only the setting and the status label change here; the file list is rebuilt only when a tree
    ''' node is selected next.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The stored MediaPath is the chosen drive root, such as "E:\"; the card's folder is OnMediaLoc in it.
        My.Settings.MediaPath = ComboBox1.SelectedItem.ToString
        ToolStripStatusLabel2.Text = "Media Path: " & IO.Path.Combine(My.Settings.MediaPath, My.Settings.OnMediaLoc)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' About and Settings open modally, blocking this form. The log, format and install forms
        ' below open modelessly.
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
