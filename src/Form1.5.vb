' Event handlers for part of Form1. Typing in TxtSearch rebuilds lstSearch from ListBox1 by
' case-insensitive substring match. Double-clicking TreeView1, ListBox1 or lstSearch, or choosing
' the play-file menu item, first starts playback and then sends a chat message built from the
' "csplay" format with the artist and song labels. The Commands menu item loads the command help
' RTF into the help form.
Imports WMPLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged

        ' Rebuilt from scratch on every keystroke, so results never pile up from earlier searches.
        lstSearch.Items.Clear()
        Dim i As Integer
        For i = 0 To ListBox1.Items.Count - 1

            ' InStr returns a 1-based position or 0, and any nonzero value counts as True. For
            ' example, "Song.mp3" with search "song" gives 1, so it is added. An empty search text
            ' makes InStr return 1, so every item is listed.
            If InStr(LCase(ListBox1.Items.Item(i)), LCase(TxtSearch.Text)) Then
                lstSearch.Items.Add(ListBox1.Items.Item(i))

            End If
        Next

        End Sub

    Private Sub TreeView1_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick, PlayFileToolStripMenuItem.Click
        play()
        ' Runs after play, so the message uses whatever labArt and labSong hold once playback has
        ' been started.
        AIM_ChatSend(FormatCS(settings.CS("csplay").Text, labArt.Text + " - " + labSong.Text, "0"), True)
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' The chosen ListBox1 entry is passed straight to playfile, then the same chat message as
        ' the tree view's is sent.
        playfile(ListBox1.SelectedItem, True)
        AIM_ChatSend(FormatCS(settings.CS("csplay").Text, labArt.Text + " - " + labSong.Text, "0"), True)
    End Sub

    Private Sub lstSearch_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSearch.DoubleClick
        playfile(lstSearch.SelectedItem, True)
        AIM_ChatSend(FormatCS(settings.CS("csplay").Text, labArt.Text + " - " + labSong.Text, "0"), True)
    End Sub

    Private Sub panelLoad_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub AboutToolStripMenuItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AboutToolStripMenuItem.MouseDown
        ' Only a right-click triggers the message box.
        If e.Button = MouseButtons.Right Then
            MsgBox("ouch", MsgBoxStyle.Critical, ";p")

        End If
    End Sub

    Private Sub picAlbum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAlbum.Click

    End Sub

    Private Sub picAlbum_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAlbum.DoubleClick
        ' Replaces the current album picture with an embedded resource image.
        picAlbum.Image = My.Resources.lol
    End Sub

    Private Sub WMA_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WMA.Enter


    End Sub

    Private Sub WebHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CommandsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommandsToolStripMenuItem.Click
        help.Show()
        ' Set on every click, so any text already in RichTextBox1 is overwritten.
        help.RichTextBox1.Rtf = My.Resources.cmds

    End Sub


End Class
