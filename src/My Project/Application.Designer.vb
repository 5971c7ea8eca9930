Namespace My
    ' The start: the application framework opens Form1 as the main form.
    Partial Friend Class MyApplication
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.EliteAMP.Form1
        End Sub
    End Class
End Namespace
