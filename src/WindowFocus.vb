Namespace DailyAlarmClock
''' <summary>
''' Brings a window to the front with Windows Forms itself, as there is no user32 under Mono.
''' </summary>
Module WindowFocus
    Public Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Dim window As Control = Control.FromHandle(hWnd)
        If window Is Nothing Then Return False
        Dim form As Form = window.FindForm()
        form.BringToFront()
        form.Activate()
        Return True
    End Function
End Module
End Namespace
