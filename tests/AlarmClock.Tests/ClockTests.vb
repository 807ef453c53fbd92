''' <summary>
''' The main window: start, extra times, alarm actions, Test Alarm, saving, the tray and the link.
''' </summary>
Public Class ClockTests
    <Fact>
    Public Sub StartOpensTodaysTabWithTheDefaultSounds()
        Dim clock = Started()

        ' Tabs run Monday to Sunday while DayOfWeek counts Sunday as 0, so the table maps it: a
        ' Wednesday, 3, selects tab 2, and a Sunday, 0, selects tab 6.
        Assert.Equal({6, 0, 1, 2, 3, 4, 5}(Today.DayOfWeek), clock.TabControl1.SelectedIndex)
        For Each list In {clock.MonSoundSelect, clock.TuesSoundSelect, clock.WedSoundSelect, clock.ThursSoundSelect, clock.FriSoundSelect, clock.SatSoundSelect, clock.SunSoundSelect}
            Assert.Equal({"Bell", "Chime", "Buzzer"}, list.Items.Cast(Of String)())
        Next
        ' SoundFiles pairs the three built-in sounds by index with files in the Sounds folder,
        ' followed by a fourth entry that is Nothing.
        Assert.Equal({"Bell.wav", "Chime.wav", "Buzzer.wav", Nothing}, clock.SoundFiles)
    End Sub

    <Fact>
    Public Sub PlusAddsThePickersTimeAndMinusRemovesTheSelectedOne()
        Dim clock = Started()
        clock.TabControl1.SelectedIndex = 0

        ' Adding keeps entries in the order added and resets the picker to 07:00:00 AM, so
        ' removing index 0 drops the first one added.
        clock.MonNewTime.Time = "06:30:15 PM"
        clock.MonAddTime.PerformClick()
        clock.MonNewTime.Time = "01:05:09 AM"
        clock.MonAddTime.PerformClick()
        Assert.Equal("07:00:00 AM", clock.MonNewTime.Time)
        clock.MonTimes.SelectedIndex = 0
        clock.MonDelTime.PerformClick()

        Assert.Equal({"01:05:09 AM"}, clock.MonTimes.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub EachActionBoxSwitchesItsInputsAndTheBrowseDialogFillsThePath()
        ' A disc of two files must give the CD track spinner a maximum of 2; checking each action
        ' box enables its own inputs and unchecking disables them.
        Dim clock = Started(Disc("Bell.wav", "Bell.wav"))
        clock.TabControl1.SelectedIndex = 0

        Dim boxes = {clock.MonAudioCheck, clock.MonFileCheck, clock.MonSoundCheck, clock.MonCdCheck}
        Array.ForEach(boxes, Sub(box) box.Checked = True)
        Assert.True(clock.MonAudioText.Enabled And clock.MonAudioBrowseButton.Enabled And clock.MonFileText.Enabled And clock.MonFileBrowseButton.Enabled)
        Assert.True(clock.MonSoundSelect.Enabled And clock.MonCdTrack.Enabled And clock.MonCdLabel.Enabled)
        Assert.Equal(2D, clock.MonCdTrack.Maximum)
        Dim chime = Path.Combine(Application.StartupPath, "Sounds", "Chime.wav")
        ' The file dialog is answered with Open on the Chime path, which must then fill the audio
        ' text box.
        Answered("Open", Sub() clock.MonAudioBrowseButton.PerformClick(), chime)
        Assert.Equal(chime, clock.MonAudioText.Text)

        Array.ForEach(boxes, Sub(box) box.Checked = False)
        Assert.False(clock.MonAudioText.Enabled Or clock.MonAudioBrowseButton.Enabled Or clock.MonFileText.Enabled Or clock.MonFileBrowseButton.Enabled)
        Assert.False(clock.MonSoundSelect.Enabled Or clock.MonCdTrack.Enabled Or clock.MonCdLabel.Enabled)
    End Sub

    <Fact>
    Public Sub WithoutADiscTheCdActionStaysOff()
        ' No disc is given, and BassCd reports no drive unless BASS_CD_FOLDER names an existing
        ' folder, so the CD boxes stay disabled.
        Dim clock = Started()

        Assert.False(clock.MonCdCheck.Enabled Or clock.SunCdCheck.Enabled)
    End Sub

    <Fact>
    Public Sub TestAlarmSoundsTheSelectedTabsDayAndBringsTheWindowBack()
        Dim tracks = Disc("Bell.wav", "Chime.wav")
        Dim clock = Started(tracks)
        ' Tab 4 is Friday: Test Alarm plays the selected tab's actions, not today's, and spinner
        ' value 2 must play the second track, 02.wav, while sound index 2 is Buzzer.
        clock.TabControl1.SelectedIndex = 4
        clock.FriSoundCheck.Checked = True
        clock.FriSoundSelect.SelectedIndex = 2
        clock.FriCdCheck.Checked = True
        clock.FriCdTrack.Value = 2
        Minimise(clock)

        Dim report = Heard(Sub() clock.TestButton.PerformClick())

        Assert.Contains("playing: " & Path.Combine(tracks, "02.wav"), report)
        Assert.Matches("playing: .*Sounds.*Buzzer\.wav", report)
        ' Testing restores a minimised window: it returns to the taskbar, the tray icon hides and
        ' the Alert shows.
        Assert.True(clock.ShowInTaskbar)
        Assert.False(clock.TrayIcon.Visible)
        Assert.True(My.MyProject.Forms.Alert.Visible)
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBackAtTheNextStart()
        Dim clock = Started()
        clock.VolumeSlider.Value = 40
        clock.FadeCheck.Checked = False
        clock.FadeSeconds.Value = 15
        clock.PassCheck.Checked = True
        ' PassCheck's Tag carries the snooze minutes, which must come back as the Alert's
        ' SnoozeMinutes after reopening.
        clock.PassCheck.Tag = 25
        clock.TuesTime2.Time = "05:45:30 PM"
        clock.TuesAlarmCheck2.Checked = True
        clock.TuesTimes.Items.AddRange({"01:02:03 PM", "11:00:00 AM"})
        clock.TuesAdditionalCheck.Checked = True
        clock.TuesFileCheck.Checked = True
        ' A path with a space and two extra times must survive the save unchanged, and the
        ' unchecked Time1 must stay unchecked.
        clock.TuesFileText.Text = "/home/user/wake up.m3u"
        clock.TuesSoundSelect.SelectedIndex = 2

        clock.SaveButton.PerformClick()
        clock = Reopened()

        Assert.Equal({40, 15}, {clock.VolumeSlider.Value, CInt(clock.FadeSeconds.Value)})
        Assert.False(clock.FadeCheck.Checked)
        Assert.True(clock.PassCheck.Checked And My.MyProject.Forms.Alert.PassCheck.Checked)
        Assert.Equal(25D, My.MyProject.Forms.Alert.SnoozeMinutes.Value)
        Assert.Equal("05:45:30 PM", clock.TuesTime2.Time)
        Assert.True(clock.TuesAlarmCheck2.Checked And clock.TuesAdditionalCheck.Checked And clock.TuesFileCheck.Checked)
        Assert.False(clock.TuesAlarmCheck1.Checked)
        Assert.Equal({"01:02:03 PM", "11:00:00 AM"}, clock.TuesTimes.Items.Cast(Of String)())
        Assert.Equal("/home/user/wake up.m3u", clock.TuesFileText.Text)
        Assert.Equal(2, clock.TuesSoundSelect.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SaveOnExitWritesTheSettingsWhenTheWindowCloses()
        Dim settings = Path.Combine(Application.StartupPath, "settings.xml")
        Dim clock = Started()
        ' With Save On Exit off, closing writes no settings.xml; with it on, closing saves, so the
        ' next start reads the changed Saturday time.
        clock.AutoSaveCheck.Checked = False
        clock.Close()
        Assert.False(File.Exists(settings))

        clock = Reopened()
        clock.AutoSaveCheck.Checked = True
        clock.SatTime1.Time = "09:15:00 AM"
        clock.Close()

        Assert.Equal("09:15:00 AM", Reopened().SatTime1.Time)
    End Sub

    <Fact>
    Public Sub SavedValuesOutOfRangeFallBack()
        Dim settings = Path.Combine(Application.StartupPath, "settings.xml")
        Dim clock = Started()
        clock.MonSoundSelect.SelectedIndex = 1
        clock.TuesSoundSelect.SelectedIndex = 2
        clock.SunTime1.Time = "06:30:00 AM"
        clock.SaveButton.PerformClick()
        Dim xml = File.ReadAllText(settings)
        ' Each saved value is spoiled: volume 300 and track 500 are out of range, "ten" is not a
        ' number, and indexes -1 and 3 fall outside the three sounds; loading must fall back to
        ' volume 100, snooze 10, track 1 and no sound, while the Sunday time still loads.
        xml = xml.Replace("<Volume>100</Volume>", "<Volume>300</Volume>").Replace("<SnoozeMinutes>10</SnoozeMinutes>", "<SnoozeMinutes>ten</SnoozeMinutes>")
        xml = xml.Replace("<Track>1</Track>", "<Track>500</Track>").Replace("<Index>1</Index>", "<Index>-1</Index>").Replace("<Index>2</Index>", "<Index>3</Index>")
        File.WriteAllText(settings, xml)

        clock = Reopened()

        Assert.Equal(100, clock.VolumeSlider.Value)
        Assert.Equal(10, CInt(clock.PassCheck.Tag))
        Assert.Equal(10D, My.MyProject.Forms.Alert.SnoozeMinutes.Value)
        Assert.Equal(1D, clock.MonCdTrack.Value)
        Assert.Equal(-1, clock.MonSoundSelect.SelectedIndex)
        Assert.Equal(-1, clock.TuesSoundSelect.SelectedIndex)
        Assert.Equal("06:30:00 AM", clock.SunTime1.Time)
    End Sub

    <Fact>
    Public Sub MinimisingGoesToTheTrayWhoseMenuAndLeftDragBringTheWindowBack()
        Dim clock = Started()
        clock.AutoSaveCheck.Checked = False

        ' Minimising hides the window from the taskbar and shows the tray icon; Show in the tray
        ' menu reverses both.
        Minimise(clock)
        Assert.False(clock.ShowInTaskbar)
        Assert.True(clock.TrayIcon.Visible)
        clock.ShowToolStripMenuItem.PerformClick()
        Assert.True(clock.ShowInTaskbar)
        Assert.False(clock.TrayIcon.Visible)

        Minimise(clock)
        ' Moving over the icon with the right button held changes nothing, while the left button
        ' restores the window.
        Raise(clock.TrayIcon, "OnMouseMove", New MouseEventArgs(MouseButtons.Right, 0, 1, 1, 0))
        Assert.False(clock.ShowInTaskbar)
        Raise(clock.TrayIcon, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 1, 1, 0))
        Assert.True(clock.ShowInTaskbar)
        Assert.False(clock.TrayIcon.Visible)

        ' Exit in the tray menu disposes the main window.
        clock.ExitToolStripMenuItem.PerformClick()
        Assert.True(clock.IsDisposed)
    End Sub

    <Fact>
    Public Sub TheLinkOpensTheWebPageInTheDesktopsBrowser()
        Dim clock = Started()
        Dim opened = FakeProgram("xdg-open")

        ' The link goes through Desktop.Open, and the test expects its xdg-open path:
        ' Process.Start throws Win32Exception, so the program from FakeProgram receives the page
        ' address as its argument.
        Raise(clock.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(clock.LinkLabel1.Links(0)))

        Assert.Matches("^http://www\.[a-z]+\.com/alarm$", Written(opened))
    End Sub
End Class
