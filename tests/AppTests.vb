''' <summary>
''' Runs the app with no arguments, exits it on the first Windows Forms Idle event, and asserts that
''' the settings were saved exactly once.
''' </summary>
Public Class AppTests

    <Xunit.Fact>
    Public Sub SavesSettingsOnceOnExit()
        Dim saved = 0
        AddHandler My.Settings.SettingsSaving, Sub() saved += 1
        AddHandler Global.System.Windows.Forms.Application.Idle, Sub() Global.System.Windows.Forms.Application.Exit()
        My.Application.Run(New String() {})
        Xunit.Assert.Equal(1, saved)
    End Sub
End Class
