Public Class SettingsTests

    <Fact>
    Public Sub ClosingTheProgramSavesTheSettings()
        My.Settings.SerialNumberSave = "saved at exit"
        GetType(WindowsFormsApplicationBase).GetMethod("OnShutdown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(My.Application, Nothing)
        My.Settings.Reload()
        Assert.Equal("saved at exit", My.Settings.SerialNumberSave)
    End Sub
End Class
