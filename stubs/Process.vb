' Stand-in for opening the chat client's "aim:" links (join a room, send an IM, set away), which
' this machine cannot open: Process.Start hands the link to the chat room stand-in as a chat line.
Public Class Process
    Public Shared Sub Start(ByVal link As String)
        prjTurnItUpBitch.API2.ChatSend(link)
    End Sub
End Class
