Namespace My
    ''' <summary>
    ''' The start of the Daily Alarm Clock: My.Application opens the default instance of CALRODOR,
    ''' the same one that Alert and Ini_Handler reach as CALRODOR.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DailyAlarmClock.CALRODOR
        End Sub
    End Class
End Namespace
