Imports System.IO

Public Class ChatTests
    ''' <summary>
    ''' VB's default instance of the settings form. Form1's OtherSettingsToolStripMenuItem_Click
    ''' shows this same instance, so edits made through it here are the ones parse sees.
    ''' </summary>
    Private ReadOnly Property Settings As settings
        Get
            Return EliteAMP.My.MyProject.Forms.settings
        End Get
    End Property

    ''' <summary>Loads "Band - One" (tagged, two minutes), "Band - Two" and "Solo" by chat.</summary>
    Private Function LoadMusic(ByVal main As Form1) As String
        Dim music As String = Path.Combine(UI.Folder, "chatmusic")
        If Directory.Exists(music) Then Directory.Delete(music, True)
        ' loadFile takes each title from the file name without its extension. loadfiles then puts
        ' "Band - One" and "Band - Two" under a root "Band", and "Solo" becomes a root of its own.
        UI.MakeSong("chatmusic/Band - One.wav", 120, "Band", "One", "First", "Rock")
        UI.MakeSong("chatmusic/Band - Two.wav", 1)
        UI.MakeSong("chatmusic/Solo.wav", 1)
        main.parse("load " & music)
        Return music
    End Function

    ''' <summary>Sends each chat line through parse and returns the replies that it brought.</summary>
    Private Function Say(ByVal main As Form1, ByVal ParamArray lines() As String) As String()
        ' The reply count is taken before the lines are sent, so the slice holds only the replies
        ' these lines brought. This holds as long as earlier replies stay in place.
        Dim before As Integer = UI.Replies().Length
        For Each line As String In lines
            main.parse(line)
        Next
        Return UI.Replies().Skip(before).ToArray()
    End Function

    <Fact>
    Public Sub PlayPauseStopAndWhatIsPlaying()
        UI.Run(Sub(main)
                   LoadMusic(main)
                   ' The assertion expects these two to be the only replies so far. Three songs
                   ' load because LoadDir accepts "wav" among its extensions.
                   Assert.Equal({"Loading " & Path.Combine(UI.Folder, "chatmusic"), "</b>Loaded <b>3</b> song(s)"}, UI.Replies())
                   Dim playing() As String = Say(main, "play one")
                   ' The size part is compared with labSize.Text as the form shows it, so the test
                   ' does not depend on how the size is worded.
                   Assert.Equal({"</b>Playing <b>One</b> by <b>Band</b> from the album <b>First</b> which is <b>" & main.labSize.Text}, playing)
                   Assert.EndsWith("Band - One.wav", main.WMA.URL)
                   Assert.Equal({"</b>Could not find any music matching <b>zzz"}, Say(main, "play zzz"))
                   ' "band" matches both "Band - One" and "Band - Two". With two matches nothing
                   ' plays, and the choices are shown in PanSearch instead.
                   Assert.Equal({"<b>2</b> selections matching <b>band</b>, displaying choices"}, Say(main, "play band"))
                   Assert.True(main.PanSearch.Visible)
                   Assert.Equal({"</b>media has been paused"}, Say(main, "pause"))
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, main.WMA.playState)
                   Say(main, "play")
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, main.WMA.playState)
                   Assert.Equal({"</b>media stopped"}, Say(main, "stop"))
                   Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, main.WMA.playState)
                   ' After stop the loaded media is still "Band - One", so the now-playing query
                   ' still names it.
                   Assert.StartsWith("</b>Playing <b>One</b>", Say(main, "p?")(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub RandomAndPrevWalkTheHistory()
        UI.Run(Sub(main)
                   LoadMusic(main)
                   ' Right after loading nothing has played, so the history is empty.
                   Assert.Equal({"</b>there are no previous items to play"}, Say(main, "prev"))
                   Assert.Equal({"</b>Could not find any music matching <b>zzz"}, Say(main, "random zzz"))
                   ' A single match makes these picks certain. Because playing is still "" at this
                   ' point, playfile adds nothing to the history for the first song.
                   Say(main, "random solo")
                   Assert.EndsWith("Solo.wav", main.WMA.URL)
                   Say(main, "random two")
                   Assert.EndsWith("Band - Two.wav", main.WMA.URL)
                   ' Trace: after "random two" the history holds Solo. After this random it holds
                   ' Solo and Band - Two. Each prev then steps back without adding to the history
                   ' (Band - Two, then Solo), and the third prev finds it empty.
                   Say(main, "random")
                   Assert.Contains(Path.GetFileName(main.WMA.URL), {"Band - One.wav", "Band - Two.wav", "Solo.wav"})
                   Say(main, "prev")
                   Assert.EndsWith("Band - Two.wav", main.WMA.URL)
                   Say(main, "prev")
                   Assert.EndsWith("Solo.wav", main.WMA.URL)
                   Assert.Equal({"</b>there are no previous items to play"}, Say(main, "prev"))
               End Sub)
    End Sub

    <Fact>
    Public Sub VolumeAndPositionCommandsCheckTheirValues()
        UI.Run(Sub(main)
                   LoadMusic(main)
                   ' The song is paused so its position does not run with the clock while the
                   ' forward and back steps are checked.
                   Say(main, "play one", "pause")
                   ' 101 is rejected, so the accepted range stops at 100. The volume stays at the
                   ' 40 set before.
                   Assert.Equal({"</b>volume has been set to <b>40", "<b>loud</b> is not a valid value", "<b>101</b> is not a valid value"}, Say(main, "volume 40", "volume loud", "volume 101"))
                   Assert.Equal(40, main.WMA.settings.volume)
                   ' A missing value is rejected the same way as a wrong one. For volume, the
                   ' value in the reply is simply empty.
                   Assert.Equal({"<b></b> is not a valid value", "The time is not valid", "The time is not valid"}, Say(main, "volume", "forward", "back"))
                   Assert.Equal({"Set media position forward by 1 minute(s), 10 second(s)", "Set media position back by 5 second(s)", "The time is not valid", "The time is not valid"}, Say(main, "forward 1,10", "back 5", "forward a,b", "back x"))
                   ' 1 minute 10 seconds forward gives 70 s, and 5 back gives 65 s. This fits
                   ' inside the 120-second song, so the setter's clamp to 0 to duration does not
                   ' change it. The 1 is xUnit's count of decimal places, not a tolerance in
                   ' seconds.
                   Assert.Equal(65, main.WMA.Ctlcontrols.currentPosition, 1)
                   ' ff runs the clock at five times the rate from about 65 s, so the position
                   ' passes 67 s within about half a second.
                   Assert.Equal({"Fast forwarding..."}, Say(main, "ff"))
                   Assert.True(UI.Wait(Function() main.WMA.Ctlcontrols.currentPosition > 67))
                   ' fr sets the rate to -5. The position falls below 60 s in about a second, and
                   ' Advance would clamp it at 0.
                   Assert.Equal({"Fast reversing..."}, Say(main, "fr"))
                   Assert.True(UI.Wait(Function() main.WMA.Ctlcontrols.currentPosition < 60))
               End Sub)
    End Sub

    <Fact>
    Public Sub ModeAndXmodeSetShuffleAndRepeat()
        UI.Run(Sub(main)
                   ' No songs are loaded in this test, because modes do not need any.
                   Assert.Equal({"</b>The requested mode has been set", "</b>The requested mode has been set", "</b>fast is not a valid mode"}, Say(main, "mode shuffle", "mode repeat", "mode fast"))
                   Assert.True(main.ShuffleToolStripMenuItem.Checked And main.tmrRand.Enabled And main.RepeatToolStripMenuItem.Checked)
                   ' "rnd" is accepted by xmode and clears shuffle, as the later assertion shows.
                   Assert.Equal({"</b>The requested mode has been unset", "</b>The requested mode has been unset", "</b>fast is not a valid mode"}, Say(main, "xmode repeat", "xmode rnd", "xmode fast"))
                   Assert.False(main.RepeatToolStripMenuItem.Checked Or main.ShuffleToolStripMenuItem.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub RemoveSaveClearAndLoadAPlaylist()
        UI.Run(Sub(main)
                   Dim music As String = LoadMusic(main)
                   ' Only "Band - Two" matches "two", so one item goes. The ListBox keeps the
                   ' other two titles in their order.
                   Assert.Equal({"<b>1</b> item(s) removed", "</b>Could not find any music matching <b>zzz"}, Say(main, "remove two", "remove zzz"))
                   Assert.Equal({"Band - One", "Solo"}, main.ListBox1.Items.Cast(Of String).ToArray())
                   ' The folder "nowhere" does not exist, so File.WriteAllText throws inside
                   ' SaveFile, which returns False.
                   Assert.Equal({"</b>The playlist has been saved successfully", "</b>The path wasn't found"}, Say(main, "save " & music & "/list.txt", "save " & music & "/nowhere/list.txt"))
                   Assert.Equal({"</b>The playlist has been cleared"}, Say(main, "clear playlist"))
                   Assert.Equal(0, main.TreeView1.Nodes.Count + main.ListBox1.Items.Count)
                   Assert.Equal({"</b>Loaded <b>2</b> song(s)", "</b>The path wasn't found", "</b>The path wasn't found", "</b>The path wasn't found"}, Say(main, "load " & music & "/list.txt", "load " & music & "/missing.wav", "load " & music & "/nothing", "load"))
                   Assert.Equal(2, main.TreeView1.Nodes.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowAndChatClientCommands()
        UI.Run(Sub(main)
                   Assert.Equal({"</b>elite amp has been sent to the tray"}, Say(main, "tray"))
                   Assert.False(main.Visible)
                   Assert.Equal({"</b>Showing elite amp"}, Say(main, "show"))
                   Assert.True(main.Visible And Not EliteAMP.My.MySettings.Default.tray)
                   ' Process.Start in the stubs passes each link to API2.ChatSend, which is why
                   ' the links are expected among the replies. A second part after a comma becomes
                   ' the exchange or the IM message.
                   Assert.Equal({"aim:gochat?room=myroom", "aim:gochat?room=myroom&exchange=5", "aim:goim?screenname=buddy&message=hi", "Opened IM session with <b>buddy", "aim:goaway?message=brb", "Away message set ""<b>brb</b>"""},
                                Say(main, "join myroom", "join myroom,5", "sendim buddy,hi", "setaway brb"))
                   Assert.Equal({"aim:gochat?room=", "aim:goaway?message=", "Away message set ""<b></b>"""}, Say(main, "join", "setaway"))
                   ' ClearChatText empties the room file, so the confirmation that follows is its
                   ' only line.
                   main.parse("clear chat")
                   Assert.Equal({"eliteamp: </b>The chat has been cleared"}, File.ReadAllLines(UI.ChatRoom))
                   ' A line from another screen name is wiped too. "clear" alone works like "clear
                   ' chat".
                   File.AppendAllText(UI.ChatRoom, "someone: hi" & vbLf)
                   main.parse("clear")
                   Assert.Equal({"eliteamp: </b>The chat has been cleared"}, File.ReadAllLines(UI.ChatRoom))
                   ' The close command is expected to dispose the main form.
                   main.parse("close")
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub TriggerAscendingAndDescending()
        UI.Run(Sub(main)
                   Settings.TextBox1.Text = "."
                   ' Each pair of lines brings a single reply, so only one spelling matches the
                   ' trigger. Checking trigd changes which spelling that is.
                   Assert.Equal({"</b>media has been paused"}, Say(main, "pause", ".pause"))
                   Settings.trigd.Checked = True
                   Assert.Equal({"</b>media has been paused"}, Say(main, ".pause", "pause."))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChatSendOffOrNoneSendsNothing()
        UI.Run(Sub(main)
                   ' The first click turns Chat Send off, and AIM_ChatSend with obey exits. The
                   ' second click turns it back on, and the "none" send text then silences pause.
                   main.ChatSendingToolStripMenuItem.PerformClick()
                   Assert.Empty(Say(main, "pause"))
                   main.ChatSendingToolStripMenuItem.PerformClick()
                   Settings.CS("cspause").Text = "none"
                   Assert.Empty(Say(main, "pause"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChatScanReadsNewLinesOfOthersOnly()
        UI.Run(Sub(main)
                   ' This line is skipped either way: it may be standing at the first tick, and it
                   ' starts with API2.ScreenName and ":".
                   File.AppendAllText(UI.ChatRoom, "eliteamp: pause" & vbLf)
                   Assert.False(UI.Wait(Function() UI.Replies().Length > 1, 0.5))
                   ' tmrChat_Tick reads one line per tick. The two lines therefore give two more
                   ' replies on separate ticks, and the font tags are expected not to stop the
                   ' first line.
                   File.AppendAllText(UI.ChatRoom, "someone: <font>volume 30</font>" & vbLf & "someone: volume 30" & vbLf)
                   Assert.True(UI.Wait(Function() UI.Replies().Length = 3))
                   Assert.Equal(30, main.WMA.settings.volume)
                   main.EnableChatScanToolStripMenuItem.PerformClick()
                   File.AppendAllText(UI.ChatRoom, "someone: volume 20" & vbLf)
                   Assert.False(UI.Wait(Function() UI.Replies().Length > 3, 0.5))
                   ' Turning the scan back on sets chatread to -1. The "volume 20" line that came
                   ' while the scan was off is then taken as read, so no reply comes and the
                   ' volume stays 30.
                   main.EnableChatScanToolStripMenuItem.PerformClick()
                   Assert.False(UI.Wait(Function() UI.Replies().Length > 3, 0.5))
                   Assert.Equal(30, main.WMA.settings.volume)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomCommandAndEditsAreSavedAndBroughtBack()
        UI.Run(Sub(main)
                   Settings.Show()
                   ' The first new node is custom23, after the 23 nodes the tree already holds, as
                   ' Skip(23) implies.
                   UI.Raise(Settings.TreeView1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.N))
                   Dim custom As TreeNode = Settings.TreeView1.Nodes("custom23")
                   custom.Text = "hello"
                   custom.Nodes(0).Text = "hi %artist"
                   Settings.CS("cmdpause").Text = "hold"
                   UI.Raise(Settings.TreeView1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.N))
                   UI.Raise(Settings.TreeView1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.N))
                   Settings.TreeView1.SelectedNode = Settings.TreeView1.Nodes("custom24")
                   UI.Raise(Settings.TreeView1, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                   Settings.TreeView1.SelectedNode = Settings.TreeView1.Nodes("cmdclose")
                   ' The final count of 26, 23 built-in plus three custom, shows that deleting the
                   ' built-in cmdclose leaves it in place. It also shows that the deleted
                   ' custom24's number is not reused.
                   UI.Raise(Settings.TreeView1, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                   UI.Raise(Settings.TreeView1, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.N))
                   Assert.Equal({"custom23", "custom25", "custom26"}, Settings.TreeView1.Nodes.Cast(Of TreeNode).Skip(23).Select(Function(n) n.Name).ToArray())
                   Settings.Button1.PerformClick()
                   ' Three lines bring two replies, so once the command text is renamed, only one
                   ' of "hold" and "pause" still pauses.
                   Assert.Equal({"hi artist", "</b>media has been paused"}, Say(main, "hello", "hold", "pause"))
                   ' Reloading the saved settings must bring back the renamed command, all 26
                   ' nodes and the custom text with its %artist intact.
                   EliteAMP.My.MySettings.Default.Reload()
                   Assert.Equal("hold", Settings.CS("cmdpause").Text)
                   Assert.Equal(26, Settings.TreeView1.Nodes.Count)
                   Assert.Equal("hi %artist", Settings.CS("custom23").Nodes(0).Text)
               End Sub)
    End Sub
End Class
