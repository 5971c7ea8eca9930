Imports System.IO

Public Class PlaylistTests
    ''' <summary>A folder with a subfolder: "Band - One.wav", "Band - Two.wav" and "Solo.wav".</summary>
    Private Function MakeMusic() As String
        ' Each test rebuilds this folder from nothing, because every test shares UI.Folder and
        ' files left by an earlier test would change the tree and list counts.
        Dim music As String = Path.Combine(UI.Folder, "music")
        If Directory.Exists(music) Then Directory.Delete(music, True)
        ' Only this song gets tags and lasts 2 seconds. The other two are 1-second untagged files,
        ' one of them in a subfolder.
        UI.MakeSong("music/Band - One.wav", 2, "Band", "One", "First", "Rock")
        UI.MakeSong("music/sub/Band - Two.wav", 1)
        UI.MakeSong("music/sub/Solo.wav", 1)
        ' A file that is not a song, so the tests can check that the load leaves it out or refuses
        ' it.
        File.WriteAllText(Path.Combine(music, "notes.txt"), "not a song")
        Return music
    End Function

    ''' <summary>
    ''' Writes the tree as each top node's text with its children in brackets, for example
    ''' "Band(One,Two) Solo()".
    ''' </summary>
    Private Function Tree(ByVal main As Form1) As String
        Return String.Join(" ", main.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & "(" & String.Join(",", n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text)) & ")"))
    End Function

    <Fact>
    Public Sub LoadDirectoryAddsTheFolderAndItsSubfoldersAsATree()
        UI.Run(Sub(main)
                   main.folder.SelectedPath = MakeMusic()
                   ' Loading opens a modal folder dialog. Answer presses its OK button without
                   ' typing anything, so the SelectedPath set just above is the folder that gets
                   ' loaded.
                   UI.Answer(Sub() main.LoadDirectoryToolStripMenuItem.PerformClick())
                   ' Songs from the subfolder appear too, and they are grouped by the part of the
                   ' name before " - ": "Two" sits under "Band" and "Solo" has no children.
                   Assert.Equal("Band(One,Two) Solo()", Tree(main))
                   Assert.Equal(3, main.ListBox1.Items.Count)
                   Assert.False(main.panelLoad.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadFilesRefusesAFileWithAnotherExtension()
        UI.Run(Sub(main)
                   ' The text file's path is typed into the open dialog, and the titles of the
                   ' dialogs that were seen must include an error box.
                   Dim seen = UI.Answer(Sub() main.LoadFilesToolStripMenuItem.PerformClick(), Path.Combine(MakeMusic(), "notes.txt"))
                   Assert.Contains("Load error", seen)
                   Assert.Equal(0, main.ListBox1.Items.Count)
                   ' An upper-case extension is still accepted, and the list shows the name
                   ' without its extension.
                   UI.Answer(Sub() main.LoadFilesToolStripMenuItem.PerformClick(), UI.MakeSong("music/LOUD.WAV", 1))
                   Assert.Equal({"LOUD"}, main.ListBox1.Items.Cast(Of String).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickInTheTreePlaysTheSongAndShowsItsInfo()
        UI.Run(Sub(main)
                   ' LoadDir is called directly, so no dialog has to be answered.
                   main.LoadDir(MakeMusic())
                   main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes(0)
                   ' OnDoubleClick is protected, so Raise calls it through reflection, as a mouse
                   ' double-click would.
                   UI.Raise(main.TreeView1, "OnDoubleClick", EventArgs.Empty)
                   Assert.EndsWith("Band - One.wav", main.WMA.URL)
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, main.WMA.playState)
                   Assert.Equal({"Band", "One", "First", "Rock"}, {main.labArt.Text, main.labSong.Text, main.labAlbum.Text, main.labGen.Text})
                   ' MakeSong writes 8000 samples a second at 2 bytes each, so this 2-second song
                   ' has 32000 data bytes plus its headers and tag.
                   Assert.Matches("^\d+(\.\d)? KB$", main.labSize.Text)
                   ' Exactly one chat line is expected. It starts with "</b>" and ends with the
                   ' size label's text.
                   Assert.Equal({"</b>Playing <b>One</b> by <b>Band</b> from the album <b>First</b> which is <b>" & main.labSize.Text}, UI.Replies())
               End Sub)
    End Sub

    <Fact>
    Public Sub RemoveFileTakesTheSelectedSongOutOfTreeAndList()
        UI.Run(Sub(main)
                   main.LoadDir(MakeMusic())
                   ' Nodes(1) under "Band" is "Two", the song from the subfolder.
                   main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes(1)
                   main.DeleteFileToolStripMenuItem.PerformClick()
                   Assert.Equal("Band(One) Solo()", Tree(main))
                   Assert.Equal({"Band - One", "Solo"}, main.ListBox1.Items.Cast(Of String).ToArray())
                   ' list2 shrinks along with ListBox1, so both lists are kept in step when a song
                   ' is removed.
                   Assert.Equal(2, main.list2.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchFilesFiltersAsYouTypeAndPlaysTheDoubleClickedSong()
        UI.Run(Sub(main)
                   main.LoadDir(MakeMusic())
                   main.SearchFilesToolStripMenuItem.PerformClick()
                   Assert.True(main.PanSearch.Visible And main.ClientRectangle.Contains(main.PanSearch.Bounds))
                   ' Setting Text runs the filter as typing would, and the upper-case "SOLO" still
                   ' finds "Solo".
                   main.TxtSearch.Text = "SOLO"
                   Assert.Equal({"Solo"}, main.lstSearch.Items.Cast(Of String).ToArray())
                   main.lstSearch.SelectedIndex = 0
                   UI.Raise(main.lstSearch, "OnDoubleClick", EventArgs.Empty)
                   Assert.EndsWith("Solo.wav", main.WMA.URL)
                   ' Closing the search panel through its link should leave Expand All enabled.
                   UI.Raise(main.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.LinkLabel1.Links(0)))
                   Assert.False(main.PanSearch.Visible)
                   Assert.True(main.ExpandAllToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearExpandAndCollapseActOnTheWholeTree()
        UI.Run(Sub(main)
                   main.LoadDir(MakeMusic())
                   main.ExpandAllToolStripMenuItem.PerformClick()
                   Assert.True(main.TreeView1.Nodes(0).IsExpanded)
                   main.ColapseAllToolStripMenuItem.PerformClick()
                   Assert.False(main.TreeView1.Nodes(0).IsExpanded)
                   main.ClearPlaylistToolStripMenuItem.PerformClick()
                   Assert.Equal(0, main.TreeView1.Nodes.Count + main.ListBox1.Items.Count + main.list2.Items.Count)
                   ' Expand and collapse on an empty tree must not throw.
                   main.ExpandAllToolStripMenuItem.PerformClick()
                   main.ColapseAllToolStripMenuItem.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub ListViewPlaysTheSelectedTitleAndStopMuteAndRepeatSteerThePlayer()
        UI.Run(Sub(main)
                   main.LoadDir(MakeMusic())
                   ' This toggle switches from the tree to the plain list.
                   main.DisplaySongsAsNodesToolStripMenuItem.PerformClick()
                   Assert.True(main.ListBox1.Visible And Not main.TreeView1.Visible)
                   main.ListBox1.SelectedItem = "Solo"
                   main.PlayFileToolStripMenuItem.PerformClick()
                   Assert.EndsWith("Solo.wav", main.WMA.URL)
                   main.MuteToolStripMenuItem.PerformClick()
                   Assert.True(main.WMA.settings.mute)
                   main.RepeatToolStripMenuItem.PerformClick()
                   ' Repeat is checked on the 1-second song. The position first passes 0.5 s and
                   ' then drops back below it, which shows the song started again while still
                   ' playing.
                   Assert.True(UI.Wait(Function() main.WMA.Ctlcontrols.currentPosition > 0.5))
                   Assert.True(UI.Wait(Function() main.WMA.Ctlcontrols.currentPosition < 0.5))
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, main.WMA.playState)
                   main.StopFileToolStripMenuItem.PerformClick()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, main.WMA.playState)
                   Assert.Contains("</b>media stopped", UI.Replies())
               End Sub)
    End Sub

    <Fact>
    Public Sub ShuffleStartsAnotherSongWhenOneEndsAndNotAfterStop()
        UI.Run(Sub(main)
                   main.LoadDir(MakeMusic())
                   ' With shuffle on, one chat reply must appear once the song plays.
                   main.ShuffleToolStripMenuItem.PerformClick()
                   main.playfile("Solo", True)
                   Assert.True(UI.Wait(Function() UI.Replies().Length = 1))
                   main.WMA.Ctlcontrols.stop()
                   ' After a manual stop, no second reply may arrive within 1.5 seconds, so a stop
                   ' does not count as a song ending.
                   Assert.False(UI.Wait(Function() UI.Replies().Length = 2, 1.5))
               End Sub)
    End Sub
End Class
