''' <summary>
''' Runs the application, closes its first open form once the message loop goes idle, and asserts
''' that settings saving was raised.
''' </summary>
Public Class AppTests
    <Fact>
    Public Sub SavesSettingsWhenTheMainWindowCloses()
        Dim saved = False
        AddHandler My.Settings.SettingsSaving, Sub() saved = True
        ' Idle is raised only after the message loop starts, so a form exists to close here.
        AddHandler System.Windows.Forms.Application.Idle, Sub() My.Application.OpenForms(0).Close()
        My.Application.Run(New String() {})
        Assert.True(saved)
    End Sub
End Class
