Namespace DailyAlarmClock
Partial Class CALRODOR
    Inherits System.Windows.Forms.Form

    Friend WithEvents ThursFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents ThursAudioBrowseButton As System.Windows.Forms.Button
    Friend WithEvents ThursCdLabel As System.Windows.Forms.Label
    Friend WithEvents ThursSoundSelect As System.Windows.Forms.ComboBox
    Friend WithEvents ThursFileText As System.Windows.Forms.TextBox
    Friend WithEvents ThursCdTrack As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThursAudioText As System.Windows.Forms.TextBox
    Friend WithEvents ThursSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ThursFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ThursCdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ThursAudioCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents ThursAdditionalCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ThursDelTime As System.Windows.Forms.Button
    Friend WithEvents ThursTimes As System.Windows.Forms.ComboBox
    Friend WithEvents ThursAddTime As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ThursAlarmCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents ThursAlarmCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents FriFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents FriAudioBrowseButton As System.Windows.Forms.Button
    Friend WithEvents FriCdLabel As System.Windows.Forms.Label
    Friend WithEvents FriFileText As System.Windows.Forms.TextBox
    Friend WithEvents FriCdTrack As System.Windows.Forms.NumericUpDown
    Friend WithEvents FriAudioText As System.Windows.Forms.TextBox
    Friend WithEvents FriSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FriFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FriCdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FriAudioCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents FriAdditionalCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents FriDelTime As System.Windows.Forms.Button
    Friend WithEvents FriTimes As System.Windows.Forms.ComboBox
    Friend WithEvents FriAddTime As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FriAlarmCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents FriAlarmCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents SatFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents SatAudioBrowseButton As System.Windows.Forms.Button
    Friend WithEvents SatCdLabel As System.Windows.Forms.Label
    Friend WithEvents SatSoundSelect As System.Windows.Forms.ComboBox
    Friend WithEvents SatFileText As System.Windows.Forms.TextBox
    Friend WithEvents SatCdTrack As System.Windows.Forms.NumericUpDown
    Friend WithEvents SatAudioText As System.Windows.Forms.TextBox
    Friend WithEvents SatSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SatFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SatCdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SatAudioCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents SatAdditionalCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents SatDelTime As System.Windows.Forms.Button
    Friend WithEvents SatTimes As System.Windows.Forms.ComboBox
    Friend WithEvents SatAddTime As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents SatAlarmCheck2 As System.Windows.Forms.CheckBox

End Class
End Namespace
