''' <summary>
''' Search window named by the unjoined SearchFilesToolStripMenuItem_Click; the menu item uses the
''' in-window search panel instead.
''' </summary>
Public Class Search
    Inherits System.Windows.Forms.Form

End Class
