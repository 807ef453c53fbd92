Imports System.Globalization
Imports System.Reflection

' The tests share the forms of My.Forms, settings.xml beside the program, the BASS stand-in and the
' local time zone, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the main window opened as the program opens it, events raised as a user
''' raises them, answers to message boxes, what the BASS stand-in reports, and the local clock.
''' </summary>
Module Ui
    ReadOnly DayNames As String() = {"Sun", "Mon", "Tues", "Wed", "Thurs", "Fri", "Sat"}
    ReadOnly Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    ''' <summary>
    ''' A first start: no settings.xml, the real time zone, fresh default forms, and a disc in the
    ''' drive when a folder for it is given.
    ''' </summary>
    Function Started(Optional ByVal disc As String = Nothing) As CALRODOR
        Environment.SetEnvironmentVariable("BASS_CD_FOLDER", disc)
        Environment.SetEnvironmentVariable("TZ", Nothing)
        TimeZoneInfo.ClearCachedData()
        File.Delete(Path.Combine(Application.StartupPath, "settings.xml"))
        Return Reopened()
    End Function

    ''' <summary>
    ''' A folder standing for a disc whose tracks, in order, are copies of the given default sounds.
    ''' </summary>
    Function Disc(ByVal ParamArray sounds As String()) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        For track = 0 To sounds.Length - 1
            File.Copy(Path.Combine(Application.StartupPath, "Sounds", sounds(track)), Path.Combine(folder, (track + 1).ToString("00") & ".wav"))
        Next
        Return folder
    End Function

    ''' <summary>
    ''' A new start that keeps settings.xml: this thread's default forms are disposed and the main
    ''' window is shown again, which loads the settings.
    ''' </summary>
    Function Reopened() As CALRODOR
        My.MyProject.Forms.Alert = Nothing
        My.MyProject.Forms.CALRODOR = Nothing
        My.MyProject.Forms.CALRODOR.Show()
        Return My.MyProject.Forms.CALRODOR
    End Function

    ''' <summary>
    ''' A started window whose alarm for today, the first default sound, is sounding.
    ''' </summary>
    Function Sounding() As CALRODOR
        Dim clock = Started()
        Todays(clock, "SoundCheck").Checked = True
        Todays(clock, "SoundSelect").SelectedIndex = 0
        clock.TestButton.PerformClick()
        Return clock
    End Function

    ''' <summary>
    ''' Lets the window manager take the shown window in, minimises it and waits up to five seconds
    ''' for the answer to reach the program, asking again each second on a slow display.
    ''' Under Mono a window minimised before it has been taken in comes back Normal.
    ''' </summary>
    Sub Minimise(ByVal clock As CALRODOR)
        For pass = 1 To 110
            If pass Mod 20 = 11 Then clock.WindowState = FormWindowState.Minimized
            Application.DoEvents()
            Threading.Thread.Sleep(50)
            If pass >= 15 AndAlso Not clock.ShowInTaskbar Then Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' The control of today's tab with the given name, such as MonTime1 for Time1 on a Monday.
    ''' </summary>
    Function Todays(ByVal clock As CALRODOR, ByVal name As String) As Object
        Return GetType(CALRODOR).GetProperty(DayNames(Today.DayOfWeek) & name, Flags).GetValue(clock)
    End Function

    ''' <summary>
    ''' Calls the protected On… method of a control, so the event reaches the program's handlers.
    ''' </summary>
    Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Flags).Invoke(target, {e})
    End Sub

    Sub Press(ByVal target As Control, ByVal key As Keys)
        Raise(target, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' Runs the action and answers the modal box it opens with the named button, after typing the
    ''' given file name when it is a file dialog; returns a message box's message, or Nothing.
    ''' </summary>
    Function Answered(ByVal button As String, ByVal action As Action, Optional ByVal typed As String = Nothing) As String
        Dim message As String = Nothing
        Using watch As New Timer With {.Interval = 100}
            AddHandler watch.Tick, Sub()
                                       For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray()
                                           If typed IsNot Nothing Then box.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = typed
                                           message = CStr(box.GetType().GetField("msgbox_text", Flags)?.GetValue(box))
                                           box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                                       Next
                                   End Sub
            watch.Start()
            action()
        End Using
        Return message
    End Function

    ''' <summary>
    ''' What the BASS stand-in reports on standard error while the action runs.
    ''' </summary>
    Function Heard(ByVal action As Action) As String
        Dim before = Console.Error
        Dim report As New StringWriter
        Console.SetError(report)
        Try
            action()
        Finally
            Console.SetError(before)
        End Try
        Return report.ToString()
    End Function

    ''' <summary>
    ''' Moves the local clock to the given hour through the time zone, waits for the start of a
    ''' second, and returns the time as the time control writes it, so that a test can set an alarm
    ''' to this second and tick within it.
    ''' </summary>
    Function ClockAt(ByVal hour As Integer) As String
        Dim shift = (hour - DateTime.UtcNow.Hour + 24) Mod 24
        If shift > 14 Then shift -= 24
        Environment.SetEnvironmentVariable("TZ", "Etc/GMT" & If(shift > 0, "-", "+") & Math.Abs(shift))
        TimeZoneInfo.ClearCachedData()
        Do While DateTime.Now.Millisecond > 300
            Threading.Thread.Sleep(20)
        Loop
        Return DateTime.Now.ToString("hh:mm:ss tt", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' An executable in a new folder put first on the PATH, which writes its arguments to the
    ''' returned file when it runs.
    ''' </summary>
    Function FakeProgram(ByVal name As String) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim program = Path.Combine(folder, name)
        Directory.CreateDirectory(folder)
        File.WriteAllText(program, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & program & ".ran""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & program & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return program & ".ran"
    End Function

    ''' <summary>
    ''' The text a started program wrote, waiting up to ten seconds for it.
    ''' </summary>
    Function Written(ByVal file As String) As String
        For attempt = 1 To 100
            If IO.File.Exists(file) AndAlso IO.File.ReadAllText(file).EndsWith(vbLf) Then Return IO.File.ReadAllText(file).Trim()
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function
End Module
