Imports System.IO
Imports System.Text

Public Class WindowTests
    ''' <summary>
    ''' The settings the form persists. UI.Run resets them before each test, so values read here
    ''' come only from the current test.
    ''' </summary>
    Private ReadOnly Property Saved As EliteAMP.My.MySettings
        Get
            Return EliteAMP.My.MySettings.Default
        End Get
    End Property

    <Fact>
    Public Sub EachBuiltInSkinColoursTheWindowAndIsKept()
        UI.Run(Sub(main)
                   Dim looks As New List(Of Color)
                   ' Clicking each built-in skin stores the menu text in lower case as the skin
                   ' name.
                   For Each item As ToolStripItem In {main.DarkBlueToolStripMenuItem, main.CreepyOrangeToolStripMenuItem, main.PukeToolStripMenuItem, main.PinkToolStripMenuItem, main.PiToolStripMenuItem, main.BlueToolStripMenuItem}
                       item.PerformClick()
                       Assert.Equal(LCase(item.Text), Saved.skin)
                       Assert.Equal(main.TreeView1.ForeColor, main.labArt.ForeColor)
                       looks.Add(main.TreeView1.BackColor)
                   Next
                   ' All six skins give different tree backgrounds.
                   Assert.Equal(6, looks.Distinct().Count())
                   ' Blue is applied last in the loop, and it colours the menu bar CornflowerBlue.
                   Assert.Equal(Color.CornflowerBlue, main.MenuStrip1.BackColor)
               End Sub)
    End Sub

    ''' <summary>A skin file in LoadSkin's format with the about picture only.</summary>
    Private Function MakeSkin(ByVal name As String, ByVal fields As String) As String
        Dim target As String = Path.Combine(UI.Folder, name & ".skin")
        Dim picture As New MemoryStream
        Using image As New Bitmap(8, 8)
            image.Save(picture, Imaging.ImageFormat.Png)
        End Using
        ' The format is base64 of "name|fields", then "!+", then the base64 PNG picture.
        File.WriteAllText(target, Convert.ToBase64String(Encoding.ASCII.GetBytes(name & "|" & fields)) & "!+" & Convert.ToBase64String(picture.ToArray()))
        Return target
    End Function

    <Fact>
    Public Sub LoadSkinFromAFileAndShowWhatItIs()
        UI.Run(Sub(main)
                   ' The first field after the name should become the About text. The remaining
                   ' fields should give yellow tree text, as the assertions below expect.
                   Dim skin As String = MakeSkin("night", "A dark night|-16777216|-16777216|-12566464|-256|0|0|0|0001")
                   ' The form's loaded flag must be set before the menu is used.
                   UI.Wait(Function() main.loaded)
                   ' The path is typed into the open dialog. The About window that the skin brings
                   ' up is modal, so Answer closes it and records its title.
                   Dim seen = UI.Answer(Sub() main.LoadSkinToolStripMenuItem.PerformClick(), skin)
                   Assert.Contains("About skin: night", seen)
                   Assert.Equal(Color.Yellow.ToArgb(), main.TreeView1.ForeColor.ToArgb())
                   Assert.Equal("About the current skin: night", main.AboutTheCurrentSkinToolStripMenuItem.Text)
                   Assert.Equal("A dark night", EliteAMP.My.MyProject.Forms.SkinAbout.Label1.Text)
                   Assert.NotNull(EliteAMP.My.MyProject.Forms.SkinAbout.PictureBox1.Image)
                   ' A skin loaded from a file is stored as its full path, while built-in skins
                   ' are stored by name.
                   Assert.Equal(skin, Saved.skin)
               End Sub)
    End Sub

    <Fact>
    Public Sub BrokenSkinFallsBackToBlue()
        UI.Run(Sub(main)
                   ' Puke is applied first so that the fall back to blue shows up as a real
                   ' change.
                   main.PukeToolStripMenuItem.PerformClick()
                   Dim seen = UI.Answer(Sub() main.LoadSkinToolStripMenuItem.PerformClick(), MakeSkin("broken", "too few fields"))
                   Assert.Contains("Skinning Error", seen)
                   Assert.Equal("blue", Saved.skin)
                   Assert.Equal(Color.CornflowerBlue, main.MenuStrip1.BackColor)
                   Assert.Equal("About skin: blue", EliteAMP.My.MyProject.Forms.SkinAbout.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAndSkinComeBackAfterARestart()
        UI.Run(Sub(main)
                   main.DisplayInfoBoxToolStripMenuItem.PerformClick()
                   ' These three options are on by default and are turned off here, as the
                   ' restarted window shows.
                   main.DisplayWMPBoxToolStripMenuItem.PerformClick()
                   main.DisplaySongsAsNodesToolStripMenuItem.PerformClick()
                   main.PukeToolStripMenuItem.PerformClick()
                   main.Close()
                   ' Reload reads the persisted values back instead of keeping the ones in memory.
                   Saved.Reload()
                   ' A new Form1 built directly stands for the next start of the program.
                   Using again As New Form1
                       again.Show()
                       Assert.False(again.DisplayInfoBoxToolStripMenuItem.Checked Or again.DisplayWMPBoxToolStripMenuItem.Checked Or again.DisplaySongsAsNodesToolStripMenuItem.Checked)
                       ' With the info box hidden, its row has zero height.
                       Assert.Equal(0, again.TableLayoutPanel1.RowStyles(0).Height)
                       Assert.False(again.WMA.Visible Or again.TreeView1.Visible)
                       Assert.True(again.ListBox1.Visible)
                       ' The Puke skin gives the menu bar the colour YellowGreen.
                       Assert.Equal(Color.YellowGreen, again.MenuStrip1.BackColor)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TrayHidesTheWindowAndItsMenuShowsAndCloses()
        UI.Run(Sub(main)
                   Assert.Same(main.menu1, main.NotifyIcon1.ContextMenuStrip)
                   ' Sending the window to the tray hides it and stores tray as True, and Show
                   ' clears it again.
                   main.SendToTrayToolStripMenuItem.PerformClick()
                   Assert.False(main.Visible)
                   Assert.True(Saved.tray)
                   main.ShowToolStripMenuItem.PerformClick()
                   Assert.True(main.Visible)
                   Assert.False(Saved.tray)
                   main.SendToTrayToolStripMenuItem.PerformClick()
                   Using again As New Form1
                       again.Show()
                       ' A window started while tray is saved hides itself after it is shown, so
                       ' the test waits for the message loop.
                       Assert.True(UI.Wait(Function() Not again.Visible))
                   End Using
                   ' The tray menu's Close disposes the window and hides the tray icon.
                   main.CloseToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
                   Assert.False(main.NotifyIcon1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsMenuOpensWindowsAndSetsViewOptions()
        UI.Run(Sub(main)
                   main.OtherSettingsToolStripMenuItem.PerformClick()
                   Dim settings As settings = EliteAMP.My.MyProject.Forms.settings
                   Assert.True(settings.Visible)
                   ' The settings link opens the help window with its key text.
                   UI.Raise(settings.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(settings.LinkLabel1.Links(0)))
                   Assert.Contains("forward [m,]s", EliteAMP.My.MyProject.Forms.help.RichTextBox1.Text)
                   ' The first click turns TopMost off, so it is on by default.
                   main.AlwaysOnTopToolStripMenuItem.PerformClick()
                   Assert.False(main.TopMost)
                   main.AlwaysOnTopToolStripMenuItem.PerformClick()
                   Assert.True(main.TopMost)
                   main.DisplayAlbumArtToolStripMenuItem.PerformClick()
                   Assert.False(main.picAlbum.Visible)
                   main.DisplayAlbumArtToolStripMenuItem.PerformClick()
                   Assert.True(main.picAlbum.Visible)
                   ' The About box is modal, so Answer closes it and returns its title.
                   Assert.Contains("About elite amp", UI.Answer(Sub() main.AboutToolStripMenuItem.PerformClick()))
               End Sub)
    End Sub
End Class
