''' <summary>Job 8: the settings page.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub AppliedSettingsSurviveAReload()
        Desktop.Reset()
        Dim u As New UserSettings
        u.Show()
        u.checkboxRecurseSubDirectories.Checked = True
        u.checkboxOpenfileconversion.Checked = False
        u.comboboxAfterConversion.SelectedIndex = 1
        u.comboboxThreads.SelectedIndex = 2
        u.comboboxLanguage.SelectedItem = CalnoLio.My.Resources.French
        u.btnApply.PerformClick()
        ' Reload reads the settings back from where they are saved, so the assertions see what
        ' Apply stored and not only values held in memory.
        CalnoLio.My.Settings.Reload()
        Assert.True(CalnoLio.My.Settings.RecurseSubDirectories)
        Assert.False(CalnoLio.My.Settings.OpenConvertedFile)
        Assert.Equal(1, CalnoLio.My.Settings.afterConversion)
        Assert.Equal(2, CalnoLio.My.Settings.Threads)
        Assert.Equal(CalnoLio.My.Resources.French, CalnoLio.My.Settings.Language)
        ' Apply shows exactly one message, which begins with the only-next-time notice.
        Assert.StartsWith(CalnoLio.My.Resources.applysettingsonlynexttime, Desktop.Messages.Single())
        u.Dispose()
    End Sub
End Class
