Namespace DailyAlarmClock
Partial Class CALRODOR
    Inherits System.Windows.Forms.Form

    Friend WithEvents SatAlarmCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents SunFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents SunAudioBrowseButton As System.Windows.Forms.Button
    Friend WithEvents SunCdLabel As System.Windows.Forms.Label
    Friend WithEvents SunSoundSelect As System.Windows.Forms.ComboBox
    Friend WithEvents SunFileText As System.Windows.Forms.TextBox
    Friend WithEvents SunCdTrack As System.Windows.Forms.NumericUpDown
    Friend WithEvents SunAudioText As System.Windows.Forms.TextBox
    Friend WithEvents SunFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SunCdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SunAudioCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents SunAdditionalCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents SunTimes As System.Windows.Forms.ComboBox
    Friend WithEvents SunAddTime As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents SunAlarmCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents SunAlarmCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents MonFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents MonAudioBrowseButton As System.Windows.Forms.Button
    Friend WithEvents MonCdLabel As System.Windows.Forms.Label
    Friend WithEvents MonSoundSelect As System.Windows.Forms.ComboBox
    Friend WithEvents MonFileText As System.Windows.Forms.TextBox
    Friend WithEvents MonCdTrack As System.Windows.Forms.NumericUpDown
    Friend WithEvents MonAudioText As System.Windows.Forms.TextBox
    Friend WithEvents MonSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MonFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MonCdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MonAudioCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents MonAdditionalCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents MonDelTime As System.Windows.Forms.Button
    Friend WithEvents MonTimes As System.Windows.Forms.ComboBox
    Friend WithEvents MonAddTime As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MonAlarmCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents MonAlarmCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents TuesAlarmCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents FriSoundSelect As System.Windows.Forms.ComboBox
    Friend WithEvents SunDelTime As System.Windows.Forms.Button
    Friend WithEvents SunSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PassCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents MonTime1 As DailyAlarmClock.CALRODORTime
    Friend WithEvents MonTime2 As DailyAlarmClock.CALRODORTime
    Friend WithEvents MonNewTime As DailyAlarmClock.CALRODORTime
    Friend WithEvents TuesTime1 As DailyAlarmClock.CALRODORTime
    Friend WithEvents TuesTime2 As DailyAlarmClock.CALRODORTime
    Friend WithEvents TuesNewTime As DailyAlarmClock.CALRODORTime
    Friend WithEvents WedTime1 As DailyAlarmClock.CALRODORTime
    Friend WithEvents WedTime2 As DailyAlarmClock.CALRODORTime
    Friend WithEvents WedNewTime As DailyAlarmClock.CALRODORTime
End Class
End Namespace
