''' <summary>
''' Starts the application, closes its first open form once idle, and checks that shutting down
''' raised the SettingsSaving event.
''' </summary>
Public Class AppTests

    <Fact>
    Public Sub SavesSettingsWhenTheMainWindowCloses()
        Dim saved = False
        AddHandler Global.My.MySettings.Default.SettingsSaving, Sub() saved = True
        AddHandler Application.Idle, Sub() If Application.OpenForms.Count > 0 Then Application.OpenForms(0).Close()
        Global.My.MyApplication.Main(New String() {})
        Assert.True(saved)
    End Sub
End Class
