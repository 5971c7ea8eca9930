''' <summary>
''' Checks that a newly shown main window has its title, four top menus, the tree, the player and
''' the info labels, and that the settings form maps cmdplay to "play".
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowComesUpWithItsMenusAndTheDefaultCommandTree()
        UI.Run(Sub(main)
                   Assert.Equal("elite amp (.NET)", main.Text)
                   Assert.Equal({"Files", "Settings", "Help", "Tray"}, main.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
                   Assert.True(main.TreeView1.Visible And main.WMA.Visible And main.labArt.Visible)
                   Assert.Equal("play", EliteAMP.My.MyProject.Forms.settings.CS("cmdplay").Text)
               End Sub)
    End Sub
End Class
