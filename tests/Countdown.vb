''' <summary>
''' Raises the Tick event of the form's CountDown timer, as the running timer does once a second.
''' </summary>
Module Countdown
    Sub Tick(ByVal form As ShutdownForm, ByVal count As Integer)
        Dim onTick As MethodInfo = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
        For n As Integer = 1 To count
            onTick.Invoke(form.CountDown, New Object() {EventArgs.Empty})
        Next
    End Sub
End Module
