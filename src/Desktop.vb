Namespace DailyAlarmClock
''' <summary>
''' Opens a web page or a file with the desktop's own program. Mono finds xdg-open for a target that
''' is not a program but never starts it, so when the shell cannot open the target, xdg-open is
''' asked directly.
''' </summary>
Module Desktop
    Public Sub Open(ByVal target As String)
        Try
            Diagnostics.Process.Start(target)
        Catch ex As ComponentModel.Win32Exception
            Diagnostics.Process.Start("xdg-open", """" & target & """")
        End Try
    End Sub
End Module
End Namespace
