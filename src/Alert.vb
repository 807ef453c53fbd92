Imports Un4seen.Bass.Bass

Namespace DailyAlarmClock
Public Class Alert
    ''' <summary>
    ''' The checkbox state is copied to CALRODOR.PassCheck, and Alert_Shown reads it back for the next
    ''' alert.
    ''' </summary>
    Private Sub PassCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PassCheck.CheckedChanged
        'toggle buttons based upon if passcode disable enable
        PassLabel.Visible = PassCheck.Checked
        PassText.Visible = PassCheck.Checked
        'prepare for conditional toggling of buttons
        If PassCheck.Checked Then
            'Generate passcode if checked
            PassLabel.Text = New Random().Next(100000, 999999)
            ' A fresh code no longer matches the old typed text, so both buttons stay disabled
            ' until the new code is entered. The code is always below 999999.
            DisableButton.Enabled = (PassText.Text = PassLabel.Text)
            DisableSnoozeButton.Enabled = (PassText.Text = PassLabel.Text)
        Else
            'set enable if unchecked
            DisableButton.Enabled = True
            DisableSnoozeButton.Enabled = True
        End If
        'sorry I had to do this but I needed some sort of trigger
        CALRODOR.PassCheck.Checked = PassCheck.Checked
    End Sub

    Private Sub PassText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PassText.KeyDown
        'handle the Enter key
        If e.KeyCode = Keys.Enter Then
            'typical button press outcome
            If PassText.Text = PassLabel.Text Then
                SoftExit()
            End If
            e.Handled = True
            e.SuppressKeyPress = True
        End If
        'handle the Spacebar key sleep function override
        If e.KeyCode = Keys.Space Then
            ' Timer1 running means a snooze is active. Pressing Space again does not restart the
            ' countdown.
            If Not Timer1.Enabled Then
                'this function will only trigger if not already sleeping
                Snooze()
            End If
            ' Space is swallowed so it never becomes part of the typed code.
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub PassText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PassText.TextChanged
        'enable the appropriate verifiers by default
        DisableButton.Enabled = (PassText.Text = PassLabel.Text)
        DisableSnoozeButton.Enabled = (PassText.Text = PassLabel.Text)
    End Sub

    ''' <summary>
    ''' CALRODOR's own volume timer is stopped so it does not fight the fade.
    ''' </summary>
    Private Sub DisableAlarm()
        'this is really a separate method to handle the alarm closing
        'set the tag property to the volume multiplied by 100, the 0 to 10000 scale BASS is set to at load, so it is used as it is
        Timer2.Tag = CALRODOR.VolumeSlider.Tag * 100
        'disable the volume adjuster for regulated close
        CALRODOR.Timer2.Enabled = False
        'set this one to enable for better performance.
        Timer2.Enabled = True
    End Sub

    Private Sub DisableButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableButton.Click
        If (PassText.Text = PassLabel.Text) Or Not PassCheck.Checked Then
            'typical button press outcome
            SoftExit()
        End If
    End Sub

    Private Sub Snooze()
        'handle the snooze function
        Timer1.Enabled = True
        'set it back to zero from any earlier snooze
        Timer1.Tag = 0
        'set the disable snooze button visible, and others hidden
        SnoozeButton.Visible = False
        SnoozeMinutes.Visible = False
        Label1.Visible = False
        DisableSnoozeButton.Visible = True
        'go ahead and shut down the alarm for now at a regulated pace
        DisableAlarm()
    End Sub

    Private Sub SnoozeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SnoozeButton.Click
        'handle the snooze function
        Snooze()
    End Sub

    ''' <summary>
    ''' Timer1 fires every 5000 ms, so there are 12 ticks per minute. A 10 minute snooze ends on
    ''' tick 120.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'increment the timer count
        Timer1.Tag += 1
        'check to see if the timer count is greater than or equal to the number of minutes multiplied by 12.  
        If Timer1.Tag >= SnoozeMinutes.Value * 12 Then
            'if true, find the current day of the week
            Select Case Today.DayOfWeek
                ' The day is read when the snooze ends, so a snooze that runs past midnight plays
                ' the next day's settings.
                Case DayOfWeek.Sunday
                    CALRODOR.SoundAlarm(CALRODOR.SunAudioCheck.Checked And CALRODOR.SunAudioCheck.Enabled, CALRODOR.SunAudioText.Text, CALRODOR.SunCdCheck.Checked And CALRODOR.SunCdCheck.Enabled, CALRODOR.SunCdTrack.Value, CALRODOR.SunFileCheck.Checked And CALRODOR.SunFileCheck.Enabled, CALRODOR.SunFileText.Text, CALRODOR.SunSoundCheck.Checked And CALRODOR.SunSoundCheck.Enabled, CALRODOR.SunSoundSelect.SelectedIndex)
                Case DayOfWeek.Monday
                    CALRODOR.SoundAlarm(CALRODOR.MonAudioCheck.Checked And CALRODOR.MonAudioCheck.Enabled, CALRODOR.MonAudioText.Text, CALRODOR.MonCdCheck.Checked And CALRODOR.MonCdCheck.Enabled, CALRODOR.MonCdTrack.Value, CALRODOR.MonFileCheck.Checked And CALRODOR.MonFileCheck.Enabled, CALRODOR.MonFileText.Text, CALRODOR.MonSoundCheck.Checked And CALRODOR.MonSoundCheck.Enabled, CALRODOR.MonSoundSelect.SelectedIndex)
                Case DayOfWeek.Tuesday
                    CALRODOR.SoundAlarm(CALRODOR.TuesAudioCheck.Checked And CALRODOR.TuesAudioCheck.Enabled, CALRODOR.TuesAudioText.Text, CALRODOR.TuesCdCheck.Checked And CALRODOR.TuesCdCheck.Enabled, CALRODOR.TuesCdTrack.Value, CALRODOR.TuesFileCheck.Checked And CALRODOR.TuesFileCheck.Enabled, CALRODOR.TuesFileText.Text, CALRODOR.TuesSoundCheck.Checked And CALRODOR.TuesSoundCheck.Enabled, CALRODOR.TuesSoundSelect.SelectedIndex)
                Case DayOfWeek.Wednesday
                    CALRODOR.SoundAlarm(CALRODOR.WedAudioCheck.Checked And CALRODOR.WedAudioCheck.Enabled, CALRODOR.WedAudioText.Text, CALRODOR.WedCdCheck.Checked And CALRODOR.WedCdCheck.Enabled, CALRODOR.WedCdTrack.Value, CALRODOR.WedFileCheck.Checked And CALRODOR.WedFileCheck.Enabled, CALRODOR.WedFileText.Text, CALRODOR.WedSoundCheck.Checked And CALRODOR.WedSoundCheck.Enabled, CALRODOR.WedSoundSelect.SelectedIndex)
                Case DayOfWeek.Thursday
                    CALRODOR.SoundAlarm(CALRODOR.ThursAudioCheck.Checked And CALRODOR.ThursAudioCheck.Enabled, CALRODOR.ThursAudioText.Text, CALRODOR.ThursCdCheck.Checked And CALRODOR.ThursCdCheck.Enabled, CALRODOR.ThursCdTrack.Value, CALRODOR.ThursFileCheck.Checked And CALRODOR.ThursFileCheck.Enabled, CALRODOR.ThursFileText.Text, CALRODOR.ThursSoundCheck.Checked And CALRODOR.ThursSoundCheck.Enabled, CALRODOR.ThursSoundSelect.SelectedIndex)
                Case DayOfWeek.Friday
                    CALRODOR.SoundAlarm(CALRODOR.FriAudioCheck.Checked And CALRODOR.FriAudioCheck.Enabled, CALRODOR.FriAudioText.Text, CALRODOR.FriCdCheck.Checked And CALRODOR.FriCdCheck.Enabled, CALRODOR.FriCdTrack.Value, CALRODOR.FriFileCheck.Checked And CALRODOR.FriFileCheck.Enabled, CALRODOR.FriFileText.Text, CALRODOR.FriSoundCheck.Checked And CALRODOR.FriSoundCheck.Enabled, CALRODOR.FriSoundSelect.SelectedIndex)
                Case DayOfWeek.Saturday
                    CALRODOR.SoundAlarm(CALRODOR.SatAudioCheck.Checked And CALRODOR.SatAudioCheck.Enabled, CALRODOR.SatAudioText.Text, CALRODOR.SatCdCheck.Checked And CALRODOR.SatCdCheck.Enabled, CALRODOR.SatCdTrack.Value, CALRODOR.SatFileCheck.Checked And CALRODOR.SatFileCheck.Enabled, CALRODOR.SatFileText.Text, CALRODOR.SatSoundCheck.Checked And CALRODOR.SatSoundCheck.Enabled, CALRODOR.SatSoundSelect.SelectedIndex)
            End Select
            'set the timer count back to zero and disable the timer
            Timer1.Tag = 0
            ' The alarm plays again only once, and the snooze controls return so the user can
            ' snooze again.
            Timer1.Enabled = False
            'hide the disable snooze button and show the others
            DisableSnoozeButton.Visible = False
            SnoozeButton.Visible = True
            Label1.Visible = True
            SnoozeMinutes.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the snooze does not play the sound again.
    ''' </summary>
    Private Sub DisableSnoozeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableSnoozeButton.Click
        'disables the snooze function, no restarting of alarm
        DisableSnoozeButton.Visible = False
        SnoozeButton.Visible = True
        Label1.Visible = True
        SnoozeMinutes.Visible = True
        'reset the clock
        Timer1.Tag = 0
        'stop the clock
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Each 50 ms tick sets every live stream to the volume in Tag, then lowers Tag by at least 10
    ''' or 20%, whichever is larger. For example, 5000 becomes 4000, then 3200, then 2560, and so
    ''' on. The floor of 10 makes sure Tag reaches zero.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        'create our 2 variables
        Dim volume As Integer
        Dim x As Integer
        'code to adjust the volume applied at timer runtime
        For Each i In CALRODOR.strm
            volume = CInt(i)
            If volume = 0 Then
                'do nothing
            Else
                'I need to code it like this for Vista Compatibility
                BASS_ChannelSetAttributes(volume, 0, CInt(Timer2.Tag), -101)
            End If
        Next
        'tag is already on the 0 to 10000 volume scale, so it is not divided when used
        Timer2.Tag -= max(10, Timer2.Tag * 0.2)
        If Timer2.Tag <= 0 Then
            'make sure we actually turn it off
            Timer2.Enabled = False
            'reset the tag
            Timer2.Tag = 0
            'this short function is to actually kill all alarms completely when sound turns off
            For x = 0 To CALRODOR.strm.Length
                ' The loop runs one step past the last index, and this bound check stops that
                ' extra step from indexing out of range. A nonzero handle counts as a live stream.
                If x < CALRODOR.strm.Length AndAlso CALRODOR.strm(x) Then
                    BASS_StreamFree(CInt(CALRODOR.strm(x)))
                    CALRODOR.strm(x) = Nothing
                End If
            Next
            'set the tags of the volume slider to zero to reset alarm/automate volume lock-in lowering
            CALRODOR.VolumeSlider.Tag = 0
            ' If SoftExit has already hidden the form, it is closed once the fade ends. After a
            ' snooze the form stays visible and open.
            If Not Visible Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing is cancelled while any stream is still live. The fade is started instead, and Timer2
    ''' closes the hidden form when the volume reaches zero. Each call to DisableAlarm restarts the
    ''' fade from CALRODOR.VolumeSlider.Tag.
    ''' </summary>
    Private Sub Alert_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim x As Integer
        If Me.Visible Then
            e.Cancel = Not SoftExit()
        End If
        For x = 0 To CALRODOR.strm.Length
            If x < CALRODOR.strm.Length AndAlso CALRODOR.strm(x) Then
                DisableAlarm()
                e.Cancel = True
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Alert_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview lets the form see keys first. Keys pass through to the code box and the
        ' minutes box. Elsewhere Space snoozes and any other key turns the alarm off.
        If PassText.Focused Then
            e.SuppressKeyPress = False
        ElseIf Not SnoozeMinutes.Focused Then
            e.SuppressKeyPress = True
            e.Handled = True
            If e.KeyCode = Keys.Space Then
                If Not Timer1.Enabled Then
                    'this function will only trigger if not already sleeping
                    Snooze()
                    Exit Sub
                End If
            ElseIf (PassText.Text = PassLabel.Text Or Not PassCheck.Checked) And Me.Visible Then
                'if the password matched or there is no password, then exit the application
                SoftExit()
            End If
        End If
    End Sub

    Private Function SoftExit()
        'this little subroutine is to check for an active snooze and confirm that the snooze should be cancelled
        Dim x As Integer
        If DisableSnoozeButton.Visible = True Then
            x = MsgBox("Closing this form will cancel your sleep operation.  Ok?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "Cancel Sleep?")
            ' DefaultButton2 makes No the default, so a stray Enter keeps the snooze.
            If x = MsgBoxResult.Yes Then
                Me.Visible = False
                Me.Close()
                Return True
            End If
        End If
        ' After a No answer the snooze button is still visible, so the method returns False and
        ' the form stays open.
        If DisableSnoozeButton.Visible = False Then
            Me.Visible = False
            Me.Close()
            Return True
        End If
        Return False
    End Function

    Private Function max(ByVal a As Integer, ByVal b As Integer)
        'Simply returns the higher number
        If a > b Then
            Return a
        Else
            Return b
        End If
    End Function

    ''' <summary>
    ''' Only changes made while the form is shown are stored. The designer's default of 10 does not
    ''' overwrite the saved value.
    ''' </summary>
    Private Sub SnoozeMinutes_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SnoozeMinutes.ValueChanged
        'set the back end storage for when the next Alert window is being called
        If Me.Visible Then CALRODOR.PassCheck.Tag = sender.value
    End Sub

    ''' <summary>
    ''' The range check keeps an unset or out-of-range stored value from throwing when it is
    ''' assigned to Value, which is limited to 1 to 60.
    ''' </summary>
    Private Sub Alert_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'double sure on Code Verification check
        PassCheck.Checked = CALRODOR.PassCheck.Checked
        'alow user to change the Snooze value with a temp store value
        If SnoozeMinutes.Minimum <= CALRODOR.PassCheck.Tag And CALRODOR.PassCheck.Tag <= SnoozeMinutes.Maximum Then SnoozeMinutes.Value = CALRODOR.PassCheck.Tag
        'general focus set-ups
        Me.Focus()
        If PassCheck.Checked Then
            PassText.Focus()
        Else
            GroupBox3.Focus()
        End If
    End Sub

    Private Sub Alert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
