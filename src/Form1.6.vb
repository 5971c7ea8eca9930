Imports EliteAMP.prjTurnItUpBitch

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The title of the song that plays now; playfile keeps it in history when the next one starts.
    ''' </summary>
    Dim playing As String = ""
    ''' <summary>
    ''' How many chat lines the chat scan has read; -1 until its first tick.
    ''' </summary>
    Dim chatread As Integer = -1

#Region "Playlist"
    ''' <summary>
    ''' Adds one media file, its title the file name without extension. LoadDir leaves the tree for
    ''' the end of its work.
    ''' </summary>
    Public Sub loadFile(ByVal path As String, Optional ByVal show As Boolean = True)
        Dim title As String = IO.Path.GetFileNameWithoutExtension(path)
        ListBox1.Items.Add(title)
        list2.Items.Add(path & "|" & title)
        thesize = thesize + New IO.FileInfo(path).Length
        If show Then loadfiles()
    End Sub

    ''' <summary>
    ''' Adds the media files of the folder and its subfolders, with the loading panel shown.
    ''' </summary>
    Public Sub LoadDir(ByVal path As String)
        Dim filetypes() As String = Split("wma wav mp3 mp4 asf asx wmv", " ")
        Dim folders As New List(Of String)(IO.Directory.GetDirectories(path, "*", IO.SearchOption.AllDirectories))
        folders.Insert(0, path)
        panelLoad.Visible = True
        panelLoad.BringToFront()
        ProgressBar1.Maximum = folders.Count
        For i As Integer = 0 To folders.Count - 1
            Label1.Text = "Loading directory " & (i + 1) & " of " & folders.Count
            ProgressBar1.Value = i + 1
            panelLoad.Refresh()
            Dim files() As String = IO.Directory.GetFiles(folders(i))
            Array.Sort(files)
            For Each file As String In files
                If Array.IndexOf(filetypes, LCase(Mid(IO.Path.GetExtension(file), 2))) >= 0 Then loadFile(file, False)
            Next
        Next
        panelLoad.Visible = False
        loadfiles()
    End Sub

    ''' <summary>
    ''' Builds the tree from list2: a title "Artist - Song" is child "Song" under root "Artist", a
    ''' title without " - " is a root of its own.
    ''' </summary>
    Public Sub loadfiles()
        TreeView1.BeginUpdate()
        TreeView1.Nodes.Clear()
        For Each line As String In list2.Items
            Dim title As String = Split(line, "|")(1)
            Dim at As Integer = InStr(title, " - ")
            If at = 0 Then
                TreeView1.Nodes.Add(title, title)
            Else
                Dim artist As String = Mid(title, 1, at - 1)
                If Not TreeView1.Nodes.ContainsKey(artist) Then TreeView1.Nodes.Add(artist, artist)
                TreeView1.Nodes(artist).Nodes.Add(Mid(title, at + 3))
            End If
        Next
        TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Takes the title out of list2 and the tree; the caller takes it out of ListBox1.
    ''' </summary>
    Public Sub RemoveItem(ByVal title As String)
        For x As Integer = list2.Items.Count - 1 To 0 Step -1
            If Split(list2.Items(x), "|")(1) = title Then list2.Items.RemoveAt(x)
        Next
        loadfiles()
    End Sub

    Public Sub playfile(ByVal title As String, ByVal addHistory As Boolean)
        If addHistory And playing <> "" Then history.Add(playing)
        playing = title
        SelectSong(title)
    End Sub

    ''' <summary>
    ''' Plays the song selected in the view that is shown, tree or list.
    ''' </summary>
    Public Sub play()
        Dim title As String = SelectedSong()
        If title <> "" Then playfile(title, True)
    End Sub

    Private Function SelectedSong() As String
        If Not DisplaySongsAsNodesToolStripMenuItem.Checked Then Return ListBox1.SelectedItem & ""
        If TreeView1.SelectedNode Is Nothing Then Return ""
        Return Replace(TreeView1.SelectedNode.FullPath, "\", " - ")
    End Function

    ''' <summary>
    ''' A whole number from min to max, both included.
    ''' </summary>
    Public Function RandomNumber(ByVal max As Integer, ByVal min As Integer) As Integer
        Static generator As New Random
        Return generator.Next(min, max + 1)
    End Function

    ''' <summary>
    ''' A size in bytes as short text with its unit, such as "3.4 MB".
    ''' </summary>
    Public Function Numeric2Bytes(ByVal size As String) As String
        Dim units() As String = Split("bytes KB MB GB TB")
        Dim value As Double = Val(size)
        Dim i As Integer
        Do While value >= 1024 And i < UBound(units)
            value = value / 1024
            i = i + 1
        Loop
        Return Format(value, "0.#") & " " & units(i)
    End Function

    ''' <summary>
    ''' Writes the text to the file and tells whether it could.
    ''' </summary>
    Public Function SaveFile(ByVal text As String, ByVal path As String) As Boolean
        Try
            IO.File.WriteAllText(path, text)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Keeps the playing song's position, which tmrRand compares with its duration.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        pos = WMA.Ctlcontrols.currentPosition
    End Sub

    Private Sub LoadDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadDirectoryToolStripMenuItem.Click
        If folder.ShowDialog() = DialogResult.OK Then
            fldr = folder.SelectedPath
            LoadDir(fldr)
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub DeleteFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteFileToolStripMenuItem.Click
        Dim title As String = SelectedSong()
        RemoveItem(title)
        ListBox1.Items.Remove(title)
    End Sub

    Private Sub ShuffleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShuffleToolStripMenuItem.Click
        tmrRand.Enabled = ShuffleToolStripMenuItem.Checked
    End Sub

    Private Sub RepeatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepeatToolStripMenuItem.Click
        WMA.settings.setMode("loop", RepeatToolStripMenuItem.Checked)
    End Sub
#End Region

#Region "Chat"
    ''' <summary>
    ''' Sends the text into the chat room. With obey, nothing is sent while Chat Send is off or when
    ''' the chat send is "none".
    ''' </summary>
    Public Sub AIM_ChatSend(ByVal text As String, ByVal obey As Boolean)
        If obey And (Not ChatSendingToolStripMenuItem.Checked Or text = "none") Then Exit Sub
        API2.ChatSend(text)
    End Sub

    ''' <summary>
    ''' Reads the chat a line a tick; a line that this program did not send goes to parse. The lines
    ''' that stand at the first tick are taken as read.
    ''' </summary>
    Private Sub tmrChat_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrChat.Tick
        Dim lines() As String = API2.ChatLines()
        If chatread < 0 Or chatread > lines.Length Then chatread = lines.Length
        If chatread = lines.Length Then Exit Sub
        chatread = chatread + 1
        Dim line As String = lines(chatread - 1)
        If Not line.StartsWith(API2.ScreenName & ":") Then parse(RemoveHTMLTags(Mid(line, InStr(line, ":") + 1)))
    End Sub

    ''' <summary>
    ''' Turns the scan on or off; lines that came while it was off are taken as read.
    ''' </summary>
    Private Sub EnableChatScanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableChatScanToolStripMenuItem.Click
        tmrChat.Enabled = EnableChatScanToolStripMenuItem.Checked
        chatread = -1
    End Sub
#End Region

#Region "Window"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.ContextMenuStrip = menu1
        PanSearch.Dock = DockStyle.Fill
        DisplayInfoBoxToolStripMenuItem.Checked = My.Settings.infobox
        DisplayWMPBoxToolStripMenuItem.Checked = My.Settings.wmp
        DisplaySongsAsNodesToolStripMenuItem.Checked = My.Settings.nodes
        DisplayInfoBoxToolStripMenuItem_Click(Nothing, Nothing)
        DisplayWMPBoxToolStripMenuItem_Click(Nothing, Nothing)
        DisplaySongsAsNodesToolStripMenuItem_Click(Nothing, Nothing)
        If IO.File.Exists(My.Settings.skin) Then LoadSkin(My.Settings.skin) Else skin(My.Settings.skin)
        Timer1.Enabled = True
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseStuff()
    End Sub

    ''' <summary>
    ''' Keeps what closing must keep: the settings saved, the tray icon taken away.
    ''' </summary>
    Public Sub CloseStuff()
        If savesettings Then My.Settings.Save()
        NotifyIcon1.Visible = False
    End Sub

    Public Sub GoToTray()
        Me.Hide()
        My.Settings.tray = True
    End Sub

    Public Sub NoTray()
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        My.Settings.tray = False
    End Sub

    Public Sub err(ByVal message As String, ByVal title As String)
        MsgBox(message, MsgBoxStyle.Critical, title)
    End Sub

    ''' <summary>
    ''' Applies a built-in skin: the colours of the menu strip, the table, the tree and the text, no
    ''' background images, and the about text of the built-in skin.
    ''' </summary>
    Public Sub skin(ByVal name As String)
        Dim colours() As Color
        Select Case name
            Case "black"
                colours = New Color() {Color.Black, Color.Black, Color.FromArgb(40, 40, 40), Color.White}
            Case "creepy orange"
                colours = New Color() {Color.FromArgb(90, 40, 0), Color.FromArgb(60, 30, 0), Color.Black, Color.Orange}
            Case "puke"
                colours = New Color() {Color.YellowGreen, Color.Olive, Color.FromArgb(170, 180, 60), Color.FromArgb(70, 50, 0)}
            Case "pink hearts"
                colours = New Color() {Color.HotPink, Color.LightPink, Color.MistyRose, Color.DeepPink}
            Case "pink"
                colours = New Color() {Color.PaleVioletRed, Color.Pink, Color.HotPink, Color.White}
            Case Else
                colours = New Color() {Color.CornflowerBlue, SystemColors.Control, Color.FromArgb(21, 111, 200), Color.White}
        End Select
        MenuStrip1.BackColor = colours(0)
        TableLayoutPanel1.BackColor = colours(1)
        TreeView1.BackColor = colours(2)
        For Each part As Control In New Control() {TreeView1, labAlbum, labArt, labGen, labSize, labSong, Label2, Label3, Label4, Label5, Label6}
            part.ForeColor = colours(3)
        Next
        For Each item As ToolStripItem In MenuStrip1.Items
            item.ForeColor = colours(3)
        Next
        TableLayoutPanel1.BackgroundImage = Nothing
        MenuStrip1.BackgroundImage = Nothing
        Panel1.BackgroundImage = Nothing
        SkinAbout.Text = Split(SkinDef, "|")(0)
        SkinAbout.Label1.Text = Split(SkinDef, "|")(1)
        AboutTheCurrentSkinToolStripMenuItem.Text = "About the current skin"
        My.Settings.skin = name
    End Sub

    Private Sub SendToTrayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToTrayToolStripMenuItem.Click
        GoToTray()
    End Sub

    ''' <summary>
    ''' The six built-in skins; each item's text is the skin's name.
    ''' </summary>
    Private Sub SkinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlueToolStripMenuItem.Click, DarkBlueToolStripMenuItem.Click, CreepyOrangeToolStripMenuItem.Click, PukeToolStripMenuItem.Click, PinkToolStripMenuItem.Click, PiToolStripMenuItem.Click
        skin(LCase(sender.Text))
    End Sub

    ''' <summary>
    ''' The path is kept before loading, so that a broken skin's fallback to blue is what stays.
    ''' </summary>
    Private Sub LoadSkinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadSkinToolStripMenuItem.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Skin files (*.skin)|*.skin"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            My.Settings.skin = OpenFileDialog1.FileName
            LoadSkin(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub OtherSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherSettingsToolStripMenuItem.Click
        settings.Show()
    End Sub

    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        Me.TopMost = AlwaysOnTopToolStripMenuItem.Checked
    End Sub

    Private Sub DisplayAlbumArtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayAlbumArtToolStripMenuItem.Click
        Me.picAlbum.Visible = DisplayAlbumArtToolStripMenuItem.Checked And DisplayInfoBoxToolStripMenuItem.Checked
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("elite amp (.NET)" & vbCrLf & "A music player that a chat room steers.", MsgBoxStyle.Information, "About elite amp")
    End Sub
#End Region

End Class
