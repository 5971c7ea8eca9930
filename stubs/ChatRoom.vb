' Stand-in for the chat client's chat room, which this machine lacks. The chat room is a text file,
' one chat line each ("ScreenName: message"), at the path in the environment variable CHATROOM
' (chatroom.txt in the working directory when it is not set). A person takes part by appending a
' line to it.
Namespace prjTurnItUpBitch
    Public Module API2
        ''' <summary>The screen name that this program's own chat lines carry.</summary>
        Public Const ScreenName As String = "eliteamp"

        Private Function Room() As String
            Return If(Environment.GetEnvironmentVariable("CHATROOM"), "chatroom.txt")
        End Function

        Public Sub ChatSend(ByVal text As String)
            IO.File.AppendAllText(Room(), ScreenName & ": " & text & vbLf)
        End Sub

        ''' <summary>The lines of the chat, oldest first.</summary>
        Public Function ChatLines() As String()
            If Not IO.File.Exists(Room()) Then Return New String() {}
            Return IO.File.ReadAllText(Room()).Replace(vbCr, "").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Function

        Public Sub ClearChatText()
            IO.File.WriteAllText(Room(), "")
        End Sub
    End Module
End Namespace
