''' <summary>
''' The alarm: Timer1 matching the clock, the sounds it plays and fades, and the Alert window's
''' turning off, snooze and passcode.
''' </summary>
Public Class AlarmTests
    ''' <summary>
    ''' Timer1 firing on a matching second must start the sound at volume 0 when fading is on; ten
    ''' Timer2 ticks then finish a one-second fade at the level set for slider 50, reported as 2500
    ''' of the 10000 maximum, and stop Timer2.
    ''' </summary>
    <Fact>
    Public Sub TheAlarmFiresAtItsSecondPlaysFadesInRunsTheFileAndShowsTheAlert()
        Dim clock = Started()
        Dim ran = FakeProgram("wake")
        Dim chime = Path.Combine(Application.StartupPath, "Sounds", "Chime.wav")
        clock.FadeCheck.Checked = True
        clock.FadeSeconds.Value = 1
        clock.VolumeSlider.Value = 50
        ' The window is minimised first so the test can check that the alarm brings it back to the
        ' taskbar.
        Minimise(clock)
        Dim now = ClockAt(7)
        Todays(clock, "Time1").Time = now
        Todays(clock, "AlarmCheck1").Checked = True
        Todays(clock, "AudioCheck").Checked = True
        Todays(clock, "AudioText").Text = chime
        Todays(clock, "FileCheck").Checked = True
        ' The file action gets the path from FakeProgram with its last four characters cut off.
        Todays(clock, "FileText").Text = ran.Substring(0, ran.Length - 4)

        ' The report searched below holds the BASS lines such as "stream N playing: file" and
        ' "stream N volume V of max".
        Dim report = Heard(Sub() Raise(clock.Timer1, "OnTick", EventArgs.Empty))

        Assert.Contains("playing: " & chime, report)
        Assert.Contains("volume 0 of 10000", report)
        Assert.Equal("", Written(ran))
        Assert.True(clock.ShowInTaskbar)
        Assert.True(My.MyProject.Forms.Alert.Visible)
        Assert.Equal(FormWindowState.Normal, My.MyProject.Forms.Alert.WindowState)
        report = Heard(Sub()
                           For tick = 1 To 10
                               Raise(clock.Timer2, "OnTick", EventArgs.Empty)
                           Next
                       End Sub)
        Assert.Contains("volume 2500 of 10000", report)
        Assert.False(clock.Timer2.Enabled)
    End Sub

    <Fact>
    Public Sub AFadeOfZeroSecondsSetsEverySoundToTheLevelAtOnce()
        ' With a zero-second fade, one Timer2 tick must set both streams, the audio file in
        ' strm(0) and the built-in sound in strm(1), straight to 10000 and stop the timer; the
        ' first tick of the Alert's Timer2 after Turn Alarm Off must also report 10000.
        Dim clock = Started()
        clock.FadeCheck.Checked = True
        clock.FadeSeconds.Value = 0
        Todays(clock, "AudioCheck").Checked = True
        Todays(clock, "AudioText").Text = Path.Combine(Application.StartupPath, "Sounds", "Chime.wav")
        Todays(clock, "SoundCheck").Checked = True
        Todays(clock, "SoundSelect").SelectedIndex = 0
        clock.TestButton.PerformClick()

        Dim report = Heard(Sub() Raise(clock.Timer2, "OnTick", EventArgs.Empty))

        Assert.Contains("stream " & clock.strm(0) & " volume 10000 of 10000", report)
        Assert.Contains("stream " & clock.strm(1) & " volume 10000 of 10000", report)
        Assert.False(clock.Timer2.Enabled)
        report = Heard(Sub()
                           My.MyProject.Forms.Alert.DisableButton.PerformClick()
                           Raise(My.MyProject.Forms.Alert.Timer2, "OnTick", EventArgs.Empty)
                       End Sub)
        Assert.Contains("volume 10000 of 10000", report)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(12)>
    <InlineData(13)>
    Public Sub FixedAndExtraTimesMatchTheClockIn12HourForm(ByVal hour As Integer)
        Dim clock = Started()
        Dim now = ClockAt(hour)
        Todays(clock, "SoundCheck").Checked = True
        Todays(clock, "SoundSelect").SelectedIndex = 0
        ' Time2 gets the same clock time with AM and PM swapped, so it must never match; hours 0,
        ' 12 and 13 test midnight, noon and afternoon in 12-hour form.
        Todays(clock, "Time2").Time = now.Replace("AM", "XM").Replace("PM", "AM").Replace("XM", "PM")
        Todays(clock, "AlarmCheck2").Checked = True
        Todays(clock, "Time1").Time = now
        Todays(clock, "Times").Items.Add(now)

        ' Only the extra-times list holds the current time here, and its box is still off, so
        ' nothing may play.
        Raise(clock.Timer1, "OnTick", EventArgs.Empty)
        Assert.Equal(0L, clock.strm(0))
        Todays(clock, "AdditionalCheck").Checked = True
        Raise(clock.Timer1, "OnTick", EventArgs.Empty)
        Assert.NotEqual(0L, clock.strm(0))
        Todays(clock, "AlarmCheck1").Checked = True
        ' With Time1 also matching, a second stream must open in strm(1).
        Raise(clock.Timer1, "OnTick", EventArgs.Empty)

        Assert.NotEqual(0L, clock.strm(1))
    End Sub

    <Fact>
    Public Sub AFileThatIsNotAudioIsRefused()
        Dim clock = Started()
        Dim text = Path.GetTempFileName()
        File.WriteAllText(text, "not a sound")
        Todays(clock, "AudioCheck").Checked = True
        Todays(clock, "AudioText").Text = text

        ' The file holds 11 bytes, fewer than the 12 IsAudio reads, so it returns False,
        ' BASS_StreamCreateFile returns 0 and the clock shows this message, leaving strm(0) at 0.
        Assert.Equal("Not A Valid Audio File!", Answered("OK", Sub() clock.TestButton.PerformClick()))
        Assert.Equal(0L, clock.strm(0))
    End Sub

    <Fact>
    Public Sub TurnAlarmOffFadesTheSoundOutAndClosesTheAlert()
        Dim clock = Sounding()
        Dim alert = My.MyProject.Forms.Alert

        alert.DisableButton.PerformClick()
        Assert.False(alert.Visible)
        Dim report = Heard(Sub()
                               ' Fading out takes an unknown number of ticks, so Timer2 is raised
                               ' only while it runs, up to 100 times; every stream must then be
                               ' freed and each handle in strm reset to 0.
                               For tick = 1 To 100
                                   If alert.Timer2.Enabled Then Raise(alert.Timer2, "OnTick", EventArgs.Empty)
                               Next
                           End Sub)

        Assert.Contains("freed", report)
        Assert.True(alert.IsDisposed)
        Assert.All(clock.strm, Sub(handle) Assert.Equal(0L, handle))
    End Sub

    <Fact>
    Public Sub AnyKeyButSpaceTurnsTheAlarmOffAndSpaceSnoozes()
        Sounding()
        Dim alert = My.MyProject.Forms.Alert

        ' Space starts the snooze countdown on Timer1 and keeps the window; Cancel Snooze stops
        ' Timer1 and shows Snooze again, and Escape then turns the alarm off.
        Press(alert, Keys.Space)
        Assert.True(alert.Timer1.Enabled And alert.Visible)
        alert.DisableSnoozeButton.PerformClick()
        Assert.False(alert.Timer1.Enabled)
        Assert.True(alert.SnoozeButton.Visible)
        Press(alert, Keys.Escape)

        Assert.False(alert.Visible)
    End Sub

    <Fact>
    Public Sub SnoozePlaysTheAlarmAgainAfterTheChosenMinutes()
        Dim clock = Sounding()
        Dim alert = My.MyProject.Forms.Alert
        alert.SnoozeMinutes.Value = 1

        ' Snooze fades the sound out but keeps the window; for one minute, eleven Timer1 ticks
        ' must not play yet, and the twelfth must play again, stop Timer1 and restore the Snooze
        ' button.
        alert.SnoozeButton.PerformClick()
        Assert.True(alert.DisableSnoozeButton.Visible)
        For tick = 1 To 100
            If alert.Timer2.Enabled Then Raise(alert.Timer2, "OnTick", EventArgs.Empty)
        Next
        Assert.True(alert.Visible)
        Assert.All(clock.strm, Sub(handle) Assert.Equal(0L, handle))
        For tick = 1 To 11
            Raise(alert.Timer1, "OnTick", EventArgs.Empty)
        Next
        Assert.Equal(0L, clock.strm(0))
        Raise(alert.Timer1, "OnTick", EventArgs.Empty)

        Assert.NotEqual(0L, clock.strm(0))
        Assert.False(alert.Timer1.Enabled)
        Assert.True(alert.SnoozeButton.Visible)
    End Sub

    <Fact>
    Public Sub ClosingDuringASnoozeAsksFirst()
        Sounding()
        Dim alert = My.MyProject.Forms.Alert
        alert.SnoozeButton.PerformClick()

        ' While snoozing, Turn Alarm Off asks first: No keeps the window, Yes closes it.
        Assert.StartsWith("Closing this form will cancel your sleep", Answered("No", Sub() alert.DisableButton.PerformClick()))
        Assert.True(alert.Visible)
        Answered("Yes", Sub() alert.DisableButton.PerformClick())

        Assert.False(alert.Visible)
    End Sub

    <Fact>
    Public Sub APasscodeMustBeTypedBeforeTheAlarmGoesOff()
        Dim clock = Sounding()
        Dim alert = My.MyProject.Forms.Alert

        alert.PassCheck.Checked = True
        ' The code shown is six digits; checking PassCheck on the Alert also checks it on the main
        ' window and disables both turn-off buttons until PassText holds the code.
        Dim code = alert.PassLabel.Text
        Assert.Matches("^[0-9]{6}$", code)
        Assert.True(clock.PassCheck.Checked And alert.PassText.Visible)
        Assert.False(alert.DisableButton.Enabled Or alert.DisableSnoozeButton.Enabled)
        ' A five-digit entry cannot match, so neither Enter nor Escape may close the window;
        ' typing the right code enables Turn Alarm Off at once, and Enter then closes.
        alert.PassText.Text = "12345"
        Press(alert.PassText, Keys.Enter)
        Press(alert, Keys.Escape)
        Assert.True(alert.Visible)
        alert.PassText.Text = code
        Assert.True(alert.DisableButton.Enabled)
        Press(alert.PassText, Keys.Enter)

        Assert.False(alert.Visible)
    End Sub
End Class
