Namespace DailyAlarmClock
Partial Class CALRODOR
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VolumeSlider As System.Windows.Forms.TrackBar
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FadeSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents FadeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents AutoSaveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TestButton As System.Windows.Forms.Button
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TuesFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents TuesAudioBrowseButton As System.Windows.Forms.Button
    Friend WithEvents TuesCdLabel As System.Windows.Forms.Label
    Friend WithEvents TuesSoundSelect As System.Windows.Forms.ComboBox
    Friend WithEvents TuesFileText As System.Windows.Forms.TextBox
    Friend WithEvents TuesCdTrack As System.Windows.Forms.NumericUpDown
    Friend WithEvents TuesAudioText As System.Windows.Forms.TextBox
    Friend WithEvents TuesSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TuesFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TuesCdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TuesAudioCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TuesAdditionalCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TuesDelTime As System.Windows.Forms.Button
    Friend WithEvents TuesTimes As System.Windows.Forms.ComboBox
    Friend WithEvents TuesAddTime As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TuesAlarmCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents WedFileBrowseButton As System.Windows.Forms.Button
    Friend WithEvents WedAudioBrowseButton As System.Windows.Forms.Button
    Friend WithEvents WedCdLabel As System.Windows.Forms.Label
    Friend WithEvents WedSoundSelect As System.Windows.Forms.ComboBox
    Friend WithEvents WedFileText As System.Windows.Forms.TextBox
    Friend WithEvents WedCdTrack As System.Windows.Forms.NumericUpDown
    Friend WithEvents WedAudioText As System.Windows.Forms.TextBox
    Friend WithEvents WedSoundCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WedFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WedCdCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WedAudioCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents WedAdditionalCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents WedDelTime As System.Windows.Forms.Button
    Friend WithEvents WedTimes As System.Windows.Forms.ComboBox
    Friend WithEvents WedAddTime As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents WedAlarmCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents WedAlarmCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox

End Class
End Namespace
