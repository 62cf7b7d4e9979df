''' <summary>
''' Checks that settings persist: one test saves through the application's shutdown path, and the
''' other checks that an explicit save keeps untouched settings at their defaults.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub ClosingTheProgramSavesTheSettings()
        My.Settings.SerialNumberSave = "saved at exit"
        ' OnShutdown is not public, so reflection runs it on My.Application.
        GetType(WindowsFormsApplicationBase).GetMethod("OnShutdown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(My.Application, Nothing)
        ' Reload replaces the in-memory values, so the assert reads what was stored.
        My.Settings.Reload()
        Assert.Equal("saved at exit", My.Settings.SerialNumberSave)
    End Sub

    <Fact>
    Public Sub SavingKeepsTheDefaultsOfTheSettingsNotChanged()
        Assert.Equal("http://helpdesk.example/ask/", My.Settings.TWURL)
        My.Settings.EmailSave = "me@example.org"
        My.Settings.Save()
        My.Settings.Reload()
        Assert.Equal("me@example.org", My.Settings.EmailSave)
        Assert.Equal("http://helpdesk.example/ask/", My.Settings.TWURL)
        Assert.Equal("http://uploads.example/k/upload/", My.Settings.ProxyURL)
        Assert.Equal("True", My.Settings.IsFree)
    End Sub
End Class
