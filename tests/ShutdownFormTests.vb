''' <summary>
''' Drives ShutdownForm in-process to check four things: that hours and minutes carry into each
''' other, that the start button toggles the countdown and which group box is enabled, that the
''' language radio buttons recaption the controls, and that minimizing hides the window behind the
''' tray icon. Each test gets its form from OpenForm, which writes a known language and time into
''' My.Settings before the form is shown. Timer ticks are raised through the Countdown module rather
''' than by waiting on the running timer.
''' </summary>
Public Class ShutdownFormTests

    ''' <summary>
    ''' Settings are written before the form is constructed and shown because showing it applies
    ''' them, so every test starts at German captions and 1:30.
    ''' </summary>
    Private Function OpenForm() As ShutdownForm
        My.Settings.Language = 0
        My.Settings.CountHours = 1
        My.Settings.CountMinutes = 30
        Dim form As New ShutdownForm()
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub Minutes_CarryIntoAndBorrowFromHours()
        Using form As ShutdownForm = OpenForm()
            ' With the opening 1:30, setting 60 minutes rolls over into 2:00; one DownButton step
            ' from 0 minutes then borrows an hour back, giving 1:59.
            form.TimeMinutes.Value = 60
            Assert.Equal(2D, form.TimeHours.Value)
            Assert.Equal(0D, form.TimeMinutes.Value)

            form.TimeMinutes.DownButton()
            Assert.Equal(1D, form.TimeHours.Value)
            Assert.Equal(59D, form.TimeMinutes.Value)
        End Using
    End Sub

    <Fact>
    Public Sub Hours_LimitTheMinutes()
        Using form As ShutdownForm = OpenForm()
            ' At 0 hours the minutes do not go below 1, so DownButton from 0:01 leaves 0:01; at 24
            ' hours the minutes are cleared, and UpButton on minutes neither adds nor carries.
            form.TimeHours.Value = 0
            form.TimeMinutes.Value = 1
            form.TimeMinutes.DownButton()
            Assert.Equal(0D, form.TimeHours.Value)
            Assert.Equal(1D, form.TimeMinutes.Value)

            form.TimeHours.Value = 24
            Assert.Equal(0D, form.TimeMinutes.Value)
            form.TimeMinutes.UpButton()
            Assert.Equal(24D, form.TimeHours.Value)
            Assert.Equal(0D, form.TimeMinutes.Value)
        End Using
    End Sub

    <Fact>
    Public Sub StartButton_StartsTheCountdown()
        Using form As ShutdownForm = OpenForm()
            ' One click starts the timer, locks the configuration box, enables the info box and
            ' turns the caption into the cancel text.
            form.ButtonStartCountdown.PerformClick()
            Assert.True(form.CountDown.Enabled)
            Assert.False(form.GroupBoxConfig.Enabled)
            Assert.True(form.GroupBoxInfo.Enabled)
            Assert.Equal("Countdown abbrechen", form.ButtonStartCountdown.Text)

            ' Ticks count down from 1:30:00: the first tick gives 1:29:59, 59 more give 1:29:00,
            ' and one more borrows a minute to reach 1:28:59.
            Tick(form, 1)
            Assert.Equal("01:29:59", form.LabelSeconds.Text)
            Tick(form, 59)
            Assert.Equal("01:29:00", form.LabelSeconds.Text)
            Tick(form, 1)
            Assert.Equal("01:28:59", form.LabelSeconds.Text)
            ' Stops the timer that the click started before the Using block disposes the form.
            form.CountDown.Enabled = False
        End Using
    End Sub

    <Fact>
    Public Sub SecondClick_CancelsTheCountdown()
        Using form As ShutdownForm = OpenForm()
            form.ButtonStartCountdown.PerformClick()
            Tick(form, 1)
            ' The second click, after one tick, cancels the countdown: the timer stops, the
            ' remaining-time label is emptied, and the group boxes and caption return to their
            ' state before the start.
            form.ButtonStartCountdown.PerformClick()
            Assert.False(form.CountDown.Enabled)
            Assert.Equal("", form.LabelSeconds.Text)
            Assert.True(form.GroupBoxConfig.Enabled)
            Assert.False(form.GroupBoxInfo.Enabled)
            Assert.Equal("Countdown starten", form.ButtonStartCountdown.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LanguageButtons_SwitchTheTexts()
        Using form As ShutdownForm = OpenForm()
            ' Clicking a language stores it in My.Settings immediately; the button caption follows
            ' both the language and the countdown state, so switching to German while the
            ' countdown runs gives the German cancel text.
            form.RadioButtonLangEnglish.PerformClick()
            Assert.Equal(1, My.Settings.Language)
            Assert.Equal("Shutdown computer in", form.GroupBoxConfig.Text)
            Assert.Equal("hours     and     minutes", form.LabelConfigTimeAndMin.Text)
            Assert.Equal("Force shutdown", form.CheckBoxClosePrograms.Text)
            Assert.Equal("Restart computer after shutdown", form.CheckBoxRestart.Text)
            Assert.Equal("Time is left", form.GroupBoxInfo.Text)
            Assert.Equal("start countdown", form.ButtonStartCountdown.Text)
            form.ButtonStartCountdown.PerformClick()
            Assert.Equal("cancel countdown", form.ButtonStartCountdown.Text)

            form.RadioButtonLangGerman.PerformClick()
            Assert.Equal(0, My.Settings.Language)
            Assert.Equal("Computer herunterfahren in", form.GroupBoxConfig.Text)
            Assert.Equal("Stunden     und     Minuten", form.LabelConfigTimeAndMin.Text)
            Assert.Equal("Herunterfahren erzwingen", form.CheckBoxClosePrograms.Text)
            Assert.Equal("Nach herunterfahren PC neu starten", form.CheckBoxRestart.Text)
            Assert.Equal("Zeit bis zum Shutdown", form.GroupBoxInfo.Text)
            Assert.Equal("Countdown abbrechen", form.ButtonStartCountdown.Text)
            form.ButtonStartCountdown.PerformClick()
            Assert.Equal("Countdown starten", form.ButtonStartCountdown.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Minimizing_HidesTheFormInTheTray()
        Using form As ShutdownForm = OpenForm()
            form.WindowState = FormWindowState.Minimized
            ' Pumps the message queue up to 50 times, 100 ms apart, and stops as soon as the form
            ' is no longer visible, allowing about five seconds to hide.
            For n As Integer = 1 To 50
                Application.DoEvents()
                If Not form.Visible Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.False(form.Visible)
            Assert.True(form.NotifyIcon.Visible)
        End Using
    End Sub
End Class
