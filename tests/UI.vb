Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one UI thread with a message loop, as the program runs, with its own chat
''' room file and settings; answers the modal dialogs that a job opens; makes media files.
''' </summary>
Public Module UI
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "eliteamp-tests")
    Public ReadOnly ChatRoom As String = Path.Combine(Folder, "chatroom.txt")
    Private host As Control
    Private dialogs As New List(Of String)

    ''' <summary>Runs the test body on the UI thread against a new main window that is shown.</summary>
    Public Sub Run(ByVal body As Action(Of Form1))
        If host Is Nothing Then
            Directory.CreateDirectory(Folder)
            Environment.SetEnvironmentVariable("CHATROOM", ChatRoom)
            Environment.SetEnvironmentVariable("Temp", Folder & "/")
            ' Mono's file dialog opens in the desktop folder and refuses a typed path when that folder is missing.
            Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Folder)
            Dim ready As New ManualResetEvent(False)
            Dim loop1 As New Thread(Sub()
                                        host = New Control()
                                        host.CreateControl()
                                        ready.Set()
                                        Application.Run()
                                    End Sub)
            loop1.SetApartmentState(ApartmentState.STA)
            loop1.IsBackground = True
            loop1.Start()
            ready.WaitOne()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        host.Invoke(Sub()
                        Try
                            EliteAMP.My.MySettings.Default.Reset()
                            EliteAMP.My.MyProject.Forms.settings = Nothing
                            File.WriteAllText(ChatRoom, "")
                            dialogs.Clear()
                            EliteAMP.My.MyProject.Forms.Form1 = Nothing
                            Dim main As Form1 = EliteAMP.My.MyProject.Forms.Form1
                            main.Show()
                            Try
                                body(main)
                            Finally
                                main.Dispose()
                            End Try
                        Catch ex As Exception
                            failure = ExceptionDispatchInfo.Capture(ex)
                        End Try
                    End Sub)
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Lets the message loop run until the condition holds, five seconds at most.</summary>
    Public Function Wait(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim ends As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > ends Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs a job that opens a modal dialog: types the answer into its file name box and presses
    ''' its OK or Open button, or closes a message box. Returns the titles of the dialogs seen.
    ''' </summary>
    Public Function Answer(ByVal job As Action, Optional ByVal typed As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim watch As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler watch.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       If Not open.Modal Or Not open.Visible Then Continue For
                                       seen.Add(open.Text)
                                       Dim box As Control = Find(open, Function(c) TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
                                       If box IsNot Nothing And typed IsNot Nothing Then box.Text = typed
                                       Dim ok As Button = Find(open, Function(c) TypeOf c Is Button AndAlso (c.Text = "OK" Or c.Text.Replace("&", "") = "Open"))
                                       If ok IsNot Nothing Then ok.PerformClick() Else open.Close()
                                       Exit For
                                   Next
                               End Sub
        watch.Start()
        Try
            job()
        Finally
            watch.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Raises a control's event as the mouse does, through its On... method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Private Function Find(ByVal parent As Control, ByVal fits As Func(Of Control, Boolean)) As Control
        For Each child As Control In parent.Controls
            If fits(child) Then Return child
            Dim inner As Control = Find(child, fits)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>The chat room's lines that this program sent, without its screen name.</summary>
    Public Function Replies() As String()
        Return File.ReadAllLines(ChatRoom).Where(Function(l) l.StartsWith("eliteamp: ")).Select(Function(l) l.Substring(10)).ToArray()
    End Function

    ''' <summary>Writes a silent WAV file of the given length, tagged when an artist is given.</summary>
    Public Function MakeSong(ByVal name As String, ByVal seconds As Double, Optional ByVal artist As String = Nothing, Optional ByVal title As String = Nothing, Optional ByVal album As String = Nothing, Optional ByVal genre As String = Nothing) As String
        Dim target As String = Path.Combine(Folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(target))
        Dim data As Integer = CInt(8000 * seconds) * 2
        Using w As New BinaryWriter(File.Create(target))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + data) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000) : w.Write(CShort(2)) : w.Write(CShort(16))
            w.Write("data".ToCharArray()) : w.Write(data) : w.Write(New Byte(data - 1) {})
        End Using
        If artist IsNot Nothing Then
            Using f As TagLib.File = TagLib.File.Create(target)
                Dim tag As TagLib.Tag = f.GetTag(TagLib.TagTypes.Id3v2, True)
                tag.Performers = {artist}
                tag.Title = title
                tag.Album = album
                tag.Genres = {genre}
                f.Save()
            End Using
        End If
        Return target
    End Function
End Module
