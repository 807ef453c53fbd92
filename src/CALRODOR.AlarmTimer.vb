' Decides on each timer tick whether an alarm should sound for the current weekday, and passes
' that day's sound settings to SoundAlarm when one should. The tick first tests the day's two time
' pickers, each switched on by its own checkbox, against the clock. If neither matches and the
' day's additional-times box is checked, it compares each string in the day's list with the
' current time written as hh:mm:ss AM/PM. Option Strict Off is what lets the Object-typed list and
' checkbox be used late-bound and lets padded hour strings be compared with numbers. The save
' button hands off to Ini_Handler.WriteSettings.
Option Strict Off

Namespace DailyAlarmClock
Partial Public Class CALRODOR
    ''' <summary>
    ''' Matches only on the exact second, so an alarm sounds only if a tick lands within that
    ''' second, and it sounds again on each further tick in that same second. Each SoundAlarm flag
    ''' is passed as Checked And Enabled, so a ticked option whose control is disabled counts as
    ''' off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Held as Object and used late-bound below (.checked, .Items), so whatever day control is
        ' assigned must expose those members or the call fails at run time.
        Dim AdditionalCheck As Object
        Dim AlarmTimes As Object
        Dim sHalf As String
        Dim sHour As String
        Dim sMin As String
        Dim sSec As String
        Dim TheTime As String

        ' Each case tests the day's two pickers. An AM setting matches its hour directly, except
        ' 12 AM, which matches clock hour 0. A PM setting maps through min(23, 12 + Hours Mod 12),
        ' so 12 PM gives 12 and 3 PM gives 15. Minutes and seconds must also equal the clock.
        ' These And/Or operators do not short-circuit, so every property in the expression is read
        ' on each tick.
        Select Case Today.DayOfWeek
            Case DayOfWeek.Sunday
                ' The day's list of extra alarm times, read only by the loop after this Select.
                AlarmTimes = SunTimes
                ' The checkbox that turns that list on; it is tested once, after the Select.
                AdditionalCheck = SunAdditionalCheck
                ' Check both of the time boxes
                If (SunAlarmCheck1.Checked And ((SunTime1.AMPM = "AM" And ((SunTime1.Hours <> 12 And SunTime1.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And SunTime1.Hours = 12))) Or (SunTime1.AMPM = "PM" And min(23, 12 + SunTime1.Hours Mod 12) = TimeOfDay.Hour)) And SunTime1.Minutes = TimeOfDay.Minute And SunTime1.Seconds = TimeOfDay.Second) _
                Or (SunAlarmCheck2.Checked And ((SunTime2.AMPM = "AM" And ((SunTime2.Hours <> 12 And SunTime2.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And SunTime2.Hours = 12))) Or (SunTime2.AMPM = "PM" And min(23, 12 + SunTime2.Hours Mod 12) = TimeOfDay.Hour)) And SunTime2.Minutes = TimeOfDay.Minute And SunTime2.Seconds = TimeOfDay.Second) Then
                    'If one fires off, play that one
                    SoundAlarm(SunAudioCheck.Checked And SunAudioCheck.Enabled, SunAudioText.Text, SunCdCheck.Checked And SunCdCheck.Enabled, SunCdTrack.Value, SunFileCheck.Checked And SunFileCheck.Enabled, SunFileText.Text, SunSoundCheck.Checked And SunSoundCheck.Enabled, SunSoundSelect.SelectedIndex)
                    ' Leaving here skips the extra-times list for this tick, so a picker match and
                    ' a list entry for the same second sound only once.
                    Exit Sub
                End If
            ' Monday through Saturday repeat the Sunday case exactly, each with its own
            ' day-prefixed controls.
            Case DayOfWeek.Monday
                AlarmTimes = MonTimes
                AdditionalCheck = MonAdditionalCheck
                ' Check both of the time boxes
                If (MonAlarmCheck1.Checked And ((MonTime1.AMPM = "AM" And ((MonTime1.Hours <> 12 And MonTime1.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And MonTime1.Hours = 12))) Or (MonTime1.AMPM = "PM" And min(23, 12 + MonTime1.Hours Mod 12) = TimeOfDay.Hour)) And MonTime1.Minutes = TimeOfDay.Minute And MonTime1.Seconds = TimeOfDay.Second) _
                Or (MonAlarmCheck2.Checked And ((MonTime2.AMPM = "AM" And ((MonTime2.Hours <> 12 And MonTime2.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And MonTime2.Hours = 12))) Or (MonTime2.AMPM = "PM" And min(23, 12 + MonTime2.Hours Mod 12) = TimeOfDay.Hour)) And MonTime2.Minutes = TimeOfDay.Minute And MonTime2.Seconds = TimeOfDay.Second) Then
                    'If one fires off, play that one
                    SoundAlarm(MonAudioCheck.Checked And MonAudioCheck.Enabled, MonAudioText.Text, MonCdCheck.Checked And MonCdCheck.Enabled, MonCdTrack.Value, MonFileCheck.Checked And MonFileCheck.Enabled, MonFileText.Text, MonSoundCheck.Checked And MonSoundCheck.Enabled, MonSoundSelect.SelectedIndex)
                    Exit Sub
                End If
            Case DayOfWeek.Tuesday
                AlarmTimes = TuesTimes
                AdditionalCheck = TuesAdditionalCheck
                ' Check both of the time boxes
                If (TuesAlarmCheck1.Checked And ((TuesTime1.AMPM = "AM" And ((TuesTime1.Hours <> 12 And TuesTime1.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And TuesTime1.Hours = 12))) Or (TuesTime1.AMPM = "PM" And min(23, 12 + TuesTime1.Hours Mod 12) = TimeOfDay.Hour)) And TuesTime1.Minutes = TimeOfDay.Minute And TuesTime1.Seconds = TimeOfDay.Second) _
                Or (TuesAlarmCheck2.Checked And ((TuesTime2.AMPM = "AM" And ((TuesTime2.Hours <> 12 And TuesTime2.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And TuesTime2.Hours = 12))) Or (TuesTime2.AMPM = "PM" And min(23, 12 + TuesTime2.Hours Mod 12) = TimeOfDay.Hour)) And TuesTime2.Minutes = TimeOfDay.Minute And TuesTime2.Seconds = TimeOfDay.Second) Then
                    'If one fires off, play that one
                    SoundAlarm(TuesAudioCheck.Checked And TuesAudioCheck.Enabled, TuesAudioText.Text, TuesCdCheck.Checked And TuesCdCheck.Enabled, TuesCdTrack.Value, TuesFileCheck.Checked And TuesFileCheck.Enabled, TuesFileText.Text, TuesSoundCheck.Checked And TuesSoundCheck.Enabled, TuesSoundSelect.SelectedIndex)
                    Exit Sub
                End If
            Case DayOfWeek.Wednesday
                AlarmTimes = WedTimes
                AdditionalCheck = WedAdditionalCheck
                ' Check both of the time boxes
                If (WedAlarmCheck1.Checked And ((WedTime1.AMPM = "AM" And ((WedTime1.Hours <> 12 And WedTime1.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And WedTime1.Hours = 12))) Or (WedTime1.AMPM = "PM" And min(23, 12 + WedTime1.Hours Mod 12) = TimeOfDay.Hour)) And WedTime1.Minutes = TimeOfDay.Minute And WedTime1.Seconds = TimeOfDay.Second) _
                Or (WedAlarmCheck2.Checked And ((WedTime2.AMPM = "AM" And ((WedTime2.Hours <> 12 And WedTime2.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And WedTime2.Hours = 12))) Or (WedTime2.AMPM = "PM" And min(23, 12 + WedTime2.Hours Mod 12) = TimeOfDay.Hour)) And WedTime2.Minutes = TimeOfDay.Minute And WedTime2.Seconds = TimeOfDay.Second) Then
                    'If one fires off, play that one
                    SoundAlarm(WedAudioCheck.Checked And WedAudioCheck.Enabled, WedAudioText.Text, WedCdCheck.Checked And WedCdCheck.Enabled, WedCdTrack.Value, WedFileCheck.Checked And WedFileCheck.Enabled, WedFileText.Text, WedSoundCheck.Checked And WedSoundCheck.Enabled, WedSoundSelect.SelectedIndex)
                    Exit Sub
                End If
            Case DayOfWeek.Thursday
                AlarmTimes = ThursTimes
                AdditionalCheck = ThursAdditionalCheck
                ' Check both of the time boxes
                If (ThursAlarmCheck1.Checked And ((ThursTime1.AMPM = "AM" And ((ThursTime1.Hours <> 12 And ThursTime1.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And ThursTime1.Hours = 12))) Or (ThursTime1.AMPM = "PM" And min(23, 12 + ThursTime1.Hours Mod 12) = TimeOfDay.Hour)) And ThursTime1.Minutes = TimeOfDay.Minute And ThursTime1.Seconds = TimeOfDay.Second) _
                Or (ThursAlarmCheck2.Checked And ((ThursTime2.AMPM = "AM" And ((ThursTime2.Hours <> 12 And ThursTime2.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And ThursTime2.Hours = 12))) Or (ThursTime2.AMPM = "PM" And min(23, 12 + ThursTime2.Hours Mod 12) = TimeOfDay.Hour)) And ThursTime2.Minutes = TimeOfDay.Minute And ThursTime2.Seconds = TimeOfDay.Second) Then
                    'If one fires off, play that one
                    SoundAlarm(ThursAudioCheck.Checked And ThursAudioCheck.Enabled, ThursAudioText.Text, ThursCdCheck.Checked And ThursCdCheck.Enabled, ThursCdTrack.Value, ThursFileCheck.Checked And ThursFileCheck.Enabled, ThursFileText.Text, ThursSoundCheck.Checked And ThursSoundCheck.Enabled, ThursSoundSelect.SelectedIndex)
                    Exit Sub
                End If
            Case DayOfWeek.Friday
                AlarmTimes = FriTimes
                AdditionalCheck = FriAdditionalCheck
                ' Check both of the time boxes
                If (FriAlarmCheck1.Checked And ((FriTime1.AMPM = "AM" And ((FriTime1.Hours <> 12 And FriTime1.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And FriTime1.Hours = 12))) Or (FriTime1.AMPM = "PM" And min(23, 12 + FriTime1.Hours Mod 12) = TimeOfDay.Hour)) And FriTime1.Minutes = TimeOfDay.Minute And FriTime1.Seconds = TimeOfDay.Second) _
                Or (FriAlarmCheck2.Checked And ((FriTime2.AMPM = "AM" And ((FriTime2.Hours <> 12 And FriTime2.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And FriTime2.Hours = 12))) Or (FriTime2.AMPM = "PM" And min(23, 12 + FriTime2.Hours Mod 12) = TimeOfDay.Hour)) And FriTime2.Minutes = TimeOfDay.Minute And FriTime2.Seconds = TimeOfDay.Second) Then
                    'If one fires off, play that one
                    SoundAlarm(FriAudioCheck.Checked And FriAudioCheck.Enabled, FriAudioText.Text, FriCdCheck.Checked And FriCdCheck.Enabled, FriCdTrack.Value, FriFileCheck.Checked And FriFileCheck.Enabled, FriFileText.Text, FriSoundCheck.Checked And FriSoundCheck.Enabled, FriSoundSelect.SelectedIndex)
                    Exit Sub
                End If
            Case DayOfWeek.Saturday
                AlarmTimes = SatTimes
                AdditionalCheck = SatAdditionalCheck
                ' Check both of the time boxes
                If (SatAlarmCheck1.Checked And ((SatTime1.AMPM = "AM" And ((SatTime1.Hours <> 12 And SatTime1.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And SatTime1.Hours = 12))) Or (SatTime1.AMPM = "PM" And min(23, 12 + SatTime1.Hours Mod 12) = TimeOfDay.Hour)) And SatTime1.Minutes = TimeOfDay.Minute And SatTime1.Seconds = TimeOfDay.Second) _
                Or (SatAlarmCheck2.Checked And ((SatTime2.AMPM = "AM" And ((SatTime2.Hours <> 12 And SatTime2.Hours = TimeOfDay.Hour) Or (TimeOfDay.Hour = 0 And SatTime2.Hours = 12))) Or (SatTime2.AMPM = "PM" And min(23, 12 + SatTime2.Hours Mod 12) = TimeOfDay.Hour)) And SatTime2.Minutes = TimeOfDay.Minute And SatTime2.Seconds = TimeOfDay.Second) Then
                    'If one fires off, play that one
                    SoundAlarm(SatAudioCheck.Checked And SatAudioCheck.Enabled, SatAudioText.Text, SatCdCheck.Checked And SatCdCheck.Enabled, SatCdTrack.Value, SatFileCheck.Checked And SatFileCheck.Enabled, SatFileText.Text, SatSoundCheck.Checked And SatSoundCheck.Enabled, SatSoundSelect.SelectedIndex)
                    Exit Sub
                End If
            Case Else
                MsgBox("Daily Alarm Clock can't handle this day")
                Exit Sub
        End Select

        ' When this box is unchecked the list is ignored even if it holds entries, and an empty
        ' list simply skips the loop.
        If AdditionalCheck.checked Then
            ' If there are alarm times
            For Each TheTime In AlarmTimes.Items

                ' Each list item is converted to String for TheTime, so entries are matched purely
                ' as text; the current time string is rebuilt inside the loop for every entry.
                sHour = TimeOfDay.Hour
                ' Zero-pads to two digits, so 7 becomes "07"; minutes and seconds get the same
                ' padding below.
                If sHour.Length < 2 Then
                    sHour = "0" & sHour
                End If

                sMin = TimeOfDay.Minute
                If sMin.Length < 2 Then
                    sMin = "0" & sMin
                End If

                sSec = TimeOfDay.Second
                If sSec.Length < 2 Then
                    sSec = "0" & sSec
                End If

                ' These comparisons turn the padded string back into a number. Subtracting 12
                ' gives a plain number, so it is padded again: 13:05:09 becomes "01:05:09 PM",
                ' while 09:05:09 stays "09:05:09 AM" and 00:05:09 becomes "12:05:09 AM".
                If sHour > 12 Then
                    ' Only hours 13 through 23 reach here, giving "01" through "11".
                    sHour = Format(sHour - 12, "00")
                    sHalf = "PM"
                ElseIf sHour = 12 Then
                    ' Noon keeps "12" and is labelled PM.
                    sHalf = "PM"
                Else
                    ' Only hours 0 through 11 reach this branch; 1 through 11 keep their padded
                    ' form, such as "09".
                    If sHour = 0 Then
                        'make the hour 12 if the time passes midnight into the AM
                        sHour = 12
                    End If
                    sHalf = "AM"
                End If

                ' The entry must match exactly, including the zero-padded hour and single spaces,
                ' such as "07:30:00 AM"; "7:30:00 AM" never matches. There is no exit after a
                ' match, so duplicate entries for the same second each sound the alarm.
                If TheTime = sHour & ":" & sMin & ":" & sSec & " " & sHalf Then
                    ' The day is read again here to pick the same day's sound settings as in the
                    ' first Select.
                    Select Case Today.DayOfWeek
                        Case DayOfWeek.Sunday
                            SoundAlarm(SunAudioCheck.Checked And SunAudioCheck.Enabled, SunAudioText.Text, SunCdCheck.Checked And SunCdCheck.Enabled, SunCdTrack.Value, SunFileCheck.Checked And SunFileCheck.Enabled, SunFileText.Text, SunSoundCheck.Checked And SunSoundCheck.Enabled, SunSoundSelect.SelectedIndex)
                        Case DayOfWeek.Monday
                            SoundAlarm(MonAudioCheck.Checked And MonAudioCheck.Enabled, MonAudioText.Text, MonCdCheck.Checked And MonCdCheck.Enabled, MonCdTrack.Value, MonFileCheck.Checked And MonFileCheck.Enabled, MonFileText.Text, MonSoundCheck.Checked And MonSoundCheck.Enabled, MonSoundSelect.SelectedIndex)
                        Case DayOfWeek.Tuesday
                            SoundAlarm(TuesAudioCheck.Checked And TuesAudioCheck.Enabled, TuesAudioText.Text, TuesCdCheck.Checked And TuesCdCheck.Enabled, TuesCdTrack.Value, TuesFileCheck.Checked And TuesFileCheck.Enabled, TuesFileText.Text, TuesSoundCheck.Checked And TuesSoundCheck.Enabled, TuesSoundSelect.SelectedIndex)
                        Case DayOfWeek.Wednesday
                            SoundAlarm(WedAudioCheck.Checked And WedAudioCheck.Enabled, WedAudioText.Text, WedCdCheck.Checked And WedCdCheck.Enabled, WedCdTrack.Value, WedFileCheck.Checked And WedFileCheck.Enabled, WedFileText.Text, WedSoundCheck.Checked And WedSoundCheck.Enabled, WedSoundSelect.SelectedIndex)
                        Case DayOfWeek.Thursday
                            SoundAlarm(ThursAudioCheck.Checked And ThursAudioCheck.Enabled, ThursAudioText.Text, ThursCdCheck.Checked And ThursCdCheck.Enabled, ThursCdTrack.Value, ThursFileCheck.Checked And ThursFileCheck.Enabled, ThursFileText.Text, ThursSoundCheck.Checked And ThursSoundCheck.Enabled, ThursSoundSelect.SelectedIndex)
                        Case DayOfWeek.Friday
                            SoundAlarm(FriAudioCheck.Checked And FriAudioCheck.Enabled, FriAudioText.Text, FriCdCheck.Checked And FriCdCheck.Enabled, FriCdTrack.Value, FriFileCheck.Checked And FriFileCheck.Enabled, FriFileText.Text, FriSoundCheck.Checked And FriSoundCheck.Enabled, FriSoundSelect.SelectedIndex)
                        Case DayOfWeek.Saturday
                            SoundAlarm(SatAudioCheck.Checked And SatAudioCheck.Enabled, SatAudioText.Text, SatCdCheck.Checked And SatCdCheck.Enabled, SatCdTrack.Value, SatFileCheck.Checked And SatFileCheck.Enabled, SatFileText.Text, SatSoundCheck.Checked And SatSoundCheck.Enabled, SatSoundSelect.SelectedIndex)
                        Case Else
                            MsgBox("Daily Alarm Clock can't handle this day")
                            Exit Sub
                    End Select
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns the smaller of two integers, and b when they are equal; with no As clause the result
    ''' comes back as Object. The tick uses it in the PM hour mapping.
    ''' </summary>
    Public Function min(ByVal a As Integer, ByVal b As Integer)
        If a < b Then
            min = a
        Else
            min = b
        End If
        ' Assigning to the function name already set the result, and Return hands back that same
        ' value.
        Return min
    End Function

    ''' <summary>
    ''' Saves settings when the save button is clicked.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        ' Passes no arguments, so this handler hands nothing over explicitly; what gets written is
        ' decided inside WriteSettings.
        Call Ini_Handler.WriteSettings()

    End Sub

End Class
End Namespace
