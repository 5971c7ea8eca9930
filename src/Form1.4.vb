' Drives the main player form's skinning, playlist and playback menu commands, and fills the song
' info box and album art from Windows Media Player metadata. LoadSkin reads a skin file whose
' first "!+" segment is Base64 ASCII text holding "|" fields for colours and layouts, and whose
' later segments are Base64 images written to the temp folder and then loaded. SelectSong and
' tmrRand_Tick start playback, and updateInfo refreshes the labels that FormatCS later substitutes
' into chat messages. Several handlers write their menu check state back to My.Settings so it
' persists.
Imports System.IO
Imports System.Text
Imports WMPLib
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Any failure jumps to Err0, for example a missing segment, bad Base64, a non-numeric colour
    ''' or too few fields. An unreadable path makes GetFileContents return Nothing, so indexing the
    ''' fields fails and lands there too. Fields 0 and 1 feed SkinAbout, 2 to 5 are ARGB integers,
    ''' and 6 to 8 are ImageLayout values.
    ''' </summary>
    Public Sub LoadSkin(ByVal path As String)
        On Error GoTo Err0
        Dim fields() As String
        Dim segments() As String
        Dim errInfo As String = ""
        segments = Split(GetFileContents(path, errInfo), "!+")
        fields = Split(System.Text.Encoding.ASCII.GetString(System.Convert.FromBase64String(segments(0))), "|")
        SkinAbout.Label1.Text = fields(1)
        SkinAbout.Text = "About skin: " + fields(0)
        Me.AboutTheCurrentSkinToolStripMenuItem.Text = "About the current skin: " + fields(0)
        Me.MenuStrip1.BackColor = Color.FromArgb(CInt(fields(2)))
        Me.TableLayoutPanel1.BackColor = Color.FromArgb(CInt(fields(3)))
        Me.TreeView1.BackColor = Color.FromArgb(CInt(fields(4)))
        Me.TreeView1.ForeColor = Color.FromArgb(CInt(fields(5)))
        Me.TableLayoutPanel1.BackgroundImageLayout = CType(CInt(fields(6)), ImageLayout)
        Me.MenuStrip1.BackgroundImageLayout = CType(CInt(fields(7)), ImageLayout)
        Me.Panel1.BackgroundImageLayout = CType(CInt(fields(8)), ImageLayout)


        Dim strTemp As String
        Me.TreeView1.ForeColor = Color.FromArgb(CInt(fields(5)))

        Me.labAlbum.ForeColor = Color.FromArgb(fields(5))
        Me.labArt.ForeColor = Color.FromArgb(fields(5))
        Me.labGen.ForeColor = Color.FromArgb(fields(5))
        Me.labSize.ForeColor = Color.FromArgb(fields(5))
        Me.labSong.ForeColor = Color.FromArgb(fields(5))
        Me.Label2.ForeColor = Color.FromArgb(fields(5))
        Me.Label3.ForeColor = Color.FromArgb(fields(5))
        Me.Label4.ForeColor = Color.FromArgb(fields(5))
        Me.Label5.ForeColor = Color.FromArgb(fields(5))
        Me.Label6.ForeColor = Color.FromArgb(fields(5))
        Me.MenuStrip1.Items.Item(0).ForeColor = Color.FromArgb(fields(5))
        Me.MenuStrip1.Items.Item(1).ForeColor = Color.FromArgb(fields(5))
        Me.MenuStrip1.Items.Item(2).ForeColor = Color.FromArgb(fields(5))
        Me.MenuStrip1.Items.Item(3).ForeColor = Color.FromArgb(fields(5))
        ' Each image file name carries the SkinLoad counter, which grows by one per successful
        ' load. Image.FromFile keeps its file locked while the image is in use, so a new load
        ' writes fresh names rather than overwriting files that are still displayed.
        strTemp = System.Environment.GetEnvironmentVariable("Temp")
        If File.Exists(strTemp + "temp1" + SkinLoad.ToString + ".png") = True Then
            Kill(strTemp + "temp1" + SkinLoad.ToString + ".png")
        End If
        If File.Exists(strTemp + "temp2" + SkinLoad.ToString + ".png") = True Then
            Kill(strTemp + "temp2" + SkinLoad.ToString + ".png")
        End If
        If File.Exists(strTemp + "temp3" + SkinLoad.ToString + ".png") = True Then
            Kill(strTemp + "temp3" + SkinLoad.ToString + ".png")
        End If
        If File.Exists(strTemp + "temp4" + SkinLoad.ToString + ".png") = True Then
            Kill(strTemp + "temp4" + SkinLoad.ToString + ".png")
        End If
        ' Each character of fields(9) is a flag, and each flag picks one image segment: character
        ' 4 takes segment 1 for the SkinAbout picture, 1 takes segment 2 for TableLayoutPanel1, 3
        ' takes segment 3 for MenuStrip1, and 2 takes segment 4 for Panel1. With "1010", the
        ' layout panel and menu strip get images, Panel1 is cleared and the about picture is left
        ' as it was.
        If Mid(fields(9), 4, 1) = 1 Then
            Dim fs2 As New FileStream(strTemp + "temp1" + SkinLoad.ToString + ".png", FileMode.Create)
            fs2.Write(Convert.FromBase64String(segments(1)), 0, Convert.FromBase64String(segments(1)).Length)
            fs2.Close()
        End If
        If Mid(fields(9), 1, 1) = 1 Then
            Dim fs2 As New FileStream(strTemp + "temp2" + SkinLoad.ToString + ".png", FileMode.Create)
            fs2.Write(Convert.FromBase64String(segments(2)), 0, Convert.FromBase64String(segments(2)).Length)
            fs2.Close()
        End If
        If Mid(fields(9), 3, 1) = 1 Then
            Dim fs2 As New FileStream(strTemp + "temp3" + SkinLoad.ToString + ".png", FileMode.Create)
            fs2.Write(Convert.FromBase64String(segments(3)), 0, Convert.FromBase64String(segments(3)).Length)
            fs2.Close()
        End If
        If Mid(fields(9), 2, 1) = 1 Then
            Dim fs2 As New FileStream(strTemp + "temp4" + SkinLoad.ToString + ".png", FileMode.Create)
            fs2.Write(Convert.FromBase64String(segments(4)), 0, Convert.FromBase64String(segments(4)).Length)
            fs2.Close()
        End If

        If Mid(fields(9), 4, 1) = 1 Then
            SkinAbout.PictureBox1.Image = Image.FromFile(strTemp + "temp1" + SkinLoad.ToString + ".png")
        End If
        ' Unlike the about picture, the three layout surfaces are cleared when their flag is off,
        ' so an image from an earlier skin does not stay behind.
        If Mid(fields(9), 1, 1) = 1 Then
            Me.TableLayoutPanel1.BackgroundImage = Image.FromFile(strTemp + "temp2" + SkinLoad.ToString + ".png")
        Else

            Me.TableLayoutPanel1.BackgroundImage = Nothing
        End If
        If Mid(fields(9), 3, 1) = 1 Then
            Me.MenuStrip1.BackgroundImage = Image.FromFile(strTemp + "temp3" + SkinLoad.ToString + ".png")
        Else
            Me.MenuStrip1.BackgroundImage = Nothing
        End If
        If Mid(fields(9), 2, 1) = 1 Then
            Me.Panel1.BackgroundImage = Image.FromFile(strTemp + "temp4" + SkinLoad.ToString + ".png")
        Else

            Me.Panel1.BackgroundImage = Nothing
        End If
        SkinLoad += 1
        SkinAbout.TopMost = True
        ' The about dialog opens only after the form has finished starting, since Timer2 sets
        ' loaded, so a skin applied during startup does not pop a dialog.
        If loaded = True Then SkinAbout.ShowDialog()
        Exit Sub

' Falls back by applying the skin named "blue", then reports the failed path through err.
Err0:
        skin("blue")
        err("The skin """ + path + """ could not be loaded", "Skinning Error")

    End Sub

    ''' <summary>
    ''' Returns the whole text on success. On any exception it stores the message in ErrInfo and
    ''' falls off the end, so the caller receives Nothing.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String


        Dim strContents As String
        Dim objReader As StreamReader
        Try

            objReader = New StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents
        Catch Ex As Exception
            ErrInfo = Ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Showing the box restores row 0 to 102 pixels but shows the album picture only if album art
    ''' is also checked. Hiding the box always hides the picture.
    ''' </summary>
    Private Sub DisplayInfoBoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayInfoBoxToolStripMenuItem.Click
        If Me.DisplayInfoBoxToolStripMenuItem.Checked = True Then
            Me.TableLayoutPanel1.RowStyles(0).Height = 102
            If Me.DisplayAlbumArtToolStripMenuItem.Checked = True Then
                Me.picAlbum.Visible = True
            End If
        Else
            Me.TableLayoutPanel1.RowStyles(0).Height = 0
            Me.picAlbum.Visible = False
        End If
        My.Settings.infobox = Me.DisplayInfoBoxToolStripMenuItem.Checked

    End Sub

    ''' <summary>
    ''' Sets loaded once, on the first tick at which the form is visible. The timer is turned off
    ''' only on the tray path. Otherwise it keeps ticking, but with loaded already True nothing
    ''' further happens.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If Me.Visible = True Then
            If loaded = False Then
                loaded = True
                If My.Settings.tray = True Then
                    Me.Show()
                    GoToTray()
                    Me.Timer2.Enabled = False
                End If

            End If
        End If
    End Sub
    Private Sub SearchFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Search.TopMost = True
        Search.ShowDialog()
    End Sub
    ''' <summary>
    ''' CloseStuff and the settings form are closed before the main form itself.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        CloseStuff()
        settings.Close()
        Me.Close()
    End Sub
    Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click

        NoTray()
    End Sub
    Private Sub AboutTheCurrentSkinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutTheCurrentSkinToolStripMenuItem.Click
        Dim skinNames() As String
        Dim i As Integer
        skinNames = Split("blue,black,creepy orange,puke,pink hearts,pink", ",")

        For i = 0 To UBound(skinNames) - 1
            If My.Settings.skin = skinNames(i) Then
            End If

        Next i
        SkinAbout.TopMost = True
        SkinAbout.ShowDialog()
    End Sub
    ''' <summary>
    ''' Resetting Dock to None and then Fill makes the layout panel re-fill the space that WMA gives
    ''' up or takes back.
    ''' </summary>
    Private Sub DisplayWMPBoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayWMPBoxToolStripMenuItem.Click
        Me.WMA.Visible = Me.DisplayWMPBoxToolStripMenuItem.Checked
        My.Settings.wmp = Me.DisplayWMPBoxToolStripMenuItem.Checked
        Me.TableLayoutPanel1.Dock = DockStyle.None
        Me.TableLayoutPanel1.Dock = DockStyle.Fill
    End Sub
    Private Sub MuteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuteToolStripMenuItem.Click
        WMA.settings.mute = Me.MuteToolStripMenuItem.Checked
    End Sub
    ''' <summary>
    ''' Only top-level nodes are expanded. Selecting the first node afterwards scrolls the tree back
    ''' to the top.
    ''' </summary>
    Private Sub ExpandAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandAllToolStripMenuItem.Click
        Dim x As Integer
        For x = 0 To Me.TreeView1.Nodes.Count - 1
            Me.TreeView1.Nodes(x).Expand()
        Next
        ' An empty tree has no first node to select.
        If Me.TreeView1.Nodes.Count > 0 Then Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(0)
    End Sub
    Private Sub ColapseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColapseAllToolStripMenuItem.Click
        Dim x As Integer
        For x = 0 To Me.TreeView1.Nodes.Count - 1
            Me.TreeView1.Nodes(x).Collapse()
        Next
        If Me.TreeView1.Nodes.Count > 0 Then Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(0)
    End Sub
    Private Sub StopFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopFileToolStripMenuItem.Click
        ' With no selected node, reading its Index raises an error that Resume Next skips, so the
        ' stop still happens but no stop message is sent.
        On Error Resume Next
        WMA.Ctlcontrols.stop()

        AIM_ChatSend(Me.FormatCS(settings.CS("csstop").Text, Me.labArt.Text + " - " + Me.labSong.Text, CStr(Me.TreeView1.SelectedNode.Index)), True)
    End Sub


    ''' <summary>
    ''' A child node matches when its FullPath, with "\" turned into " - ", equals str, so parent
    ''' "Artist" with child "Song" matches "Artist - Song". A top-level node matches by its text,
    ''' and the last match found stays selected.
    ''' </summary>
    Sub SelectSong(ByVal str As String)
        Dim x As Integer
        Dim parts() As String
        For x = 0 To Me.TreeView1.Nodes.Count - 1
            Dim y As Integer
            For y = 0 To Me.TreeView1.Nodes(x).Nodes.Count - 1
                Debug.Print(Replace(Me.TreeView1.Nodes(x).Nodes(y).FullPath, "\", " - "))
                If Replace(Me.TreeView1.Nodes(x).Nodes(y).FullPath, "\", " - ") = str Then
                    Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(x).Nodes(y)
                End If
            Next y
            If Me.TreeView1.Nodes(x).Text = str Then
                Me.TreeView1.SelectedNode = Me.TreeView1.Nodes(x)
            End If
        Next x

        ' list2 entries take the form "path|name". Every entry whose name equals str sets the
        ' player URL and refreshes the labels.
        For x = 0 To Me.list2.Items.Count - 1
            parts = Split(Me.list2.Items(x), "|")
            If parts(1) = str Then
                WMA.URL = parts(0)
                updateInfo(parts(0))
            End If
        Next x
    End Sub

    ''' <summary>
    ''' Tag values come first. If the artist tag is empty, the file name gives the fallback:
    ''' "C:\Music\Artist - Song.mp3" becomes "Artist - Song", then {"Artist","Song"}. The name is
    ''' cut at its first dot.
    ''' </summary>
    Sub updateInfo(ByVal url As String)
        Dim nameParts() As String
        Dim albumParts() As String
        nameParts = Split(url, "\")
        nameParts = Split(nameParts(UBound(nameParts)), ".")
        nameParts = Split(nameParts(0), " - ")
        duration = WMA.newMedia(url).durationString
        labArt.Text = WMA.newMedia(url).getItemInfo("artist")
        labSong.Text = WMA.newMedia(url).getItemInfo("name")
        labAlbum.Text = WMA.newMedia(url).getItemInfo("album")
        labGen.Text = WMA.newMedia(url).getItemInfo("genre")
        labSize.Text = Numeric2Bytes(WMA.newMedia(url).getItemInfo("size"))
        If labArt.Text = "" Then
            If UBound(nameParts) > 0 Then
                labArt.Text = nameParts(0)
                labSong.Text = nameParts(1)
            Else
                ' With no " - " in the file name, the song title is copied into the artist label.
                labArt.Text = labSong.Text
            End If
        End If
        If labArt.Text = "" Then labArt.Text = "unknown"
        If labSong.Text = "" Then labSong.Text = "unknown"
        If labAlbum.Text = "" Then labAlbum.Text = "unknown"
        If labGen.Text = "" Then labGen.Text = "unknown"
        ' The loading image shows until the picture is replaced by the not-found resource or by
        ' the image loaded from ImageLocation.
        Me.picAlbum.InitialImage = My.Resources.loading
        Me.picAlbum.SizeMode = PictureBoxSizeMode.CenterImage
        Me.picAlbum.Image = My.Resources.loading

        ' Only the album text before the first "(" goes into the thumbnail query, with encoded
        ' spaces turned into "+". "Greatest Hits (Live)" becomes "Greatest+Hits+".
        albumParts = Split(WMA.newMedia(url).getItemInfo("album"), "(")
        If labAlbum.Text = "unknown" Then Me.picAlbum.Image = My.Resources.nope Else Me.picAlbum.ImageLocation = "http://thumbs.example/thumb.php?q=" + Replace(Uri.EscapeDataString(albumParts(0)), "%20", "+") + "&artist=" + Uri.EscapeDataString(Me.labArt.Text) + "&size=100"

    End Sub
    ''' <summary>
    ''' All three lists are cleared together, keeping the tree, ListBox1 and list2 in step.
    ''' </summary>
    Private Sub ClearPlaylistToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearPlaylistToolStripMenuItem.Click
        Me.ListBox1.Items.Clear()
        Me.list2.Items.Clear()
        Me.TreeView1.Nodes.Clear()
    End Sub
    ''' <summary>
    ''' Saves list2 as ASCII lines, each ending in CRLF, to playlist.txt in the current directory,
    ''' then calls SaveFile and passes the chosen file name to loadFile. A cancelled dialog passes
    ''' an empty name.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim all As String = ""
        Dim enc As New ASCIIEncoding
        Dim x As Integer
        For x = 0 To Me.list2.Items.Count - 1
            all += Me.list2.Items(x) & vbCrLf
        Next x
        Dim fs As New FileStream("playlist.txt", FileMode.Create)
        fs.Write(enc.GetBytes(all), 0, enc.GetBytes(all).Length)
        fs.Close()
        SaveFile("j", "cvb.txt")
        Dim opf As New OpenFileDialog
        opf.ShowDialog()
        loadFile(opf.FileName)
    End Sub
    Private Sub LoadFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFilesToolStripMenuItem.Click
        Dim extension() As String
        Dim i As Integer
        ' An error jumps to the err label at the end, so any files after the failing one are not
        ' loaded.
        On Error GoTo err

        Open1.Multiselect = True
        Open1.FileName = ""

        Open1.Filter = "All files (*.*) | *.*"

        Open1.ShowDialog()

        ' Split with no delimiter splits on spaces, which gives eight entries.
        extension = Split("wma wav mp3 mp4 asf asx wmv x")
        Dim file As String
        For Each file In Open1.FileNames
            For i = 0 To UBound(extension) - 1
                ' Compares the last three characters in lower case, so "song.MP3" gives "mp3" and
                ' the loop leaves with i = 2.
                If LCase(Mid(file, Len(file) - 2, 3)) = extension(i) Then Exit For
            Next i
            ' The list has eight entries but the loop stops before the last one, so the "x" entry
            ' is never compared. i ends at UBound(extension) only when none of the real extensions
            ' matched the last three characters of the name.
            If i = UBound(extension) Then
                err("""" + file + """ could not be loaded because the extension is not valid for this application", "Load error")
            Else
                If file <> "" Then loadFile(file)
            End If

        Next
err:
    End Sub
    Private Sub DisplaySongsAsNodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplaySongsAsNodesToolStripMenuItem.Click
        ' Both views are hidden first, then only the chosen one is shown. Expand and collapse are
        ' enabled only while the tree is visible.
        Me.TreeView1.Visible = False
        Me.ListBox1.Visible = False
        If Me.DisplaySongsAsNodesToolStripMenuItem.Checked = False Then
            Me.ListBox1.Visible = True

            Me.ExpandAllToolStripMenuItem.Enabled = False
            Me.ColapseAllToolStripMenuItem.Enabled = False
        Else
            Me.TreeView1.Visible = True
            Me.ExpandAllToolStripMenuItem.Enabled = True
            Me.ColapseAllToolStripMenuItem.Enabled = True
        End If
        My.Settings.nodes = Me.DisplaySongsAsNodesToolStripMenuItem.Checked
    End Sub
    ''' <summary>
    ''' Placeholders are replaced in the order listed. Text inserted by an earlier step, such as a
    ''' song title containing "%album", is itself replaced by a later step. For example, "%artist -
    ''' %song" becomes the label values joined by " - ".
    ''' </summary>
    Function FormatCS(ByVal text As String, ByVal str As String, ByVal num As String) As String
        text = Replace(text, "%song", Me.labSong.Text)
        text = Replace(text, "%artist", Me.labArt.Text)
        text = Replace(text, "%string", str)
        text = Replace(text, "%album", Me.labAlbum.Text)
        text = Replace(text, "%size", Me.labSize.Text)
        text = Replace(text, "%number", num)
        text = Replace(text, "%genre", Me.labGen.Text)
        text = Replace(text, "%time", duration)
        Return text
    End Function

    ''' <summary>
    ''' The timer turns itself off once Shuffle is unchecked. A new random track starts only when
    ''' the player is stopped and the whole seconds of the track length equal those of pos, so 215.7
    ''' and 215.2 both count as 215.
    ''' </summary>
    Private Sub tmrRand_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRand.Tick
        Me.tmrRand.Enabled = Me.ShuffleToolStripMenuItem.Checked
        If WMA.playState = WMPPlayState.wmppsStopped Then
            If Int(WMA.currentMedia.duration) = Int(pos) Then
                ' The random index comes from RandomNumber with bounds Count - 1 and 0. The play
                ' message that follows always passes 0 as its number.
                playfile(ListBox1.Items(RandomNumber(ListBox1.Items.Count - 1, 0)), True)
                AIM_ChatSend(Me.FormatCS(settings.CS("csplay").Text, Me.labArt.Text + " - " + Me.labSong.Text, 0), True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closing the search panel re-enables expand and collapse only if the tree view is showing,
    ''' matching the rule in DisplaySongsAsNodesToolStripMenuItem_Click.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        PanSearch.Visible = False
        ExpandAllToolStripMenuItem.Enabled = Me.TreeView1.Visible
        ColapseAllToolStripMenuItem.Enabled = Me.TreeView1.Visible
    End Sub
    ''' <summary>
    ''' Expand and collapse stay disabled while the search panel is open, and LinkLabel1_LinkClicked
    ''' restores them.
    ''' </summary>
    Private Sub SearchFilesToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchFilesToolStripMenuItem.Click
        Me.PanSearch.Visible = True
        ExpandAllToolStripMenuItem.Enabled = False
        ColapseAllToolStripMenuItem.Enabled = False
    End Sub

End Class
