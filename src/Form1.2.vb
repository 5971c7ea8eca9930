' Loads a playlist of "path|name" lines into two lists and a running byte total, and strips HTML
' tags from text.
Imports WMPLib
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Functions"
    Public Function LoadPlaylist(ByVal file As String) As Boolean
        If IO.File.Exists(file) = True Then
            Dim thelist() As String = Split(GetFileContents(file, ""), vbCrLf)
            For i As Integer = 0 To UBound(thelist)
                Dim item As Array = Split(thelist(i), "|")
                ' Lines with fewer than two fields, including blank ones, are skipped, as are
                ' entries whose path no longer exists.
                If UBound(item) > 0 Then
                    If IO.File.Exists(item(0)) Then
                        ListBox1.Items.Add(item(1))
                        list2.Items.Add(thelist(i))
                        Dim fo As New IO.FileInfo(item(0))
                        ' thesize is never reset here, so repeated loads add up.
                        thesize = thesize + fo.Length
                    End If
                End If
            Next
        Else
            ' Returns before loadfiles runs.
            Return False
        End If
        loadfiles()
        Return True
    End Function
    Public Function RemoveHTMLTags(ByVal expression As String) As String
        ' The lazy match removes each tag separately, even across newlines: "<b>Hi</b> " becomes
        ' "Hi" after Trim.
        Dim regexp As String = "<(.|\n)*?>"
        Return System.Text.RegularExpressions.Regex.Replace(expression, regexp, String.Empty).Trim()
    End Function
#End Region


End Class
