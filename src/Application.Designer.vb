Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            My.Settings.Reload()
            Me.MainForm = New Global.System.Windows.Forms.Form
        End Sub
    End Class
End Namespace
