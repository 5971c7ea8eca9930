''' <summary>
''' Dialog about the current skin: its name in the title, its about text and its picture.
''' </summary>
Public Class SkinAbout

End Class
