''' <summary>
''' Runs a one-minute countdown to its end and checks the command line sent to shutdown.exe for the
''' force and restart choices. RunDown puts the stubs folder first on PATH and gives each run a
''' fresh temporary working directory to hold shutdown.log, so the two runs cannot read each other's
''' log.
''' </summary>
Public Class ShutdownTests

    ''' <summary>
    ''' Runs a countdown of 0 hours and 1 minute down to its end with the stand-in for shutdown.exe
    ''' first on PATH, and returns the line that the stand-in recorded.
    ''' </summary>
    Private Function RunDown(ByVal form As ShutdownForm) As String
        Dim stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
        Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

        form.TimeHours.Value = 0
        form.TimeMinutes.Value = 1
        form.ButtonStartCountdown.PerformClick()
        ' Sixty ticks reach 00:00:00 with the form still open; the 61st ends the countdown and
        ' disposes the form.
        Tick(form, 60)
        Assert.Equal("00:00:00", form.LabelSeconds.Text)
        Assert.False(form.IsDisposed)
        Tick(form, 1)
        Assert.True(form.IsDisposed)

        Dim log As String = ""
        ' Polls for about five seconds until the log ends with a line feed.
        For n As Integer = 1 To 50
            If File.Exists("shutdown.log") Then log = File.ReadAllText("shutdown.log")
            If log.EndsWith(vbLf) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return log.Trim()
    End Function

    <Fact>
    Public Sub CountdownEnd_ShutsDownOrRestarts()
        Dim form As New ShutdownForm()
        form.Show()
        form.CheckBoxClosePrograms.Checked = True
        ' Force alone gives -s -f; restart with force unchecked gives -r.
        Assert.Equal("shutdown.exe -s -f", RunDown(form))

        form = New ShutdownForm()
        form.Show()
        form.CheckBoxRestart.Checked = True
        form.CheckBoxClosePrograms.Checked = False
        Assert.Equal("shutdown.exe -r", RunDown(form))
    End Sub
End Class
