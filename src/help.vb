''' <summary>
''' Form whose RichTextBox1 shows the command help RTF that Form1 loads.
''' </summary>
Public Class help

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged

    End Sub
End Class
