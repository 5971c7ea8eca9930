' Reads a line of chat text as a player command and answers in the chat. parse lowercases and
' filters the text, checks and strips the trigger character set in the Settings window, and splits
' the rest into a command word and its argument. It tries the custom commands in
' Settings.TreeView1 first, then the built-in commands, whose command words and reply templates
' are read from Settings.CS. Each built-in branch drives the WMA player control, changes the
' playlist ListBox1 and its related lists, or opens an aim: URI through Process.Start. Most
' branches end with a reply built by FormatCS, usually filled with the current artist and song
' labels, and only the first matching command runs.
Imports EliteAMP.prjTurnItUpBitch
Imports System.IO

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Runs at most one command for txt. Text without the required trigger, or an unknown command
    ''' word, returns without doing anything or replying.
    ''' </summary>
    Public Sub parse(ByVal txt As String)
        ' Declared at method level because the volume branch reads it after its For loop ends,
        ' when it is either the matched level or 101.
        Dim volume As Integer
        Dim Loop1 As Integer
        For Loop1 = 0 To 30
            ' Each pass lowercases the text and removes one control character from 0 to 30;
            ' character 31 stays because the range stops at 30.
            txt = Replace(LCase(txt), Chr(Loop1), "")
        Next Loop1
        For Loop1 = 123 To 255
            ' Removes characters 123 to 255, which drops the braces, the pipe, the tilde and all
            ' accented or extended characters before the command is matched.
            txt = Replace(LCase(txt), Chr(Loop1), "")
        Next Loop1
        ' An empty Settings.TextBox1 means every line is read as a command; otherwise the trigger
        ' must be present.
        If Len(Settings.TextBox1.Text) > 0 Then
            If Settings.triga.Checked = True Then
                ' With triga checked the trigger must be the first character, so with a trigger of
                ' "!" the text "!stop" becomes "stop". The single character taken from txt is
                ' compared with the whole of TextBox1.
                If Mid(txt, 1, 1) <> Settings.TextBox1.Text Then
                    Exit Sub
                Else
                    txt = Mid(txt, 2, Len(txt))
                End If
            Else
                ' With triga unchecked the trigger must be the last character, so "stop!" becomes
                ' "stop".
                If Strings.Right(txt, 1) <> Settings.TextBox1.Text Then
                    Exit Sub
                Else
                    txt = Mid(txt, 1, Len(txt) - 1)
                End If
            End If
        End If
        ' Splits at the first space only, so "play foo bar" gives words(0) "play" and words(1)
        ' "foo bar".
        Dim words As Array = Split(txt, " ", 2) ' get words
        ' Resplitting with an added space turns "stop" into "stop" and "", so later code can read
        ' words(1) without a bounds check.
        If UBound(words) = 0 Then words = Split(txt & " ", " ", 2) ' a command without its word gets an empty one
        ' Custom commands are checked before any built-in command, so a custom command using a
        ' built-in word hides the built-in one.
        For Loop1 = 0 To Settings.TreeView1.Nodes.Count - 1
            ' a custom command (Ctrl+N in the Settings window) sends its chat sends
            If Settings.TreeView1.Nodes(Loop1).Name Like "custom*" And words(0) = LCase(Settings.TreeView1.Nodes(Loop1).Text) Then
                ' Each child node of the matching custom node is one reply, sent in tree order
                ' with the current artist and song.
                For Each reply As TreeNode In Settings.TreeView1.Nodes(Loop1).Nodes
                    AIM_ChatSend(FormatCS(reply.Text, labArt.Text & " - " & labSong.Text, 0), True)
                Next
                Exit Sub
            End If
        Next

        ' A play command with an argument searches for it. Without an argument it resumes playback
        ' of the loaded media.
        If words(0) = Settings.CS("cmdplay").Text Then ' if it is a local song play request
            ' play the song
            If words(1) <> "" Then
                ' we also got other text
                TxtSearch.Text = words(1)
                ' The branch follows how many entries lstSearch holds right after the search text
                ' is set. One entry plays, none reports csplayerror with the term, and several
                ' bring the window up with the search panel for the user to choose.
                If lstSearch.Items.Count = 1 Then
                    Me.playfile(lstSearch.Items(0), True)
                    AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, "0"), True)
                ElseIf lstSearch.Items.Count = 0 Then
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csplayerror").Text, words(1), "0"), True)
                Else

                    PanSearch.Visible = True
                    Me.Show()
                    TopMost = True
                    AlwaysOnTopToolStripMenuItem.Checked = True
                    Me.BringToFront()
                    My.Settings.tray = False
                    ' The reply passes the number of matches as the third FormatCS argument.
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csplaymulti").Text, words(1), lstSearch.Items.Count), True)
                End If
            Else
                WMA.Ctlcontrols.play()
                AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, "0"), True)
            End If
        ElseIf txt = Settings.CS("cmdtray").Text Then
            ' go to tray, whats the point, youre not gonna use it.
            GoToTray()
            AIM_ChatSend(FormatCS(Settings.CS("cstray").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf words(0) = Settings.CS("cmdstop").Text Then
            WMA.Ctlcontrols.stop()
            AIM_ChatSend(FormatCS(Settings.CS("csstop").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf words(0) = Settings.CS("cmdplayed").Text Then
            AIM_ChatSend(FormatCS(Settings.CS("csplayed").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf words(0) = Settings.CS("cmdrandom").Text Then
            ' Splitting the empty string gives a one-element array holding "", so rand(0) can be
            ' appended to at once.
            Dim rand() As String = Split("", " ")
            If words(1) <> "" Then
                For Loop1 = 0 To ListBox1.Items.Count - 1
                    If InStr(LCase(ListBox1.Items(Loop1)), LCase(words(1))) Then
                        ' Matching playlist entries are joined with "|" as a separator, so "a" and
                        ' "b" give "a|b|".
                        rand(0) += ListBox1.Items(Loop1) & "|"
                    End If
                Next
                ' Because of the trailing "|", splitting "a|b|" gives "a", "b" and "".
                ' UBound(rand) therefore equals the match count, and no match at all leaves UBound
                ' 0.
                rand = Split(rand(0), "|")
                If UBound(rand) > 0 Then
                    ' UBound(rand) - 1 is the last real entry's index, which keeps the trailing
                    ' empty element out of the pick.
                    Me.playfile(rand(Me.RandomNumber(UBound(rand) - 1, 0)), True)
                    AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, 0), True)
                Else ' the term didnt match anything
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csrandom").Text, words(1), 0), True)
                End If
            ElseIf ListBox1.Items.Count > 0 Then
                ' With no term, a random entry of the whole playlist plays. An empty playlist
                ' falls through with no reply.
                Me.playfile(ListBox1.Items(Me.RandomNumber(ListBox1.Items.Count - 1, 0)), True)
                AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, 0), True)
            End If
        ElseIf words(0) = Settings.CS("cmdpause").Text Then
            WMA.Ctlcontrols.pause()
            AIM_ChatSend(FormatCS(Settings.CS("cspause").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf words(0) = Settings.CS("cmdprev").Text Then
            If history.Count = 0 Then
                AIM_ChatSend(FormatCS(Settings.CS("cspreverror").Text, labArt.Text & " - " & labSong.Text, 0), True)
            Else
                ' history is read with 1-based indexing, so history(history.Count) is the most
                ' recent entry. It is played with False and then removed, so repeated prev
                ' commands walk further back.
                Me.playfile(history(history.Count), False)
                history.Remove(history.Count)
                AIM_ChatSend(FormatCS(Settings.CS("csprev").Text, labArt.Text & " - " & labSong.Text, 0), True)
            End If
        ElseIf words(0) = Settings.CS("cmdclear").Text Then
            ' With no argument, or with "chat", the chat text is cleared. "playlist" empties
            ' ListBox1, list2 and TreeView1, and any other argument does nothing and sends no
            ' reply.
            If words(1) = "" Then
                API2.ClearChatText()
                AIM_ChatSend(FormatCS(Settings.CS("cschatclear").Text, labArt.Text & " - " & labSong.Text, 0), True)
            Else
                If words(1) = "playlist" Then
                    ListBox1.Items.Clear()
                    list2.Items.Clear() ' reset the search list
                    TreeView1.Nodes.Clear()
                    AIM_ChatSend(FormatCS(Settings.CS("csplaylistclear").Text, labArt.Text & " - " & labSong.Text, 0), True)
                ElseIf words(1) = "chat" Then
                    API2.ClearChatText()
                    AIM_ChatSend(FormatCS(Settings.CS("cschatclear").Text, labArt.Text & " - " & labSong.Text, 0), True)
                End If
            End If
        ElseIf words(0) = Settings.CS("cmdremove").Text Then
            If words(1) <> "" Then
                Dim counter As Integer
                Dim removed As String = Nothing
                ' Entries are only noted in this pass, not removed from ListBox1, so the loop's
                ' indexes stay valid while it runs.
                For Loop1 = 0 To ListBox1.Items.Count - 1
                    If InStr(LCase(ListBox1.Items(Loop1)), LCase(words(1))) Then
                        Me.RemoveItem(ListBox1.Items(Loop1))
                        ' Indexes are kept as a space-separated string. Matches at 1 and 4 give "1
                        ' 4 ", which splits into "1", "4" and "".
                        removed = removed & Loop1 & " "
                        counter = counter + 1
                    End If
                Next
                Dim indexes() As String = Split(removed, " ")
                ' Starting at UBound - 1 skips the trailing empty element, and going backward
                ' removes index 4 before 1, so earlier indexes do not shift.
                For Loop1 = UBound(indexes) - 1 To 0 Step -1
                    ListBox1.Items.Remove(ListBox1.Items(indexes(Loop1)))
                Next
                If counter > 0 Then
                    AIM_ChatSend(FormatCS(Settings.CS("csremove").Text, labArt.Text & " - " & labSong.Text, counter), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csremoveerror").Text, words(1), 0), True)
                End If
            End If
        ElseIf words(0) = Settings.CS("cmdmode").Text Then
            If words(1) <> "" Then
                ' shuffle, random and rnd are aliases. Shuffle checks the menu item and enables
                ' tmrRand, while repeat sets the player's loop mode from the repeat menu item's
                ' state.
                If words(1) = "shuffle" Or words(1) = "random" Or words(1) = "rnd" Then
                    ShuffleToolStripMenuItem.Checked = True
                    tmrRand.Enabled = True
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csmode").Text, words(1), 0), True)
                ElseIf words(1) = "repeat" Or words(1) = "loop" Or words(1) = "rep" Then
                    RepeatToolStripMenuItem.Checked = True
                    WMA.settings.setMode("loop", RepeatToolStripMenuItem.Checked)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csmode").Text, words(1), 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csmodeerror").Text, words(1), 0), True)
                End If
            End If
        ElseIf words(0) = Settings.CS("cmdxmode").Text Then
            ' The reverse of the mode command: the same aliases uncheck shuffle and disable
            ' tmrRand, or turn the player's loop mode off.
            If words(1) <> "" Then
                If words(1) = "shuffle" Or words(1) = "random" Or words(1) = "rnd" Then
                    ShuffleToolStripMenuItem.Checked = False
                    tmrRand.Enabled = False
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csxmode").Text, words(1), 0), True)
                ElseIf words(1) = "repeat" Or words(1) = "loop" Or words(1) = "rep" Then
                    RepeatToolStripMenuItem.Checked = False
                    WMA.settings.setMode("loop", RepeatToolStripMenuItem.Checked)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csxmode").Text, words(1), 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csxmodeerror").Text, words(1), 0), True)
                End If
            End If
        ElseIf txt = Settings.CS("cmdshow").Text Then
            Me.Show()
            My.Settings.tray = False
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            AIM_ChatSend(FormatCS(Settings.CS("csshow").Text, "", 0), True)
        ElseIf words(0) = Settings.CS("cmdvolume").Text Then
            ' Accepts only whole numbers from 0 to 100. "50" stops the loop at 50, while "150",
            ' "50.5" or "abc" never match, so the loop runs out and leaves volume at 101.
            For volume = 0 To 100
                If IsNumeric(words(1)) Then
                    If words(1) = volume Then
                        Exit For
                    End If
                End If
            Next

            ' 101 is the value the For loop leaves when no level matched, so it marks a bad
            ' argument.
            If volume = 101 Then
                AIM_ChatSend(Me.FormatCS(Settings.CS("csvolumeerror").Text, words(1), 0), True)
            Else
                WMA.settings.volume = volume
                AIM_ChatSend(Me.FormatCS(Settings.CS("csvolume").Text, words(1), 0), True)
            End If
        ElseIf words(0) = Settings.CS("cmdload").Text Then
            ' The playlist size before loading, so each reply can report how many entries the load
            ' added.
            Dim numofstuff As Integer = ListBox1.Items.Count
            Dim nameParts() As String = Split(words(1), ".")
            Dim filetypes() As String = Split("wma wav mp3 mp4 asf asx wmv", " ")
            Dim extension As String
            ' The extension is the text after the last dot. A path with no dot, such as a folder,
            ' gives the whole path as its extension, so it falls through to the Directory.Exists
            ' check.
            extension = nameParts(UBound(nameParts))
            ' The checks run in order: a skin file, a media file with an extension in filetypes, a
            ' .txt playlist, then a folder. Anything else reports csloaderror.
            If extension = "skin" Then
                If File.Exists(words(1)) = True Then
                    Me.LoadSkin(words(1))
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloadskin").Text, words(1), 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, words(1), 0), True)
                End If
            ElseIf Array.IndexOf(filetypes, extension) >= 0 Then
                If File.Exists(words(1)) = True Then
                    Me.loadFile(words(1))
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloadfile").Text, words(1), ListBox1.Items.Count - numofstuff), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, words(1), 0), True)
                End If
            ElseIf extension = "txt" Then
                If File.Exists(words(1)) = True Then
                    Me.LoadPlaylist(words(1))
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloadfile").Text, words(1), ListBox1.Items.Count - numofstuff), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, words(1), 0), True)
                End If
            ElseIf Directory.Exists(words(1)) = True Then
                AIM_ChatSend("Loading " & words(1), True) ' just for thrill (no more...)
                ' The folder is stored in folder.SelectedPath and fldr before LoadDir runs, and
                ' Timer1 is enabled afterward.
                folder.SelectedPath = words(1)
                fldr = words(1)
                Me.LoadDir(words(1))
                Timer1.Enabled = True
                AIM_ChatSend(Me.FormatCS(Settings.CS("csloadfile").Text, words(1), ListBox1.Items.Count - numofstuff), True)
            Else
                AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, words(1), 0), True)
            End If
        ElseIf words(0) = Settings.CS("cmdsave").Text Then
            ' Saves list2, not ListBox1, with one entry per line ending in CRLF. SaveFile's True
            ' or False result chooses the reply.
            Dim all As String = ""
            For Loop1 = 0 To list2.Items.Count - 1
                all += list2.Items(Loop1) & vbCrLf
            Next
            If SaveFile(all, words(1)) Then
                AIM_ChatSend(Me.FormatCS(Settings.CS("cssave").Text, words(1), list2.Items.Count), True)
            Else
                AIM_ChatSend(Me.FormatCS(Settings.CS("cssaveerror").Text, words(1), 0), True)
            End If
        ElseIf words(0) = Settings.CS("cmdclose").Text Then
            Me.Close()
        ElseIf words(0) = Settings.CS("cmdjoin").Text Then
            ' words is reused here: the argument splits on commas into a room and an optional
            ' exchange, so "room,4" adds an exchange of 4. The join command sends no chat reply.
            words = Split(words(1), ",")
            If UBound(words) = 0 Then
                Process.Start("aim:gochat?room=" & words(0))
            Else
                Process.Start("aim:gochat?room=" & words(0) & "&exchange=" & words(1))
            End If
        ElseIf words(0) = Settings.CS("cmdff").Text Then
            WMA.Ctlcontrols.fastForward()
            AIM_ChatSend(Me.FormatCS(Settings.CS("csff").Text, words(0), 0), True)
        ElseIf words(0) = Settings.CS("cmdfr").Text Then
            WMA.Ctlcontrols.fastReverse()
            AIM_ChatSend(Me.FormatCS(Settings.CS("csfr").Text, words(0), 0), True)
        ElseIf words(0) = Settings.CS("cmdforward").Text Then
            ' The argument is "minutes,seconds" or just seconds. "1,30" moves forward 60 * 1 + 30
            ' = 90 seconds, and "45" moves 45 seconds.
            words = Split(words(1), ",")
            Dim seconds As Double

            ' Only exactly two comma-separated parts are read as minutes and seconds. Any other
            ' count treats the first part as seconds, and an empty argument fails IsNumeric and
            ' reports csforwarderror.
            If UBound(words) = 1 Then
                If IsNumeric(words(0)) = True And IsNumeric(words(1)) = True Then
                    seconds = (60 * words(0)) + CDbl(words(1))
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition + seconds
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforward").Text, words(0) & " minute(s), " & words(1) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforwarderror").Text, words(0), 0), True)
                End If
            Else
                If IsNumeric(words(0)) = True Then
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition + words(0)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforward").Text, words(0) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforwarderror").Text, words(0), 0), True)
                End If
            End If
        ElseIf words(0) = Settings.CS("cmdback").Text Then
            ' The same parsing as the forward command, subtracting from the current position:
            ' "2,0" moves back 120 seconds.
            words = Split(words(1), ",")
            Dim seconds As Double
            If UBound(words) = 1 Then
                If IsNumeric(words(0)) = True And IsNumeric(words(1)) = True Then
                    seconds = (60 * words(0)) + CDbl(words(1))
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition - seconds
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csback").Text, words(0) & " minute(s), " & words(1) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csbackerror").Text, words(0), 0), True)
                End If
            Else
                If IsNumeric(words(0)) = True Then
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition - words(0)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csback").Text, words(0) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csbackerror").Text, words(0), 0), True)
                End If
            End If
        ElseIf words(0) = Settings.CS("cmdim").Text Then
            ' The argument is a screen name and an optional message after the first comma. The
            ' reply names the screen name from words(0).
            words = Split(words(1), ",")
            If UBound(words) = 0 Then
                Process.Start("aim:goim?screenname=" & words(0))
            Else
                Process.Start("aim:goim?screenname=" & words(0) & "&message=" & words(1))
            End If
            AIM_ChatSend(Me.FormatCS(Settings.CS("csim").Text, words(0), 0), True)
        ElseIf words(0) = Settings.CS("cmdaway").Text Then
            ' The rest of the text after the command word is put directly into the aim:goaway URI
            ' as the away message.
            Process.Start("aim:goaway?message=" & words(1))
            AIM_ChatSend(Me.FormatCS(Settings.CS("csaway").Text, words(1), 0), True)
        End If
    End Sub
End Class
