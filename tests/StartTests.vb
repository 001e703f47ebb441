<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Checks that ShutdownForm loads its language and time from My.Settings and that changes made in
''' the form are saved when the application run ends. Parallel test runs are disabled for the
''' assembly because the test classes share My.Settings, the process PATH and the current directory.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Load_AppliesSavedLanguageAndTime()
        My.Settings.Language = 1
        My.Settings.CountHours = 2
        My.Settings.CountMinutes = 15
        Using form As New ShutdownForm()
            form.Show()
            Assert.Equal("Shutdown computer in", form.GroupBoxConfig.Text)
            Assert.Equal("start countdown", form.ButtonStartCountdown.Text)
            Assert.Equal(2D, form.TimeHours.Value)
            Assert.Equal(15D, form.TimeMinutes.Value)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_AreKeptBetweenRuns()
        My.Settings.Language = 0
        My.Settings.CountHours = 1
        My.Settings.CountMinutes = 30
        My.Settings.Save()
        ' The Shown handler changes the language and time and then closes the form, which ends the
        ' run; Reload then reads what that run saved.
        Dim form As ShutdownForm = My.Forms.ShutdownForm
        AddHandler form.Shown, Sub()
                                   form.RadioButtonLangEnglish.PerformClick()
                                   form.TimeHours.Value = 3
                                   form.TimeMinutes.Value = 45
                                   form.Close()
                               End Sub
        My.Application.Run(New String() {})

        My.Settings.Reload()
        Assert.Equal(1, My.Settings.Language)
        Assert.Equal(3, My.Settings.CountHours)
        Assert.Equal(45, My.Settings.CountMinutes)
    End Sub
End Class
