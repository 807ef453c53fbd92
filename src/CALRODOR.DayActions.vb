' Event handlers for the per-weekday alarm settings, where each kind of control for Monday through
' Sunday shares one handler. Each handler finds which day raised the event by matching the
' sender's hash code against that day's control, then acts on that day's own controls. The browse
' handlers write the chosen path into the day's text box. The Enable handlers switch a day's
' inputs and browse buttons on or off to follow its check box, so a browse button is usable only
' while its check box is ticked and enabled.
Namespace DailyAlarmClock
Partial Public Class CALRODOR
    ''' <summary>
    ''' Shared Click handler for all seven audio browse buttons; the filter is reset here on every
    ''' click because BrowseFile reuses the same FileDialog with a playlist filter.
    ''' </summary>
    Private Sub BrowseAudio(ByVal sender As Object, ByVal e As EventArgs) Handles MonAudioBrowseButton.Click, TuesAudioBrowseButton.Click, WedAudioBrowseButton.Click, ThursAudioBrowseButton.Click, FriAudioBrowseButton.Click, SatAudioBrowseButton.Click, SunAudioBrowseButton.Click
        ' Sets the filter to audio formats
        FileDialog.Filter = "Audio Files (*.mp3, *.mp2, *.mp1, *.ogg, *.wav, *.aiff)|*.wav;*.mp3;*.aiff;*.mp2;*.mp1;*.ogg|" & _
            "Wav Files (*.wav)|*.wav|Mp3 Files (*.mp3)|*.mp3|All Files|*.*"
        ' Only an OK result writes a path; on Cancel every day's text box keeps its old value.
        If FileDialog.ShowDialog = DialogResult.OK Then
            ' Caller identification
            Select Case sender.GetHashCode
                Case MonAudioBrowseButton.GetHashCode
                    MonAudioText.Text = FileDialog.FileName
                Case TuesAudioBrowseButton.GetHashCode
                    TuesAudioText.Text = FileDialog.FileName
                Case WedAudioBrowseButton.GetHashCode
                    WedAudioText.Text = FileDialog.FileName
                Case ThursAudioBrowseButton.GetHashCode
                    ThursAudioText.Text = FileDialog.FileName
                Case FriAudioBrowseButton.GetHashCode
                    FriAudioText.Text = FileDialog.FileName
                Case SatAudioBrowseButton.GetHashCode
                    SatAudioText.Text = FileDialog.FileName
                Case SunAudioBrowseButton.GetHashCode
                    SunAudioText.Text = FileDialog.FileName
                ' Reached only when the sender is none of the seven buttons listed in Handles; no
                ' text box is changed.
                Case Else
                    MsgBox("Unknown Dialog Caller", MsgBoxStyle.Critical)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Shared Click handler for the seven playlist or file browse buttons, filling the matching
    ''' day's file text box.
    ''' </summary>
    Private Sub BrowseFile(ByVal sender As Object, ByVal e As EventArgs) Handles MonFileBrowseButton.Click, TuesFileBrowseButton.Click, WedFileBrowseButton.Click, ThursFileBrowseButton.Click, FriFileBrowseButton.Click, SatFileBrowseButton.Click, SunFileBrowseButton.Click
        ' Sets the playlist formats
        FileDialog.Filter = "All Files|*.*|Playlists|*.m3u;*.ply;*.asx;*.wax;*.wpl;*.wvx;*.wmx"
        If FileDialog.ShowDialog() = DialogResult.OK Then
            ' Same hash-code matching as BrowseAudio, but against the file browse buttons.
            Select Case sender.GetHashCode
                Case MonFileBrowseButton.GetHashCode
                    MonFileText.Text = FileDialog.FileName
                Case TuesFileBrowseButton.GetHashCode
                    TuesFileText.Text = FileDialog.FileName
                Case WedFileBrowseButton.GetHashCode
                    WedFileText.Text = FileDialog.FileName
                Case ThursFileBrowseButton.GetHashCode
                    ThursFileText.Text = FileDialog.FileName
                Case FriFileBrowseButton.GetHashCode
                    FriFileText.Text = FileDialog.FileName
                Case SatFileBrowseButton.GetHashCode
                    SatFileText.Text = FileDialog.FileName
                Case SunFileBrowseButton.GetHashCode
                    SunFileText.Text = FileDialog.FileName
                Case Else
                    MsgBox("Unknown Dialog Caller", MsgBoxStyle.Critical)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Late binding through Object lets one pair of assignments at the end serve all seven days,
    ''' with Enabled and Checked resolved at run time.
    ''' </summary>
    Private Sub EnableAudio(ByVal sender As Object, ByVal e As EventArgs) Handles MonAudioCheck.CheckedChanged, TuesAudioCheck.CheckedChanged, WedAudioCheck.CheckedChanged, ThursAudioCheck.CheckedChanged, FriAudioCheck.CheckedChanged, SatAudioCheck.CheckedChanged, SunAudioCheck.CheckedChanged
        ' Declares each control as an object
        Dim text As Object = Nothing, button As Object = Nothing

        ' Selects which text box and button to enable
        Select Case sender.GetHashCode
            Case MonAudioCheck.GetHashCode
                text = MonAudioText
                button = MonAudioBrowseButton
            Case TuesAudioCheck.GetHashCode
                text = TuesAudioText
                button = TuesAudioBrowseButton
            Case WedAudioCheck.GetHashCode
                text = WedAudioText
                button = WedAudioBrowseButton
            Case ThursAudioCheck.GetHashCode
                text = ThursAudioText
                button = ThursAudioBrowseButton
            Case FriAudioCheck.GetHashCode
                text = FriAudioText
                button = FriAudioBrowseButton
            Case SatAudioCheck.GetHashCode
                text = SatAudioText
                button = SatAudioBrowseButton
            Case SunAudioCheck.GetHashCode
                text = SunAudioText
                button = SunAudioBrowseButton
            Case Else
                MsgBox("Unknown Checkbox Caller", MsgBoxStyle.Critical)
                ' Leaving here matters because text and button are still Nothing, so the
                ' assignments below would fail on them.
                Exit Sub
        End Select

        ' Non-short-circuit And of two Booleans: a ticked but disabled check box gives True And
        ' False = False, so the day's path box stays off unless its check box is both ticked and
        ' enabled.
        text.Enabled = sender.Checked And sender.enabled
        ' Kept equal to the text box state so the browse button and its path box are always
        ' switched together.
        button.Enabled = sender.Checked And sender.enabled
    End Sub
    ''' <summary>
    ''' Shared CheckedChanged handler for the seven CD check boxes, switching each day's CD label
    ''' and track control.
    ''' </summary>
    Private Sub EnableCd(ByVal sender As Object, ByVal e As EventArgs) Handles MonCdCheck.CheckedChanged, TuesCdCheck.CheckedChanged, WedCdCheck.CheckedChanged, ThursCdCheck.CheckedChanged, FriCdCheck.CheckedChanged, SatCdCheck.CheckedChanged, SunCdCheck.CheckedChanged
        ' Declares each control as an object
        Dim label As Object = Nothing
        Dim track As Object = Nothing

        ' Selects which label and track to enable
        Select Case sender.GetHashCode
            Case MonCdCheck.GetHashCode
                label = MonCdLabel
                track = MonCdTrack
            Case TuesCdCheck.GetHashCode
                label = TuesCdLabel
                track = TuesCdTrack
            Case WedCdCheck.GetHashCode
                label = WedCdLabel
                track = WedCdTrack
            Case ThursCdCheck.GetHashCode
                label = ThursCdLabel
                track = ThursCdTrack
            Case FriCdCheck.GetHashCode
                label = FriCdLabel
                track = FriCdTrack
            Case SatCdCheck.GetHashCode
                label = SatCdLabel
                track = SatCdTrack
            Case SunCdCheck.GetHashCode
                label = SunCdLabel
                track = SunCdTrack
            Case Else
                MsgBox("Unknown Checkbox Caller", MsgBoxStyle.Critical)
                ' Exiting avoids the late-bound assignments below on label and track, which are
                ' still Nothing here.
                Exit Sub
        End Select

        ' Same rule as the audio case: the label and track are enabled only when the check box is
        ' both checked and enabled.
        label.Enabled = sender.Checked And sender.enabled
        track.Enabled = sender.Checked And sender.enabled
    End Sub
    ''' <summary>
    ''' Mirrors EnableAudio for the playlist or file option, pairing each day's file check box with
    ''' its text box and the browse button that BrowseFile handles.
    ''' </summary>
    Private Sub EnableFile(ByVal sender As Object, ByVal e As EventArgs) Handles MonFileCheck.CheckedChanged, TuesFileCheck.CheckedChanged, WedFileCheck.CheckedChanged, ThursFileCheck.CheckedChanged, FriFileCheck.CheckedChanged, SatFileCheck.CheckedChanged, SunFileCheck.CheckedChanged
        ' Declares each control as an object
        Dim text As Object = Nothing, button As Object = Nothing

        ' Selects which text box and button to enable
        Select Case sender.GetHashCode
            Case MonFileCheck.GetHashCode
                text = MonFileText
                button = MonFileBrowseButton
            Case TuesFileCheck.GetHashCode
                text = TuesFileText
                button = TuesFileBrowseButton
            Case WedFileCheck.GetHashCode
                text = WedFileText
                button = WedFileBrowseButton
            Case ThursFileCheck.GetHashCode
                text = ThursFileText
                button = ThursFileBrowseButton
            Case FriFileCheck.GetHashCode
                text = FriFileText
                button = FriFileBrowseButton
            Case SatFileCheck.GetHashCode
                text = SatFileText
                button = SatFileBrowseButton
            Case SunFileCheck.GetHashCode
                text = SunFileText
                button = SunFileBrowseButton
            Case Else
                MsgBox("Unknown Checkbox Caller", MsgBoxStyle.Critical)
                ' As in EnableAudio, leaving here keeps the assignments below from running on
                ' Nothing.
                Exit Sub
        End Select

        ' An unticked check box gives False whatever its own Enabled state, which disables both
        ' the path box and its browse button.
        text.Enabled = sender.Checked And sender.enabled
        button.Enabled = sender.Checked And sender.enabled
    End Sub
    ''' <summary>
    ''' Unlike the other Enable handlers, this one sets the day's combo box directly inside each
    ''' case and uses only Checked, not the check box's own Enabled state.
    ''' </summary>
    Private Sub EnableSound(ByVal sender As Object, ByVal e As EventArgs) Handles MonSoundCheck.CheckedChanged, TuesSoundCheck.CheckedChanged, WedSoundCheck.CheckedChanged, ThursSoundCheck.CheckedChanged, FriSoundCheck.CheckedChanged, SatSoundCheck.CheckedChanged, SunSoundCheck.CheckedChanged
        ' Selects which combo box to enable
        Select Case sender.GetHashCode
            Case MonSoundCheck.GetHashCode
                ' Ticking MonSoundCheck gives True and makes MonSoundSelect usable; unticking it
                ' gives False and disables the combo box.
                MonSoundSelect.Enabled = sender.Checked
            Case TuesSoundCheck.GetHashCode
                TuesSoundSelect.Enabled = sender.Checked
            Case WedSoundCheck.GetHashCode
                WedSoundSelect.Enabled = sender.Checked
            Case ThursSoundCheck.GetHashCode
                ThursSoundSelect.Enabled = sender.Checked
            Case FriSoundCheck.GetHashCode
                FriSoundSelect.Enabled = sender.Checked
            Case SatSoundCheck.GetHashCode
                SatSoundSelect.Enabled = sender.Checked
            Case SunSoundCheck.GetHashCode
                SunSoundSelect.Enabled = sender.Checked
            ' No Exit Sub is needed here because nothing runs after the Select block.
            Case Else
                MsgBox("Unknown Checkbox Caller", MsgBoxStyle.Critical)
        End Select
    End Sub
End Class
End Namespace
