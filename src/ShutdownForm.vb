''' <summary>
''' Runs a countdown that turns the chosen hours and minutes into seconds, decrements them once per
''' timer tick while showing hh:mm:ss, and then launches shutdown.exe to power off or restart the
''' computer. The hour, minute and language choices are kept in settings between runs. Picking a
''' language rewrites every caption and the start/stop texts that the toggle button uses. Minimizing
''' hides the form behind a tray icon, and closing while the countdown runs asks for confirmation
''' first.
''' </summary>
Public Class ShutdownForm

#Region " Variablen "
    ''' <summary>
    ''' Set at start to hours * 3600 + minutes * 60. Once it reaches 0, the next tick calls
    ''' Shutdown.
    ''' </summary>
    Dim SecondsLeft As Long
    ''' <summary>
    ''' Seconds field kept as text. It counts down on its own, separately from SecondsLeft, and is
    ''' reset to "60" on every start so the first tick shows 59.
    ''' </summary>
    Dim ss As String = "60"
    ''' <summary>
    ''' Overwritten by the language handler, so the start/stop toggle always shows the current
    ''' language.
    ''' </summary>
    Dim ButtonStartText As String = "Countdown starten"
    Dim ButtonStopText As String = "Countdown abbrechen"
#End Region
#Region " _Load "
    Private Sub ShutdownForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TimeHours.Value = My.Settings.CountHours
        TimeMinutes.Value = My.Settings.CountMinutes

        ' Language 1 means English. Otherwise the German captions from the form and fields stay as
        ' they are.
        If My.Settings.Language = 1 Then
            RadioButtonLangEnglish.Checked = True
            RadioButtonLangEnglish_CheckedChanged()
        End If
    End Sub
#End Region
#Region " _FormClosing "
    Private Sub ShutdownForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The prompt appears only while the countdown runs. Answering No cancels the close.
        If CountDown.Enabled = True Then
            Dim res As MsgBoxResult
            If RadioButtonLangEnglish.Checked = True Then
                res = MsgBox("Do you really want to close the program?" & vbLf & "(the countdown will be canceled and your pc will not shutdown)", MsgBoxStyle.YesNo)
            Else
                res = MsgBox("Möchten Sie das Programm wirklich schliessen?" & vbLf & "(Der Countdown wird abgebrochen und der PC nicht heruntergefahren)", MsgBoxStyle.YesNo)
            End If
            If res = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
        ' These settings are saved on every close attempt, including one cancelled just above.
        My.Settings.CountHours = Convert.ToInt32(TimeHours.Value)
        My.Settings.CountMinutes = Convert.ToInt32(TimeMinutes.Value)
    End Sub
#End Region
#Region " _Tick "
    Private Sub CountDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountDown.Tick
        ' At SecondsLeft = 1 the label shows 00:00:00. Shutdown runs on the next tick.
        If SecondsLeft > 0 Then
            SecondsLeft = SecondsLeft - 1
            ' Hours and minutes are derived from SecondsLeft after the decrement. For example,
            ' SecondsLeft = 5399 gives h = 1 and m = 89 - 60 = 29.
            Dim h As String = Int(SecondsLeft / 60 / 60)
            Dim m As String = Int((SecondsLeft / 60) - (h * 60))
            ' ss is text and VB converts it implicitly for the subtraction. For example, "05"
            ' becomes 4 and is then padded to "04", while "00" becomes "-1" and wraps below.
            ss = Int(ss - 1)

            If ss = "-1" Then
                ss = "59"
            End If

            If ss.Length = 1 Then
                ss = "0" & ss
            End If

            ' Hours can reach 24, so two digits always suffice.
            If h.Length = 1 Then
                h = "0" & h
            End If

            If m.Length = 1 Then
                m = "0" & m
            End If

            LabelSeconds.Text = h & ":" & m & ":" & ss
        Else
            ' Reached only on the tick after SecondsLeft hit 0, so the 00:00:00 display stays up
            ' for one tick.
            Shutdown()
        End If
    End Sub
#End Region
#Region " Sub Shutdown "
    Sub Shutdown()
        Dim erzwingen As String = "", neustarten As String

        ' The timer is stopped first so that no later tick calls Shutdown again, and so that
        ' Me.Close below skips the confirmation prompt.
        CountDown.Enabled = False

        If CheckBoxRestart.Checked = True Then
            neustarten = " -r"
        Else
            neustarten = " -s"
        End If

        If CheckBoxClosePrograms.Checked = True Then
            erzwingen = " -f"
        Else
            erzwingen = ""
        End If

        ' Restart plus force gives "shutdown.exe -r -f", while neither gives "shutdown.exe -s".
        ' The call does not wait for the process.
        Shell("shutdown.exe" & neustarten & erzwingen, AppWinStyle.MinimizedFocus, False)
        Me.Close()
    End Sub
#End Region
#Region " _Click buttonStart "
    Private Sub ButtonStartCountdown_Click() Handles ButtonStartCountdown.Click
        ' ss is reset on both start and stop, so a new run always begins its seconds field at 59.
        ss = "60"
        If CountDown.Enabled = False Then
            GroupBoxConfig.Enabled = False
            ButtonStartCountdown.Text = ButtonStopText
            ' For example, 1 hour 30 minutes gives 5400, and the first tick then shows 01:29:59.
            SecondsLeft = ((TimeHours.Value * 60) * 60) + (TimeMinutes.Value * 60)
            CountDown.Enabled = True
            GroupBoxInfo.Enabled = True
        Else
            CountDown.Enabled = False
            GroupBoxInfo.Enabled = False
            LabelSeconds.Text = ""
            ButtonStartCountdown.Text = ButtonStartText
            GroupBoxConfig.Enabled = True
        End If
    End Sub
#End Region
#Region " _Resize "
    Private Sub ShutdownForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The form stays hidden until the tray icon is double-clicked.
        If Me.WindowState = FormWindowState.Minimized Then
            NotifyIcon.Visible = True
            Me.Hide()
        End If
    End Sub
#End Region
#Region " _DoubleClick "
    Private Sub NotifyIcon_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.DoubleClick
        NotifyIcon.Visible = False
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub
#End Region
#Region " _ValueChanged Minutes "
    Private Sub TimeMinutes_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeMinutes.ValueChanged
        ' The minute bounds of -1 and 60 work as wrap sentinels. Stepping 2 h 59 up gives 3 h 00,
        ' and stepping 3 h 00 down gives 2 h 59.
        If TimeMinutes.Value = 60 Then
            TimeHours.Value = TimeHours.Value + 1
            TimeMinutes.Value = 0
        ElseIf TimeMinutes.Value = -1 Then
            TimeHours.Value = TimeHours.Value - 1
            TimeMinutes.Value = 59
        End If
    End Sub
#End Region
#Region " _ValueChanged Hours "
    Private Sub TimeHours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeHours.ValueChanged
        ' With 0 hours the minimum minute is 1, so the total can never be zero and minutes cannot
        ' borrow below zero. At 24 hours the maximum minute is 0, so 24:00 is the upper limit.
        If TimeHours.Value = 0 Then
            TimeMinutes.Minimum = 1
        Else
            TimeMinutes.Minimum = -1
        End If

        If TimeHours.Value = 24 Then
            TimeMinutes.Maximum = 0
        Else
            TimeMinutes.Maximum = 60
        End If
    End Sub
#End Region
#Region " CheckedChanged of the Language-Toggling-Buttons "
    ''' <summary>
    ''' Selecting the other radio button unchecks this one and raises this event, so the Else branch
    ''' applies German and stores language 0.
    ''' </summary>
    Private Sub RadioButtonLangEnglish_CheckedChanged() Handles RadioButtonLangEnglish.CheckedChanged
        If RadioButtonLangEnglish.Checked = True Then
            My.Settings.Language = 1
            GroupBoxConfig.Text = "Shutdown computer in"
            LabelConfigTimeAndMin.Text = "hours     and     minutes"
            CheckBoxClosePrograms.Text = "Force shutdown"
            CheckBoxRestart.Text = "Restart computer after shutdown"
            ButtonStartCountdown.Text = "start countdown"
            GroupBoxInfo.Text = "Time is left"

            ButtonStartText = "start countdown"
            ButtonStopText = "cancel countdown"

            If CountDown.Enabled = True Then
                ButtonStartCountdown.Text = "cancel countdown"
            End If
        Else
            My.Settings.Language = 0
            GroupBoxConfig.Text = "Computer herunterfahren in"
            LabelConfigTimeAndMin.Text = "Stunden     und     Minuten"
            CheckBoxClosePrograms.Text = "Herunterfahren erzwingen"
            CheckBoxRestart.Text = "Nach herunterfahren PC neu starten"
            ButtonStartCountdown.Text = "Countdown starten"
            GroupBoxInfo.Text = "Zeit bis zum Shutdown"

            ButtonStartText = "Countdown starten"
            ButtonStopText = "Countdown abbrechen"

            If CountDown.Enabled = True Then
                ButtonStartCountdown.Text = "Countdown abbrechen"
            End If
        End If
    End Sub
#End Region

End Class
