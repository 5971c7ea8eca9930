Imports EliteAMP.prjTurnItUpBitch
Imports System.IO

Partial Public Class Form1
    Inherits Form

    Public Sub parse(ByVal txt As String)
        Dim ChatString As Integer
        Dim Loop1 As Integer
        For Loop1 = 0 To 30
            txt = Replace(LCase(txt), Chr(Loop1), "")
        Next Loop1
        For Loop1 = 123 To 255
            txt = Replace(LCase(txt), Chr(Loop1), "")
        Next Loop1
        If Len(Settings.TextBox1.Text) > 0 Then
            If Settings.triga.Checked = True Then
                If Mid(txt, 1, 1) <> Settings.TextBox1.Text Then
                    Exit Sub
                Else
                    txt = Mid(txt, 2, Len(txt))
                End If
            Else
                If Strings.Right(txt, 1) <> Settings.TextBox1.Text Then
                    Exit Sub
                Else
                    txt = Mid(txt, 1, Len(txt) - 1)
                End If
            End If
        End If
        Dim oldtxt As Array = Split(txt, " ", 2) ' get words
        If UBound(oldtxt) = 0 Then oldtxt = Split(txt & " ", " ", 2) ' a command without its word gets an empty one
        For Loop1 = 0 To Settings.TreeView1.Nodes.Count - 1
            ' a custom command (Ctrl+N in the Settings window) sends its chat sends
            If Settings.TreeView1.Nodes(Loop1).Name Like "custom*" And oldtxt(0) = LCase(Settings.TreeView1.Nodes(Loop1).Text) Then
                For Each reply As TreeNode In Settings.TreeView1.Nodes(Loop1).Nodes
                    AIM_ChatSend(FormatCS(reply.Text, labArt.Text & " - " & labSong.Text, 0), True)
                Next
                Exit Sub
            End If
        Next

        If oldtxt(0) = Settings.CS("cmdplay").Text Then ' if it is a local song play request
            ' play the song
            If oldtxt(1) <> "" Then
                ' we also got other text
                TxtSearch.Text = oldtxt(1)
                If lstSearch.Items.Count = 1 Then
                    Me.playfile(lstSearch.Items(0), True)
                    AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, "0"), True)
                ElseIf lstSearch.Items.Count = 0 Then
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csplayerror").Text, oldtxt(1), "0"), True)
                Else

                    PanSearch.Visible = True
                    Me.Show()
                    TopMost = True
                    AlwaysOnTopToolStripMenuItem.Checked = True
                    Me.BringToFront()
                    My.Settings.tray = False
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csplaymulti").Text, oldtxt(1), lstSearch.Items.Count), True)
                End If
            Else
                WMA.Ctlcontrols.play()
                AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, "0"), True)
            End If
        ElseIf txt = Settings.CS("cmdtray").Text Then
            ' go to tray, whats the point, youre not gonna use it.
            GoToTray()
            AIM_ChatSend(FormatCS(Settings.CS("cstray").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdstop").Text Then
            WMA.Ctlcontrols.stop()
            AIM_ChatSend(FormatCS(Settings.CS("csstop").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdplayed").Text Then
            AIM_ChatSend(FormatCS(Settings.CS("csplayed").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdrandom").Text Then
            Dim rand() As String = Split("", " ")
            If oldtxt(1) <> "" Then
                For Loop1 = 0 To ListBox1.Items.Count - 1
                    If InStr(LCase(ListBox1.Items(Loop1)), LCase(oldtxt(1))) Then
                        rand(0) += ListBox1.Items(Loop1) & "|"
                    End If
                Next
                rand = Split(rand(0), "|")
                If UBound(rand) > 0 Then
                    Me.playfile(rand(Me.RandomNumber(UBound(rand) - 1, 0)), True)
                    AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, 0), True)
                Else ' the term didnt match anything
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csrandom").Text, oldtxt(1), 0), True)
                End If
            ElseIf ListBox1.Items.Count > 0 Then
                Me.playfile(ListBox1.Items(Me.RandomNumber(ListBox1.Items.Count - 1, 0)), True)
                AIM_ChatSend(FormatCS(Settings.CS("csplay").Text, labArt.Text & " - " & labSong.Text, 0), True)
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdpause").Text Then
            WMA.Ctlcontrols.pause()
            AIM_ChatSend(FormatCS(Settings.CS("cspause").Text, labArt.Text & " - " & labSong.Text, 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdprev").Text Then
            If history.Count = 0 Then
                AIM_ChatSend(FormatCS(Settings.CS("cspreverror").Text, labArt.Text & " - " & labSong.Text, 0), True)
            Else
                Me.playfile(history(history.Count), False)
                history.Remove(history.Count)
                AIM_ChatSend(FormatCS(Settings.CS("csprev").Text, labArt.Text & " - " & labSong.Text, 0), True)
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdclear").Text Then
            If oldtxt(1) = "" Then
                API2.ClearChatText()
                AIM_ChatSend(FormatCS(Settings.CS("cschatclear").Text, labArt.Text & " - " & labSong.Text, 0), True)
            Else
                If oldtxt(1) = "playlist" Then
                    ListBox1.Items.Clear()
                    list2.Items.Clear() ' reset the search list
                    TreeView1.Nodes.Clear()
                    AIM_ChatSend(FormatCS(Settings.CS("csplaylistclear").Text, labArt.Text & " - " & labSong.Text, 0), True)
                ElseIf oldtxt(1) = "chat" Then
                    API2.ClearChatText()
                    AIM_ChatSend(FormatCS(Settings.CS("cschatclear").Text, labArt.Text & " - " & labSong.Text, 0), True)
                End If
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdremove").Text Then
            If oldtxt(1) <> "" Then
                Dim counter As Integer
                Dim data2 As String = Nothing
                For Loop1 = 0 To ListBox1.Items.Count - 1
                    If InStr(LCase(ListBox1.Items(Loop1)), LCase(oldtxt(1))) Then
                        Me.RemoveItem(ListBox1.Items(Loop1))
                        data2 = data2 & Loop1 & " "
                        counter = counter + 1
                    End If
                Next
                Dim test() As String = Split(data2, " ")
                For Loop1 = UBound(test) - 1 To 0 Step -1
                    ListBox1.Items.Remove(ListBox1.Items(test(Loop1)))
                Next
                If counter > 0 Then
                    AIM_ChatSend(FormatCS(Settings.CS("csremove").Text, labArt.Text & " - " & labSong.Text, counter), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csremoveerror").Text, oldtxt(1), 0), True)
                End If
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdmode").Text Then
            If oldtxt(1) <> "" Then
                If oldtxt(1) = "shuffle" Or oldtxt(1) = "random" Or oldtxt(1) = "rnd" Then
                    ShuffleToolStripMenuItem.Checked = True
                    tmrRand.Enabled = True
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csmode").Text, oldtxt(1), 0), True)
                ElseIf oldtxt(1) = "repeat" Or oldtxt(1) = "loop" Or oldtxt(1) = "rep" Then
                    RepeatToolStripMenuItem.Checked = True
                    WMA.settings.setMode("loop", RepeatToolStripMenuItem.Checked)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csmode").Text, oldtxt(1), 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csmodeerror").Text, oldtxt(1), 0), True)
                End If
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdxmode").Text Then
            If oldtxt(1) <> "" Then
                If oldtxt(1) = "shuffle" Or oldtxt(1) = "random" Or oldtxt(1) = "rnd" Then
                    ShuffleToolStripMenuItem.Checked = False
                    tmrRand.Enabled = False
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csxmode").Text, oldtxt(1), 0), True)
                ElseIf oldtxt(1) = "repeat" Or oldtxt(1) = "loop" Or oldtxt(1) = "rep" Then
                    RepeatToolStripMenuItem.Checked = False
                    WMA.settings.setMode("loop", RepeatToolStripMenuItem.Checked)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csxmode").Text, oldtxt(1), 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csxmodeerror").Text, oldtxt(1), 0), True)
                End If
            End If
        ElseIf txt = Settings.CS("cmdshow").Text Then
            Me.Show()
            My.Settings.tray = False
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            AIM_ChatSend(FormatCS(Settings.CS("csshow").Text, "", 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdvolume").Text Then
            For ChatString = 0 To 100
                If IsNumeric(oldtxt(1)) Then
                    If oldtxt(1) = ChatString Then
                        Exit For
                    End If
                End If
            Next

            If ChatString = 101 Then
                AIM_ChatSend(Me.FormatCS(Settings.CS("csvolumeerror").Text, oldtxt(1), 0), True)
            Else
                WMA.settings.volume = ChatString
                AIM_ChatSend(Me.FormatCS(Settings.CS("csvolume").Text, oldtxt(1), 0), True)
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdload").Text Then
            Dim numofstuff As Integer = ListBox1.Items.Count
            Dim filetype() As String = Split(oldtxt(1), ".")
            Dim filetypes() As String = Split("wma wav mp3 mp4 asf asx wmv", " ")
            Dim k As String
            k = filetype(UBound(filetype))
            If k = "skin" Then
                If File.Exists(oldtxt(1)) = True Then
                    Me.LoadSkin(oldtxt(1))
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloadskin").Text, oldtxt(1), 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, oldtxt(1), 0), True)
                End If
            ElseIf Array.IndexOf(filetypes, k) >= 0 Then
                If File.Exists(oldtxt(1)) = True Then
                    Me.loadFile(oldtxt(1))
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloadfile").Text, oldtxt(1), ListBox1.Items.Count - numofstuff), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, oldtxt(1), 0), True)
                End If
            ElseIf k = "txt" Then
                If File.Exists(oldtxt(1)) = True Then
                    Me.LoadPlaylist(oldtxt(1))
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloadfile").Text, oldtxt(1), ListBox1.Items.Count - numofstuff), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, oldtxt(1), 0), True)
                End If
            ElseIf Directory.Exists(oldtxt(1)) = True Then
                AIM_ChatSend("Loading " & oldtxt(1), True) ' just for thrill (no more...)
                folder.SelectedPath = oldtxt(1)
                fldr = oldtxt(1)
                Me.LoadDir(oldtxt(1))
                Timer1.Enabled = True
                AIM_ChatSend(Me.FormatCS(Settings.CS("csloadfile").Text, oldtxt(1), ListBox1.Items.Count - numofstuff), True)
            Else
                AIM_ChatSend(Me.FormatCS(Settings.CS("csloaderror").Text, oldtxt(1), 0), True)
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdsave").Text Then
            Dim all As String = ""
            For Loop1 = 0 To list2.Items.Count - 1
                all += list2.Items(Loop1) & vbCrLf
            Next
            If SaveFile(all, oldtxt(1)) Then
                AIM_ChatSend(Me.FormatCS(Settings.CS("cssave").Text, oldtxt(1), list2.Items.Count), True)
            Else
                AIM_ChatSend(Me.FormatCS(Settings.CS("cssaveerror").Text, oldtxt(1), 0), True)
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdclose").Text Then
            Me.Close()
        ElseIf oldtxt(0) = Settings.CS("cmdjoin").Text Then
            oldtxt = Split(oldtxt(1), ",")
            If UBound(oldtxt) = 0 Then
                Process.Start("aim:gochat?room=" & oldtxt(0))
            Else
                Process.Start("aim:gochat?room=" & oldtxt(0) & "&exchange=" & oldtxt(1))
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdff").Text Then
            WMA.Ctlcontrols.fastForward()
            AIM_ChatSend(Me.FormatCS(Settings.CS("csff").Text, oldtxt(0), 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdfr").Text Then
            WMA.Ctlcontrols.fastReverse()
            AIM_ChatSend(Me.FormatCS(Settings.CS("csfr").Text, oldtxt(0), 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdforward").Text Then
            oldtxt = Split(oldtxt(1), ",")
            Dim tester As String = Nothing

            If UBound(oldtxt) = 1 Then
                If IsNumeric(oldtxt(0)) = True And IsNumeric(oldtxt(1)) = True Then
                    tester = (60 * oldtxt(0)) + CDbl(oldtxt(1))
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition + tester
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforward").Text, oldtxt(0) & " minute(s), " & oldtxt(1) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforwarderror").Text, oldtxt(0), 0), True)
                End If
            Else
                If IsNumeric(oldtxt(0)) = True Then
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition + oldtxt(0)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforward").Text, oldtxt(0) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csforwarderror").Text, oldtxt(0), 0), True)
                End If
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdback").Text Then
            oldtxt = Split(oldtxt(1), ",")
            Dim tester As String = Nothing
            If UBound(oldtxt) = 1 Then
                If IsNumeric(oldtxt(0)) = True And IsNumeric(oldtxt(1)) = True Then
                    tester = (60 * oldtxt(0)) + CDbl(oldtxt(1))
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition - tester
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csback").Text, oldtxt(0) & " minute(s), " & oldtxt(1) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csbackerror").Text, oldtxt(0), 0), True)
                End If
            Else
                If IsNumeric(oldtxt(0)) = True Then
                    WMA.Ctlcontrols.currentPosition = WMA.Ctlcontrols.currentPosition - oldtxt(0)
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csback").Text, oldtxt(0) & " second(s)", 0), True)
                Else
                    AIM_ChatSend(Me.FormatCS(Settings.CS("csbackerror").Text, oldtxt(0), 0), True)
                End If
            End If
        ElseIf oldtxt(0) = Settings.CS("cmdim").Text Then
            oldtxt = Split(oldtxt(1), ",")
            If UBound(oldtxt) = 0 Then
                Process.Start("aim:goim?screenname=" & oldtxt(0))
            Else
                Process.Start("aim:goim?screenname=" & oldtxt(0) & "&message=" & oldtxt(1))
            End If
            AIM_ChatSend(Me.FormatCS(Settings.CS("csim").Text, oldtxt(0), 0), True)
        ElseIf oldtxt(0) = Settings.CS("cmdaway").Text Then
            Process.Start("aim:goaway?message=" & oldtxt(1))
            AIM_ChatSend(Me.FormatCS(Settings.CS("csaway").Text, oldtxt(1), 0), True)
        End If
    End Sub
End Class
