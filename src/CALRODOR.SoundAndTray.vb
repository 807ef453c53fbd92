' Plays a day's alarm and manages the window's tray state. On load, the tab for today is selected,
' BASS is started and the CD options are enabled only if a disc is ready; then the saved settings
' are loaded. TestButton_Click reads the current tab's controls and passes them to SoundAlarm.
' SoundAlarm puts each stream in the first free slot of the shared strm array, then plays every
' live slot at once, either at full level or faded in by Timer2. VolumeSlider.Tag holds the
' current playback level that the fade and SoundAlarm share.
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Cd

Namespace DailyAlarmClock
Partial Public Class CALRODOR
    Private Sub CALRODOR_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Whenever the main form is activated, any visible alert is kept in front of it.
        If Alert.Visible Then Alert.BringToFront()
    End Sub

    Private Sub CALRODOR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' WriteSettings runs on close only when auto-save is checked, so unchecked changes are
        ' lost.
        If AutoSaveCheck.Checked Then WriteSettings()
    End Sub

    Private Sub CALRODOR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tabs run Monday first, so Sunday is index 6, not DayOfWeek's 0. TestButton_Click uses
        ' the same mapping.
        Select Case Today.DayOfWeek
            Case DayOfWeek.Sunday : TabControl1.SelectedIndex = 6
            Case DayOfWeek.Monday : TabControl1.SelectedIndex = 0
            Case DayOfWeek.Tuesday : TabControl1.SelectedIndex = 1
            Case DayOfWeek.Wednesday : TabControl1.SelectedIndex = 2
            Case DayOfWeek.Thursday : TabControl1.SelectedIndex = 3
            Case DayOfWeek.Friday : TabControl1.SelectedIndex = 4
            Case DayOfWeek.Saturday : TabControl1.SelectedIndex = 5
        End Select
        ' Raises the volume ceiling to 10000 so that the slider value times 100 fills it, e.g.
        ' slider 50 gives 5000.
        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_MAXVOL, 10000)
        If Not Bass.BASS_Init(1, 44100, BASSInit.BASS_DEVICE_DEFAULT, 0, Nothing) Then MsgBox("BASS Init Error!")
        ' The CD is used only if the first drive has a disc with more than one track. Each track
        ' box is capped at that count, and users pick from 1.
        If BassCd.BASS_CD_GetDriveCount() > 0 And BassCd.BASS_CD_IsReady(0) And BassCd.BASS_CD_GetTracks(0) > 1 Then
            MonCdTrack.Maximum = BassCd.BASS_CD_GetTracks(0)
            TuesCdTrack.Maximum = BassCd.BASS_CD_GetTracks(0)
            WedCdTrack.Maximum = BassCd.BASS_CD_GetTracks(0)
            ThursCdTrack.Maximum = BassCd.BASS_CD_GetTracks(0)
            FriCdTrack.Maximum = BassCd.BASS_CD_GetTracks(0)
            SatCdTrack.Maximum = BassCd.BASS_CD_GetTracks(0)
            SunCdTrack.Maximum = BassCd.BASS_CD_GetTracks(0)
            MonCdCheck.Enabled = True
            TuesCdCheck.Enabled = True
            WedCdCheck.Enabled = True
            ThursCdCheck.Enabled = True
            FriCdCheck.Enabled = True
            SatCdCheck.Enabled = True
            SunCdCheck.Enabled = True
        Else
            ' With no usable disc the CD checks are disabled, and TestButton_Click treats a
            ' disabled check as off.
            MonCdCheck.Enabled = False
            TuesCdCheck.Enabled = False
            WedCdCheck.Enabled = False
            ThursCdCheck.Enabled = False
            FriCdCheck.Enabled = False
            SatCdCheck.Enabled = False
            SunCdCheck.Enabled = False
        End If
        ' Settings are read last, after the track limits and check availability are already set.
        RetrieveSettings()
    End Sub

    Public Sub SoundAlarm(ByVal AudioOn As Boolean, ByVal AudioFile As String, ByVal CdOn As Boolean, ByVal CdTrack As Integer, ByVal FileOn As Boolean, ByVal FileFile As String, ByVal SoundOn As Boolean, ByVal SoundIndex As Integer)
        Dim slot As Integer = 0
        Dim showAlert As Boolean = False
        ' Resets the shared level to 0 so each alarm's fade starts from silence.
        VolumeSlider.Tag = 0

        If AudioOn And AudioFile.Length > 0 Then
            slot = Create_Sound_Stream()
            ' The stream loops until stopped. A zero handle means BASS could not open the file.
            ' showAlert is still set, so the alert appears even after the error box.
            strm(slot) = Bass.BASS_StreamCreateFile(AudioFile, 0, 0, BASSFlag.BASS_SAMPLE_LOOP)
            showAlert = True
            If strm(slot) = Nothing Then
                MsgBox("Not A Valid Audio File!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal)
            End If
        End If

        If CdOn And CdTrack > 0 Then
            slot = Create_Sound_Stream()
            ' BASS numbers CD tracks from 0, while the track box counts from 1, hence the minus
            ' one.
            strm(slot) = BassCd.BASS_CD_StreamCreate(0, CdTrack - 1, BASSFlag.BASS_SAMPLE_LOOP)
            showAlert = True
        End If

        ' Opening a file never sets showAlert. A file-only alarm shows no alert and plays no
        ' fade.
        If FileOn And FileFile.Length > 0 Then
            Desktop.Open(FileFile)
        End If

        ' The index must lie inside SoundFiles, so an empty selection (-1) is skipped.
        If SoundOn And SoundIndex >= 0 And SoundIndex < SoundFiles.Length Then
            showAlert = True
            slot = Create_Sound_Stream()
            ' Built-in sounds are read from the Sounds folder under the application's startup
            ' path.
            strm(slot) = Bass.BASS_StreamCreateFile(Application.StartupPath & "\\Sounds\\" & SoundFiles(SoundIndex), 0, 0, BASSFlag.BASS_SAMPLE_LOOP)
            If strm(slot) = Nothing Then
                MsgBox("Not A Valid Audio File!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal)
            End If
        End If

        If showAlert Then

            Dim tempstrm As Integer

            ' With fading on, every live stream starts silent and Timer2 raises it. Otherwise each
            ' stream gets the slider level at once, and Tag records it.
            If FadeCheck.Checked Then
                For Each tempstrm In strm
                    If tempstrm <> Nothing Then
                        Bass.BASS_ChannelSetAttributes(tempstrm, 0, 0, -101)
                    End If
                Next
                Timer2.Enabled = True
            Else
                For Each tempstrm In strm
                    If tempstrm <> Nothing Then
                        Bass.BASS_ChannelSetAttributes(tempstrm, 0, VolumeSlider.Value * 100, -101)
                    End If
                Next
                VolumeSlider.Tag = VolumeSlider.Value
            End If
            ' Every non-empty slot in strm is played, restarting from the beginning, not only the
            ' streams made by this call.
            For Each tempstrm In strm
                If tempstrm <> Nothing Then
                    Bass.BASS_ChannelPlay(tempstrm, True)
                End If
            Next
            ' Takes the form back out of the tray, as Show_Form does, before the alert is shown.
            Me.WindowState = FormWindowState.Normal
            Me.ShowInTaskbar = True
            TrayIcon.Visible = False
            WindowFocus.SetForegroundWindow(Me.Handle)
            Alert.WindowState = FormWindowState.Normal
            Alert.Show()
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' An unset Tag counts as level 0.
        If VolumeSlider.Tag = Nothing Then VolumeSlider.Tag = 0
        Dim i As Integer
        ' With zero seconds the step below would divide by zero, so this branch sets every live
        ' slot to the chosen level, records it in Tag and stops the fade before reaching it.
        If FadeSeconds.Value <= 0 Then
            For Each i In strm
                ' Any nonzero handle counts as True, so only live slots are touched here.
                If i Then
                    Bass.BASS_ChannelSetAttributes(i, 0, VolumeSlider.Value * 100, -101)
                End If
            Next
            Timer2.Enabled = False
            VolumeSlider.Tag = VolumeSlider.Value
            Exit Sub
        End If
        ' Each tick applies the current level first and then steps it up. The first tick is
        ' therefore silent.
        For Each i In strm
            Bass.BASS_ChannelSetAttributes(i, 0, VolumeSlider.Tag * 100, -101)
        Next
        ' The step is the slider value divided by ten times the fade seconds. For example, slider
        ' 50 and 5 seconds give a step of 1, so the level reaches 50 after 50 ticks.
        VolumeSlider.Tag += (VolumeSlider.Value / (FadeSeconds.Value * 10))
        ' Stops the fade once the target is reached and pins Tag to the exact target, since the
        ' last step may overshoot.
        If VolumeSlider.Tag >= VolumeSlider.Value Then
            Timer2.Enabled = False
            VolumeSlider.Tag = VolumeSlider.Value
        End If
    End Sub

    ''' <summary>
    ''' Scans strm in order and returns the index of the first slot holding Nothing (0 for an
    ''' Integer). For example, strm = {5, 0, 7} gives 1.
    ''' </summary>
    Private Function Create_Sound_Stream()
        Dim Return_Value As Integer
        Dim i As Integer = 0, tempstrm As Integer
        For Each tempstrm In strm
            If tempstrm = Nothing Then
                Return_Value = i
                Exit For
            End If
            i += 1
        Next
        Return Return_Value
    End Function

    Private Sub CALRODOR_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Minimizing hides the form from the taskbar and shows the tray icon with the form's icon
        ' and title. The alert is minimized with it.
        If Me.WindowState = FormWindowState.Minimized Then
            Alert.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
            TrayIcon.Icon = Me.Icon
            TrayIcon.Text = Me.Text
            TrayIcon.Visible = True
        Else
            Alert.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' The tray icon is hidden before closing, and FormClosing may then save the settings.
        TrayIcon.Visible = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' This reverses the tray state set in CALRODOR_SizeChanged. The icon is cleared as well as hidden.
    ''' </summary>
    Private Sub Show_Form()
        Me.WindowState = FormWindowState.Normal
        Alert.WindowState = FormWindowState.Normal
        WindowFocus.SetForegroundWindow(Me.Handle)
        TrayIcon.Visible = False
        TrayIcon.Icon = Nothing
        Me.ShowInTaskbar = True
    End Sub

    Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click
        Show_Form()
    End Sub

    Private Sub TrayIcon_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseMove
        ' Moving the mouse over the icon with the left button held restores the form, like a
        ' click.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Show_Form()
            If Alert.Visible Then Alert.BringToFront()
        End If
    End Sub

    Private Sub TestButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestButton.Click
        ' Each option counts only if its check is both checked and enabled, so options disabled on
        ' load are passed as off.
        Select Case TabControl1.SelectedIndex
            Case 6
                SoundAlarm(SunAudioCheck.Checked And SunAudioCheck.Enabled, SunAudioText.Text, SunCdCheck.Checked And SunCdCheck.Enabled, SunCdTrack.Value, SunFileCheck.Checked And SunFileCheck.Enabled, SunFileText.Text, SunSoundCheck.Checked And SunSoundCheck.Enabled, SunSoundSelect.SelectedIndex)
            Case 0
                SoundAlarm(MonAudioCheck.Checked And MonAudioCheck.Enabled, MonAudioText.Text, MonCdCheck.Checked And MonCdCheck.Enabled, MonCdTrack.Value, MonFileCheck.Checked And MonFileCheck.Enabled, MonFileText.Text, MonSoundCheck.Checked And MonSoundCheck.Enabled, MonSoundSelect.SelectedIndex)
            Case 1
                SoundAlarm(TuesAudioCheck.Checked And TuesAudioCheck.Enabled, TuesAudioText.Text, TuesCdCheck.Checked And TuesCdCheck.Enabled, TuesCdTrack.Value, TuesFileCheck.Checked And TuesFileCheck.Enabled, TuesFileText.Text, TuesSoundCheck.Checked And TuesSoundCheck.Enabled, TuesSoundSelect.SelectedIndex)
            Case 2
                SoundAlarm(WedAudioCheck.Checked And WedAudioCheck.Enabled, WedAudioText.Text, WedCdCheck.Checked And WedCdCheck.Enabled, WedCdTrack.Value, WedFileCheck.Checked And WedFileCheck.Enabled, WedFileText.Text, WedSoundCheck.Checked And WedSoundCheck.Enabled, WedSoundSelect.SelectedIndex)
            Case 3
                SoundAlarm(ThursAudioCheck.Checked And ThursAudioCheck.Enabled, ThursAudioText.Text, ThursCdCheck.Checked And ThursCdCheck.Enabled, ThursCdTrack.Value, ThursFileCheck.Checked And ThursFileCheck.Enabled, ThursFileText.Text, ThursSoundCheck.Checked And ThursSoundCheck.Enabled, ThursSoundSelect.SelectedIndex)
            Case 4
                SoundAlarm(FriAudioCheck.Checked And FriAudioCheck.Enabled, FriAudioText.Text, FriCdCheck.Checked And FriCdCheck.Enabled, FriCdTrack.Value, FriFileCheck.Checked And FriFileCheck.Enabled, FriFileText.Text, FriSoundCheck.Checked And FriSoundCheck.Enabled, FriSoundSelect.SelectedIndex)
            Case 5
                SoundAlarm(SatAudioCheck.Checked And SatAudioCheck.Enabled, SatAudioText.Text, SatCdCheck.Checked And SatCdCheck.Enabled, SatCdTrack.Value, SatFileCheck.Checked And SatFileCheck.Enabled, SatFileText.Text, SatSoundCheck.Checked And SatSoundCheck.Enabled, SatSoundSelect.SelectedIndex)
        End Select
    End Sub

    ''' <summary>
    ''' The sender is matched to its day by comparing hash codes with each Add button. times and
    ''' newtime are untyped, so Items.Add and the CALRODORTime members are resolved at run time.
    ''' </summary>
    Private Sub AddTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuesAddTime.Click, WedAddTime.Click, ThursAddTime.Click, FriAddTime.Click, SatAddTime.Click, SunAddTime.Click, MonAddTime.Click
        Dim callerHash = sender.GetHashCode
        Dim newtime, times
        If callerHash = MonAddTime.GetHashCode Then
            times = MonTimes
            newtime = MonNewTime
        ElseIf callerHash = TuesAddTime.GetHashCode Then
            times = TuesTimes
            newtime = TuesNewTime
        ElseIf callerHash = WedAddTime.GetHashCode Then
            times = WedTimes
            newtime = WedNewTime
        ElseIf callerHash = ThursAddTime.GetHashCode Then
            times = ThursTimes
            newtime = ThursNewTime
        ElseIf callerHash = FriAddTime.GetHashCode Then
            times = FriTimes
            newtime = FriNewTime
        ElseIf callerHash = SatAddTime.GetHashCode Then
            times = SatTimes
            newtime = SatNewTime
        ElseIf callerHash = SunAddTime.GetHashCode Then
            times = SunTimes
            newtime = SunNewTime
        Else
            MsgBox("Unknown Button Caller", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If
        ' Adds the entered time to the day's list, then resets the entry to 07:00:00 AM for the
        ' next entry.
        times.Items.Add(newtime.time)
        newtime.Hours = "07"
        newtime.Minutes = "00"
        newtime.Seconds = "00"
        newtime.AMPM = "AM"
    End Sub

    Private Sub DelTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuesDelTime.Click, WedDelTime.Click, ThursDelTime.Click, FriDelTime.Click, SatDelTime.Click, MonDelTime.Click, SunDelTime.Click
        Dim callerHash = sender.GetHashCode
        Dim times
        If callerHash = MonDelTime.GetHashCode Then
            times = MonTimes
        ElseIf callerHash = TuesDelTime.GetHashCode Then
            times = TuesTimes
        ElseIf callerHash = WedDelTime.GetHashCode Then
            times = WedTimes
        ElseIf callerHash = ThursDelTime.GetHashCode Then
            times = ThursTimes
        ElseIf callerHash = FriDelTime.GetHashCode Then
            times = FriTimes
        ElseIf callerHash = SatDelTime.GetHashCode Then
            times = SatTimes
        ElseIf callerHash = SunDelTime.GetHashCode Then
            times = SunTimes
        Else
            MsgBox("Unknown Button Caller", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.ApplicationModal)
            Exit Sub
        End If
        ' With nothing selected, SelectedIndex is -1 and nothing is removed.
        If times.SelectedIndex >= 0 Then
            times.Items.RemoveAt(times.SelectedIndex)
        End If
    End Sub

    Private Sub MonTime1_Change(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the project's web page through Desktop.Open, the same call used to open alarm
        ' files.
        Desktop.Open("http://www.garvitor.com/alarm")
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
End Namespace
