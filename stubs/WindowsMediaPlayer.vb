' Stand-in for the Windows Media Player ActiveX control (AxWMPLib, WMPLib), which this machine
' lacks. It renders and sounds nothing: it keeps the player's state and clock, and reads a media
' file's duration and tags through TagLibSharp.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Global.WMPLib
    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
    End Enum

    ''' <summary>A media file's facts: what the file does not hold is "" or 0.</summary>
    Public Class IWMPMedia
        Private ReadOnly info As New Dictionary(Of String, String)
        Public ReadOnly duration As Double

        Public Sub New(ByVal url As String)
            Try
                info("size") = New IO.FileInfo(url).Length.ToString()
                Using f As TagLib.File = TagLib.File.Create(url)
                    duration = f.Properties.Duration.TotalSeconds
                    info("artist") = f.Tag.FirstPerformer
                    info("name") = f.Tag.Title
                    info("album") = f.Tag.Album
                    info("genre") = f.Tag.FirstGenre
                End Using
            Catch ex As Exception
            End Try
        End Sub

        Public ReadOnly Property durationString() As String
            Get
                Return Format(Int(duration) \ 60, "00") & ":" & Format(Int(duration) Mod 60, "00")
            End Get
        End Property

        Public Function getItemInfo(ByVal name As String) As String
            Dim value As String = Nothing
            info.TryGetValue(name, value)
            Return If(value, "")
        End Function
    End Class

    Public Class IWMPSettings
        Public volume As Integer = 50
        Public mute As Boolean
        Friend loopMode As Boolean

        Public Sub setMode(ByVal mode As String, ByVal value As Boolean)
            If mode = "loop" Then loopMode = value
        End Sub
    End Class

    ''' <summary>The transport: the position runs with the clock at the play rate.</summary>
    Public Class IWMPControls
        Private ReadOnly player As AxWMPLib.AxWindowsMediaPlayer
        Private position As Double
        Private since As Date
        Private rate As Double = 1

        Friend Sub New(ByVal player As AxWMPLib.AxWindowsMediaPlayer)
            Me.player = player
        End Sub

        ''' <summary>
        ''' Runs the clock up to now: at the end the media starts over in loop mode, else it stops.
        ''' </summary>
        Friend Sub Advance()
            If player.state <> WMPPlayState.wmppsPlaying Then Exit Sub
            position += (Date.Now - since).TotalSeconds * rate
            since = Date.Now
            Dim length As Double = player.currentMedia.duration
            If position >= length Then
                If player.settings.loopMode And length > 0 Then
                    position = position Mod length
                Else
                    position = length
                    player.state = WMPPlayState.wmppsStopped
                End If
            ElseIf position < 0 Then
                position = 0
                rate = 1
            End If
        End Sub

        Public Property currentPosition() As Double
            Get
                Advance()
                Return position
            End Get
            Set(ByVal value As Double)
                If player.currentMedia Is Nothing Then Exit Property
                position = Math.Max(0, Math.Min(value, player.currentMedia.duration))
                since = Date.Now
            End Set
        End Property

        Private Sub Run(ByVal speed As Double)
            If player.currentMedia Is Nothing Then Exit Sub
            If player.state <> WMPPlayState.wmppsPlaying AndAlso position >= player.currentMedia.duration Then position = 0
            rate = speed
            since = Date.Now
            player.state = WMPPlayState.wmppsPlaying
        End Sub

        Public Sub play()
            Run(1)
        End Sub

        Public Sub fastForward()
            Run(5)
        End Sub

        Public Sub fastReverse()
            Run(-5)
        End Sub

        Public Sub pause()
            Advance()
            If player.state = WMPPlayState.wmppsPlaying Then player.state = WMPPlayState.wmppsPaused
        End Sub

        Public Sub [stop]()
            player.state = WMPPlayState.wmppsStopped
            position = 0
        End Sub
    End Class
End Namespace

Namespace Global.AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' A plain field that nothing here reads, while on AxHost the OcxState property passes the
        ''' saved control state to the ActiveX control; a value set on it has no effect in this
        ''' stub.
        ''' </summary>
        Public OcxState As AxHost.State
        Public ReadOnly settings As New WMPLib.IWMPSettings
        Public ReadOnly Ctlcontrols As WMPLib.IWMPControls
        Friend state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Private media As WMPLib.IWMPMedia
        Private path As String

        Public Sub New()
            Ctlcontrols = New WMPLib.IWMPControls(Me)
        End Sub

        ''' <summary>Loads the media and starts it, as the control's autoStart does.</summary>
        Public Property URL() As String
            Get
                Return path
            End Get
            Set(ByVal value As String)
                path = value
                media = New WMPLib.IWMPMedia(value)
                Ctlcontrols.stop()
                Ctlcontrols.play()
            End Set
        End Property

        Public ReadOnly Property currentMedia() As WMPLib.IWMPMedia
            Get
                Return media
            End Get
        End Property

        Public ReadOnly Property playState() As WMPLib.WMPPlayState
            Get
                Ctlcontrols.Advance()
                Return state
            End Get
        End Property

        ''' <summary>The loaded media when the URL is the one loaded, else the file read anew.</summary>
        Public Function newMedia(ByVal url As String) As WMPLib.IWMPMedia
            If url = path Then Return media
            Return New WMPLib.IWMPMedia(url)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
