''' <summary>
''' Drives the main window through its tree, list, button and menus, then checks the files in the
''' library, card and save folders Card made and the text of each message box answered meanwhile.
''' xUnit builds a fresh instance per test, so each test gets its own folders and its own shown
''' Main. Dialogs are answered from a timer, so a modal box never stalls a test.
''' </summary>
Public Class MainTests
    Inherits Card

    ''' <summary>
    ''' VB runs this initializer after Card's constructor, so My.Settings already name the test
    ''' folders when the window is built.
    ''' </summary>
    Private ReadOnly Window As New Main

    Public Sub New()
        Window.Show()
    End Sub

    ''' <summary>
    ''' Each file holds its own name as text, so a later read shows which file ended up where.
    ''' </summary>
    Private Shared Sub Put(folder As String, ParamArray names As String())
        For Each name In names
            File.WriteAllText(Path.Combine(folder, name), name)
        Next
    End Sub

    ' Selects the tree node (Node6 Library > Computer, Node8 Library > Media, Node4 Saves > Computer,
    ' Node2 Saves > Media) and returns the texts of the message boxes that it opened.
    Private Function Choose(node As String) As List(Of String)
        ' Find searches every level by key; with no match the empty array makes index 0 throw.
        Return Boxes(Sub() Window.TreeView1.SelectedNode = Window.TreeView1.Nodes.Find(node, True)(0))
    End Function

    Private Sub SelectItems(ParamArray names As String())
        For Each name In names
            ' An unknown name gives IndexOf -1, which SetSelected rejects, so a typo fails here
            ' rather than later.
            Window.ListBox1.SetSelected(Window.ListBox1.Items.IndexOf(name), True)
        Next
    End Sub

    Private Function Listed() As String()
        Return Window.ListBox1.Items.Cast(Of String).OrderBy(Function(name) name).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsPathsAndDrives()
        Assert.Equal("Brisanix's NDS Rom Manager", Window.Text)
        Assert.Equal("Library Path: " & Library, Window.ToolStripStatusLabel1.Text)
        Assert.Equal("Media Path: " & Games, Window.ToolStripStatusLabel2.Text)
        Assert.Equal(IO.Directory.GetLogicalDrives(), Window.ComboBox1.Items.Cast(Of String))
        Assert.False(Window.InstallCardOSToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub EachListShowsItsFilesAndTheCardRomsWarnWhileShowwarnIsOn()
        Put(Library, "a.zip", "b.zip", "a.nds")
        Put(Games, "c.nds", "c.sav")
        Put(Saves, "d.sav", "d.zip")
        ' The library list keeps only .zip files, so a.nds is left out, and no box opens.
        Assert.Empty(Choose("Node6"))
        Assert.Equal({"a.zip", "b.zip"}, Listed())
        Assert.Equal("Send ROM", Window.Button1.Text)
        ' With showwarn on, showing the card's ROMs opens exactly one box, and the button is
        ' disabled there.
        Assert.Single(Choose("Node8"))
        Assert.Equal({"c.nds"}, Listed())
        Assert.Equal("Backup ROMs", Window.Button1.Text)
        Assert.False(Window.Button1.Enabled)
        Assert.Empty(Choose("Node4"))
        Assert.Equal({"d.sav"}, Listed())
        Assert.Equal("Send Saves", Window.Button1.Text)
        Assert.Empty(Choose("Node2"))
        Assert.Equal({"c.sav"}, Listed())
        Assert.Equal("Backup Saves", Window.Button1.Text)
        My.Settings.showwarn = False
        Assert.Empty(Choose("Node8"))
    End Sub

    <Fact>
    Public Sub SendRomMovesEachExtractedRomTrimmedToTheCard()
        Dim work = AppDomain.CurrentDomain.BaseDirectory
        Environment.CurrentDirectory = work
        Directory.CreateDirectory(Path.Combine(work, "decoy"))
        ' A stray .nds in the working directory checks that only ROMs from the selected zips reach
        ' the card.
        Put(Path.Combine(work, "decoy"), "Old.nds")
        For Each game In {"Game One", "Two"}
            ' A ROM of 1024 bytes whose header says 512 are used.
            Dim rom(1023) As Byte
            ' Writes 512 as four bytes at offset 0x80, so each sent ROM is expected to be cut from
            ' 1024 to 512 bytes.
            BitConverter.GetBytes(512).CopyTo(rom, &H80)
            File.WriteAllBytes(Path.Combine(Root, game & ".nds"), rom)
            Using zip = ZipFile.Open(Path.Combine(Library, game & ".zip"), ZipArchiveMode.Create)
                zip.CreateEntryFromFile(Path.Combine(Root, game & ".nds"), game & ".nds")
            End Using
        Next
        Choose("Node6")
        SelectItems("Game One.zip", "Two.zip")
        Assert.Equal({"The selected games have been sent to your device!"}, Boxes(AddressOf Window.Button1.PerformClick))
        Assert.Equal(512, New FileInfo(Path.Combine(Games, "Game One.nds")).Length)
        Assert.Equal(512, New FileInfo(Path.Combine(Games, "Two.nds")).Length)
        Assert.True(File.Exists(Path.Combine(work, "decoy", "Old.nds")))
        ' Nothing named rom may be left behind in the working directory once sending ends.
        Assert.False(File.Exists(Path.Combine(work, "rom")))
        Directory.Delete(Path.Combine(work, "decoy"), True)
    End Sub

    <Fact>
    Public Sub SendSavesAndBackupSavesCopyTheSelectedSaves()
        Put(Saves, "a.sav", "b.sav", "c.sav")
        Put(Games, "d.sav", "e.sav")
        Choose("Node4")
        SelectItems("a.sav", "b.sav")
        Assert.Equal({"The selected saves have been sent to your device!"}, Boxes(AddressOf Window.Button1.PerformClick))
        ' Only a.sav and b.sav join the card's own saves; c.sav, not selected, stays off it.
        Assert.Equal({"a.sav", "b.sav", "d.sav", "e.sav"}, Directory.GetFiles(Games).Select(AddressOf Path.GetFileName).OrderBy(Function(name) name))
        Choose("Node2")
        SelectItems("e.sav")
        Assert.Equal({"Your selected saves have been backed up to the computer!"}, Boxes(AddressOf Window.Button1.PerformClick))
        ' Content equal to the name shows the file that arrived is the card's e.sav.
        Assert.Equal("e.sav", File.ReadAllText(Path.Combine(Saves, "e.sav")))
        Assert.False(File.Exists(Path.Combine(Saves, "d.sav")))
    End Sub

    <Fact>
    Public Sub DoubleClickNamesTheSelectedFileOfTheListShown()
        Put(Library, "a.zip")
        Put(Saves, "a.sav", "b.sav")
        Choose("Node4")
        ' OnDoubleClick is protected, so reflection calls it to raise DoubleClick as a real
        ' double-click would.
        Dim doubleClick = Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window.ListBox1, {EventArgs.Empty})
        Assert.Empty(Boxes(doubleClick))
        SelectItems("b.sav")
        ' The box reads the file name, four spaces, then its full path inside the folder of the
        ' list shown.
        Assert.Equal({"b.sav    " & Path.Combine(Saves, "b.sav")}, Boxes(doubleClick))
    End Sub

    <Fact>
    Public Sub SettingsOkStoresWhatWasTypedAndCancelDoesNot()
        Dim chosen = Path.Combine(Root, "chosen")
        Directory.CreateDirectory(chosen)
        Put(chosen, "x.zip")
        ' Cancel goes first, so its checks see Card's values untouched; OK then stores the same
        ' edits.
        For Each button In {"Cancel_Button", "OK_Button"}
            WhileModal(AddressOf Window.SettingsToolStripMenuItem.PerformClick,
                Sub(dialog)
                    Dim settings = DirectCast(dialog, Settings)
                    settings.TextBox1.Text = chosen
                    settings.CheckBox1.Checked = False
                    DirectCast(settings.Controls(button), Button).PerformClick()
                End Sub)
            Assert.Equal(button = "OK_Button", My.Settings.LibraryPath = chosen)
            ' Card set showwarn True; unticked in the dialog, it turns False only after OK.
            Assert.NotEqual(button = "OK_Button", My.Settings.showwarn)
        Next
        Choose("Node6")
        Assert.Equal({"x.zip"}, Listed())
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersionAndOkClosesIt()
        Dim shown As About = Nothing, texts As String() = Nothing
        WhileModal(AddressOf Window.AboutToolStripMenuItem.PerformClick,
            Sub(dialog)
                shown = DirectCast(dialog, About)
                texts = {shown.Label1.Text, shown.Label2.Text}
                shown.OKButton.PerformClick()
            End Sub)
        Assert.Equal({"Brisanix's NDS Rom Manager", "Version " & GetType(Main).Assembly.GetName().Version.ToString}, texts)
        ' OK hides the dialog; the reference kept inside the answer lets the test look afterwards.
        Assert.False(shown.Visible)
    End Sub

    <Fact>
    Public Sub LogHoldsALineForEachSaveSent()
        Put(Saves, "a.sav", "b.sav")
        Choose("Node4")
        SelectItems("a.sav", "b.sav")
        Boxes(AddressOf Window.Button1.PerformClick)
        Window.ShowLogWindowToolStripMenuItem.PerformClick()
        ' The lines are read from the default LogWindow instance, the one sending must have
        ' written to.
        Dim lines = My.Forms.LogWindow.TextBox1.Lines
        Assert.Contains(Path.Combine(Saves, "a.sav") & " -> " & Path.Combine(Games, "a.sav"), lines)
        Assert.Contains(Path.Combine(Saves, "b.sav") & " -> " & Path.Combine(Games, "b.sav"), lines)
    End Sub

    <Fact>
    Public Sub FormatEmptiesAStandInCardOnYesOnly()
        Put(Media, ".sdcard", "a.nds")
        Window.FormatSDCardToolStripMenuItem.PerformClick()
        My.Forms.FormatCard.ComboBox1.Text = Media
        Assert.Single(Boxes(AddressOf My.Forms.FormatCard.Button1.PerformClick, "No"))
        Assert.Equal(3, Directory.GetFileSystemEntries(Media).Length)
        ' Yes brings two boxes, the question then the result, so the result sits at index 1.
        Assert.Equal(Media & " has been formatted!", Boxes(AddressOf My.Forms.FormatCard.Button1.PerformClick, "Yes")(1))
        ' Afterwards only .sdcard remains; a.nds and the games folder are gone.
        Assert.Equal({Path.Combine(Media, ".sdcard")}, Directory.GetFileSystemEntries(Media))
    End Sub

    <Fact>
    Public Sub ChoosingADriveSetsTheCard()
        ' Choosing a drive writes it to MediaPath at once and redraws the media label with games
        ' appended.
        Window.ComboBox1.SelectedIndex = 0
        Assert.Equal(Window.ComboBox1.Items(0), My.Settings.MediaPath)
        Assert.Equal("Media Path: " & Path.Combine(My.Settings.MediaPath, "games"), Window.ToolStripStatusLabel2.Text)
    End Sub
End Class
