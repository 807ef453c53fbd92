Namespace DailyAlarmClock
Partial Class CALRODOR
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CALRODOR))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.MonFileBrowseButton = New System.Windows.Forms.Button
        Me.MonAudioBrowseButton = New System.Windows.Forms.Button
        Me.MonCdLabel = New System.Windows.Forms.Label
        Me.MonSoundSelect = New System.Windows.Forms.ComboBox
        Me.MonFileText = New System.Windows.Forms.TextBox
        Me.MonCdTrack = New System.Windows.Forms.NumericUpDown
        Me.MonAudioText = New System.Windows.Forms.TextBox
        Me.MonSoundCheck = New System.Windows.Forms.CheckBox
        Me.MonFileCheck = New System.Windows.Forms.CheckBox
        Me.MonCdCheck = New System.Windows.Forms.CheckBox
        Me.MonAudioCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.MonTime1 = New CALRODORTime()
        Me.MonTime2 = New CALRODORTime()
        Me.MonAdditionalCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.MonNewTime = New CALRODORTime
        Me.MonDelTime = New System.Windows.Forms.Button
        Me.MonTimes = New System.Windows.Forms.ComboBox
        Me.MonAddTime = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.MonAlarmCheck2 = New System.Windows.Forms.CheckBox
        Me.MonAlarmCheck1 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TuesFileBrowseButton = New System.Windows.Forms.Button
        Me.TuesAudioBrowseButton = New System.Windows.Forms.Button
        Me.TuesCdLabel = New System.Windows.Forms.Label
        Me.TuesSoundSelect = New System.Windows.Forms.ComboBox
        Me.TuesFileText = New System.Windows.Forms.TextBox
        Me.TuesCdTrack = New System.Windows.Forms.NumericUpDown
        Me.TuesAudioText = New System.Windows.Forms.TextBox
        Me.TuesSoundCheck = New System.Windows.Forms.CheckBox
        Me.TuesFileCheck = New System.Windows.Forms.CheckBox
        Me.TuesCdCheck = New System.Windows.Forms.CheckBox
        Me.TuesAudioCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TuesTime1 = New CALRODORTime()
        Me.TuesTime2 = New CALRODORTime()
        Me.TuesAdditionalCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TuesNewTime = New CALRODORTime
        Me.TuesDelTime = New System.Windows.Forms.Button
        Me.TuesTimes = New System.Windows.Forms.ComboBox
        Me.TuesAddTime = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TuesAlarmCheck2 = New System.Windows.Forms.CheckBox
        Me.TuesAlarmCheck1 = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.WedFileBrowseButton = New System.Windows.Forms.Button
        Me.WedAudioBrowseButton = New System.Windows.Forms.Button
        Me.WedCdLabel = New System.Windows.Forms.Label
        Me.WedSoundSelect = New System.Windows.Forms.ComboBox
        Me.WedFileText = New System.Windows.Forms.TextBox
        Me.WedCdTrack = New System.Windows.Forms.NumericUpDown
        Me.WedAudioText = New System.Windows.Forms.TextBox
        Me.WedSoundCheck = New System.Windows.Forms.CheckBox
        Me.WedFileCheck = New System.Windows.Forms.CheckBox
        Me.WedCdCheck = New System.Windows.Forms.CheckBox
        Me.WedAudioCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.WedTime1 = New CALRODORTime()
        Me.WedTime2 = New CALRODORTime()
        Me.WedAdditionalCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.WedNewTime = New CALRODORTime
        Me.WedDelTime = New System.Windows.Forms.Button
        Me.WedTimes = New System.Windows.Forms.ComboBox
        Me.WedAddTime = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.WedAlarmCheck2 = New System.Windows.Forms.CheckBox
        Me.WedAlarmCheck1 = New System.Windows.Forms.CheckBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.ThursFileBrowseButton = New System.Windows.Forms.Button
        Me.ThursAudioBrowseButton = New System.Windows.Forms.Button
        Me.ThursCdLabel = New System.Windows.Forms.Label
        Me.ThursSoundSelect = New System.Windows.Forms.ComboBox
        Me.ThursFileText = New System.Windows.Forms.TextBox
        Me.ThursCdTrack = New System.Windows.Forms.NumericUpDown
        Me.ThursAudioText = New System.Windows.Forms.TextBox
        Me.ThursSoundCheck = New System.Windows.Forms.CheckBox
        Me.ThursFileCheck = New System.Windows.Forms.CheckBox
        Me.ThursCdCheck = New System.Windows.Forms.CheckBox
        Me.ThursAudioCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.ThursTime1 = New CALRODORTime()
        Me.ThursTime2 = New CALRODORTime()
        Me.ThursAdditionalCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.ThursNewTime = New CALRODORTime
        Me.ThursDelTime = New System.Windows.Forms.Button
        Me.ThursTimes = New System.Windows.Forms.ComboBox
        Me.ThursAddTime = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.ThursAlarmCheck2 = New System.Windows.Forms.CheckBox
        Me.ThursAlarmCheck1 = New System.Windows.Forms.CheckBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.FriFileBrowseButton = New System.Windows.Forms.Button
        Me.FriAudioBrowseButton = New System.Windows.Forms.Button
        Me.FriCdLabel = New System.Windows.Forms.Label
        Me.FriSoundSelect = New System.Windows.Forms.ComboBox
        Me.FriFileText = New System.Windows.Forms.TextBox
        Me.FriCdTrack = New System.Windows.Forms.NumericUpDown
        Me.FriAudioText = New System.Windows.Forms.TextBox
        Me.FriSoundCheck = New System.Windows.Forms.CheckBox
        Me.FriFileCheck = New System.Windows.Forms.CheckBox
        Me.FriCdCheck = New System.Windows.Forms.CheckBox
        Me.FriAudioCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.FriTime1 = New CALRODORTime()
        Me.FriTime2 = New CALRODORTime()
        Me.FriAdditionalCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.FriNewTime = New CALRODORTime
        Me.FriDelTime = New System.Windows.Forms.Button
        Me.FriTimes = New System.Windows.Forms.ComboBox
        Me.FriAddTime = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.FriAlarmCheck2 = New System.Windows.Forms.CheckBox
        Me.FriAlarmCheck1 = New System.Windows.Forms.CheckBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.SatFileBrowseButton = New System.Windows.Forms.Button
        Me.SatAudioBrowseButton = New System.Windows.Forms.Button
        Me.SatCdLabel = New System.Windows.Forms.Label
        Me.SatSoundSelect = New System.Windows.Forms.ComboBox
        Me.SatFileText = New System.Windows.Forms.TextBox
        Me.SatCdTrack = New System.Windows.Forms.NumericUpDown
        Me.SatAudioText = New System.Windows.Forms.TextBox
        Me.SatSoundCheck = New System.Windows.Forms.CheckBox
        Me.SatFileCheck = New System.Windows.Forms.CheckBox
        Me.SatCdCheck = New System.Windows.Forms.CheckBox
        Me.SatAudioCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.SatTime1 = New CALRODORTime()
        Me.SatTime2 = New CALRODORTime()
        Me.SatAdditionalCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.SatNewTime = New CALRODORTime
        Me.SatDelTime = New System.Windows.Forms.Button
        Me.SatTimes = New System.Windows.Forms.ComboBox
        Me.SatAddTime = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.SatAlarmCheck2 = New System.Windows.Forms.CheckBox
        Me.SatAlarmCheck1 = New System.Windows.Forms.CheckBox
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.SunFileBrowseButton = New System.Windows.Forms.Button
        Me.SunAudioBrowseButton = New System.Windows.Forms.Button
        Me.SunCdLabel = New System.Windows.Forms.Label
        Me.SunSoundSelect = New System.Windows.Forms.ComboBox
        Me.SunFileText = New System.Windows.Forms.TextBox
        Me.SunCdTrack = New System.Windows.Forms.NumericUpDown
        Me.SunAudioText = New System.Windows.Forms.TextBox
        Me.SunSoundCheck = New System.Windows.Forms.CheckBox
        Me.SunFileCheck = New System.Windows.Forms.CheckBox
        Me.SunCdCheck = New System.Windows.Forms.CheckBox
        Me.SunAudioCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.SunTime1 = New CALRODORTime()
        Me.SunTime2 = New CALRODORTime()
        Me.SunAdditionalCheck = New System.Windows.Forms.CheckBox
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.SunNewTime = New CALRODORTime
        Me.SunDelTime = New System.Windows.Forms.Button
        Me.SunTimes = New System.Windows.Forms.ComboBox
        Me.SunAddTime = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.SunAlarmCheck2 = New System.Windows.Forms.CheckBox
        Me.SunAlarmCheck1 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SaveButton = New System.Windows.Forms.Button
        Me.AutoSaveCheck = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.FadeSeconds = New System.Windows.Forms.NumericUpDown
        Me.FadeCheck = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.VolumeSlider = New System.Windows.Forms.TrackBar
        Me.TestButton = New System.Windows.Forms.Button
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PassCheck = New System.Windows.Forms.CheckBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.MonCdTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.TuesCdTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.WedCdTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.ThursCdTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.FriCdTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.SatCdTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.SunCdTrack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.FadeSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolumeSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Location = New System.Drawing.Point(4, 8)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(435, 252)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(427, 226)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Mon"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.MonFileBrowseButton)
        Me.GroupBox4.Controls.Add(Me.MonAudioBrowseButton)
        Me.GroupBox4.Controls.Add(Me.MonCdLabel)
        Me.GroupBox4.Controls.Add(Me.MonSoundSelect)
        Me.GroupBox4.Controls.Add(Me.MonFileText)
        Me.GroupBox4.Controls.Add(Me.MonCdTrack)
        Me.GroupBox4.Controls.Add(Me.MonAudioText)
        Me.GroupBox4.Controls.Add(Me.MonSoundCheck)
        Me.GroupBox4.Controls.Add(Me.MonFileCheck)
        Me.GroupBox4.Controls.Add(Me.MonCdCheck)
        Me.GroupBox4.Controls.Add(Me.MonAudioCheck)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(419, 118)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Alarm Action"
        '
        'MonFileBrowseButton
        '
        Me.MonFileBrowseButton.Enabled = False
        Me.MonFileBrowseButton.Location = New System.Drawing.Point(389, 64)
        Me.MonFileBrowseButton.Name = "MonFileBrowseButton"
        Me.MonFileBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.MonFileBrowseButton.TabIndex = 17
        Me.MonFileBrowseButton.Text = "..."
        '
        'MonAudioBrowseButton
        '
        Me.MonAudioBrowseButton.Enabled = False
        Me.MonAudioBrowseButton.Location = New System.Drawing.Point(388, 17)
        Me.MonAudioBrowseButton.Name = "MonAudioBrowseButton"
        Me.MonAudioBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.MonAudioBrowseButton.TabIndex = 12
        Me.MonAudioBrowseButton.Text = "..."
        '
        'MonCdLabel
        '
        Me.MonCdLabel.AutoSize = True
        Me.MonCdLabel.Enabled = False
        Me.MonCdLabel.Location = New System.Drawing.Point(128, 43)
        Me.MonCdLabel.Name = "MonCdLabel"
        Me.MonCdLabel.Size = New System.Drawing.Size(77, 13)
        Me.MonCdLabel.TabIndex = 8
        Me.MonCdLabel.Text = "Track To Play:"
        '
        'MonSoundSelect
        '
        Me.MonSoundSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonSoundSelect.Enabled = False
        Me.MonSoundSelect.FormattingEnabled = True
        Me.MonSoundSelect.Location = New System.Drawing.Point(129, 88)
        Me.MonSoundSelect.Name = "MonSoundSelect"
        Me.MonSoundSelect.Size = New System.Drawing.Size(252, 21)
        Me.MonSoundSelect.TabIndex = 19
        '
        'MonFileText
        '
        Me.MonFileText.Enabled = False
        Me.MonFileText.Location = New System.Drawing.Point(129, 64)
        Me.MonFileText.Name = "MonFileText"
        Me.MonFileText.Size = New System.Drawing.Size(252, 20)
        Me.MonFileText.TabIndex = 16
        '
        'MonCdTrack
        '
        Me.MonCdTrack.Enabled = False
        Me.MonCdTrack.Location = New System.Drawing.Point(207, 42)
        Me.MonCdTrack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.MonCdTrack.Name = "MonCdTrack"
        Me.MonCdTrack.Size = New System.Drawing.Size(37, 20)
        Me.MonCdTrack.TabIndex = 14
        Me.MonCdTrack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'MonAudioText
        '
        Me.MonAudioText.Enabled = False
        Me.MonAudioText.Location = New System.Drawing.Point(129, 18)
        Me.MonAudioText.Name = "MonAudioText"
        Me.MonAudioText.Size = New System.Drawing.Size(252, 20)
        Me.MonAudioText.TabIndex = 11
        '
        'MonSoundCheck
        '
        Me.MonSoundCheck.AutoSize = True
        Me.MonSoundCheck.Location = New System.Drawing.Point(6, 88)
        Me.MonSoundCheck.Name = "MonSoundCheck"
        Me.MonSoundCheck.Size = New System.Drawing.Size(127, 17)
        Me.MonSoundCheck.TabIndex = 18
        Me.MonSoundCheck.Text = "Play A Default Sound"
        '
        'MonFileCheck
        '
        Me.MonFileCheck.AutoSize = True
        Me.MonFileCheck.Location = New System.Drawing.Point(6, 64)
        Me.MonFileCheck.Name = "MonFileCheck"
        Me.MonFileCheck.Size = New System.Drawing.Size(119, 17)
        Me.MonFileCheck.TabIndex = 15
        Me.MonFileCheck.Text = "Run A File/Program"
        '
        'MonCdCheck
        '
        Me.MonCdCheck.AutoSize = True
        Me.MonCdCheck.Enabled = False
        Me.MonCdCheck.Location = New System.Drawing.Point(6, 42)
        Me.MonCdCheck.Name = "MonCdCheck"
        Me.MonCdCheck.Size = New System.Drawing.Size(105, 17)
        Me.MonCdCheck.TabIndex = 13
        Me.MonCdCheck.Text = "Play A CD Track"
        '
        'MonAudioCheck
        '
        Me.MonAudioCheck.AutoSize = True
        Me.MonAudioCheck.Location = New System.Drawing.Point(6, 18)
        Me.MonAudioCheck.Name = "MonAudioCheck"
        Me.MonAudioCheck.Size = New System.Drawing.Size(111, 17)
        Me.MonAudioCheck.TabIndex = 10
        Me.MonAudioCheck.Text = "Play An Audio File"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MonTime1)
        Me.GroupBox3.Controls.Add(Me.MonTime2)
        Me.GroupBox3.Controls.Add(Me.MonAdditionalCheck)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.MonAlarmCheck2)
        Me.GroupBox3.Controls.Add(Me.MonAlarmCheck1)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(420, 97)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Wake Up Settings"
        '
        'MonTime1
        '
        Me.MonTime1.AMPM = "AM"
        Me.MonTime1.BackColor = System.Drawing.Color.Transparent
        Me.MonTime1.Hours = 7
        Me.MonTime1.Location = New System.Drawing.Point(129, 23)
        Me.MonTime1.Minutes = 0
        Me.MonTime1.Name = "MonTime1"
        Me.MonTime1.Seconds = 0
        Me.MonTime1.Size = New System.Drawing.Size(100, 20)
        Me.MonTime1.TabIndex = 2
        Me.MonTime1.Time = "07:00:00 AM"
        '
        'MonTime2
        '
        Me.MonTime2.AMPM = "AM"
        Me.MonTime2.BackColor = System.Drawing.Color.Transparent
        Me.MonTime2.Hours = 7
        Me.MonTime2.Location = New System.Drawing.Point(129, 46)
        Me.MonTime2.Minutes = 15
        Me.MonTime2.Name = "MonTime2"
        Me.MonTime2.Seconds = 0
        Me.MonTime2.Size = New System.Drawing.Size(100, 20)
        Me.MonTime2.TabIndex = 4
        Me.MonTime2.Time = "07:15:00 AM"
        '
        'MonAdditionalCheck
        '
        Me.MonAdditionalCheck.AutoSize = True
        Me.MonAdditionalCheck.Location = New System.Drawing.Point(6, 69)
        Me.MonAdditionalCheck.Name = "MonAdditionalCheck"
        Me.MonAdditionalCheck.Size = New System.Drawing.Size(139, 17)
        Me.MonAdditionalCheck.TabIndex = 5
        Me.MonAdditionalCheck.Text = "Enable Additional Times"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.MonNewTime)
        Me.GroupBox5.Controls.Add(Me.MonDelTime)
        Me.GroupBox5.Controls.Add(Me.MonTimes)
        Me.GroupBox5.Controls.Add(Me.MonAddTime)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Location = New System.Drawing.Point(239, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(175, 79)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Additional Times"
        '
        'MonNewTime
        '
        Me.MonNewTime.AMPM = "AM"
        Me.MonNewTime.BackColor = System.Drawing.Color.Transparent
        Me.MonNewTime.Hours = 7
        Me.MonNewTime.Location = New System.Drawing.Point(42, 19)
        Me.MonNewTime.Minutes = 0
        Me.MonNewTime.Name = "MonNewTime"
        Me.MonNewTime.Seconds = 0
        Me.MonNewTime.Size = New System.Drawing.Size(100, 20)
        Me.MonNewTime.TabIndex = 6
        Me.MonNewTime.Time = "07:00:00 AM"
        '
        'MonDelTime
        '
        Me.MonDelTime.Location = New System.Drawing.Point(142, 45)
        Me.MonDelTime.Name = "MonDelTime"
        Me.MonDelTime.Size = New System.Drawing.Size(26, 21)
        Me.MonDelTime.TabIndex = 9
        Me.MonDelTime.Text = "-"
        '
        'MonTimes
        '
        Me.MonTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonTimes.FormattingEnabled = True
        Me.MonTimes.Location = New System.Drawing.Point(42, 45)
        Me.MonTimes.Name = "MonTimes"
        Me.MonTimes.Size = New System.Drawing.Size(100, 21)
        Me.MonTimes.TabIndex = 8
        '
        'MonAddTime
        '
        Me.MonAddTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MonAddTime.Location = New System.Drawing.Point(142, 19)
        Me.MonAddTime.Name = "MonAddTime"
        Me.MonAddTime.Size = New System.Drawing.Size(26, 21)
        Me.MonAddTime.TabIndex = 7
        Me.MonAddTime.Text = "+"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Time:"
        '
        'MonAlarmCheck2
        '
        Me.MonAlarmCheck2.AutoSize = True
        Me.MonAlarmCheck2.Location = New System.Drawing.Point(6, 46)
        Me.MonAlarmCheck2.Name = "MonAlarmCheck2"
        Me.MonAlarmCheck2.Size = New System.Drawing.Size(121, 17)
        Me.MonAlarmCheck2.TabIndex = 3
        Me.MonAlarmCheck2.Text = "Second Alarm Time:"
        '
        'MonAlarmCheck1
        '
        Me.MonAlarmCheck1.AutoSize = True
        Me.MonAlarmCheck1.Location = New System.Drawing.Point(6, 23)
        Me.MonAlarmCheck1.Name = "MonAlarmCheck1"
        Me.MonAlarmCheck1.Size = New System.Drawing.Size(103, 17)
        Me.MonAlarmCheck1.TabIndex = 1
        Me.MonAlarmCheck1.Text = "First Alarm Time:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(-53, -256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(24, 13)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(427, 226)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Tues"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TuesFileBrowseButton)
        Me.GroupBox6.Controls.Add(Me.TuesAudioBrowseButton)
        Me.GroupBox6.Controls.Add(Me.TuesCdLabel)
        Me.GroupBox6.Controls.Add(Me.TuesSoundSelect)
        Me.GroupBox6.Controls.Add(Me.TuesFileText)
        Me.GroupBox6.Controls.Add(Me.TuesCdTrack)
        Me.GroupBox6.Controls.Add(Me.TuesAudioText)
        Me.GroupBox6.Controls.Add(Me.TuesSoundCheck)
        Me.GroupBox6.Controls.Add(Me.TuesFileCheck)
        Me.GroupBox6.Controls.Add(Me.TuesCdCheck)
        Me.GroupBox6.Controls.Add(Me.TuesAudioCheck)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(419, 118)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Alarm Action"
        '
        'TuesFileBrowseButton
        '
        Me.TuesFileBrowseButton.Enabled = False
        Me.TuesFileBrowseButton.Location = New System.Drawing.Point(389, 64)
        Me.TuesFileBrowseButton.Name = "TuesFileBrowseButton"
        Me.TuesFileBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.TuesFileBrowseButton.TabIndex = 17
        Me.TuesFileBrowseButton.Text = "..."
        '
        'TuesAudioBrowseButton
        '
        Me.TuesAudioBrowseButton.Enabled = False
        Me.TuesAudioBrowseButton.Location = New System.Drawing.Point(388, 17)
        Me.TuesAudioBrowseButton.Name = "TuesAudioBrowseButton"
        Me.TuesAudioBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.TuesAudioBrowseButton.TabIndex = 12
        Me.TuesAudioBrowseButton.Text = "..."
        '
        'TuesCdLabel
        '
        Me.TuesCdLabel.AutoSize = True
        Me.TuesCdLabel.Enabled = False
        Me.TuesCdLabel.Location = New System.Drawing.Point(128, 43)
        Me.TuesCdLabel.Name = "TuesCdLabel"
        Me.TuesCdLabel.Size = New System.Drawing.Size(77, 13)
        Me.TuesCdLabel.TabIndex = 8
        Me.TuesCdLabel.Text = "Track To Play:"
        '
        'TuesSoundSelect
        '
        Me.TuesSoundSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TuesSoundSelect.Enabled = False
        Me.TuesSoundSelect.FormattingEnabled = True
        Me.TuesSoundSelect.Location = New System.Drawing.Point(129, 88)
        Me.TuesSoundSelect.Name = "TuesSoundSelect"
        Me.TuesSoundSelect.Size = New System.Drawing.Size(252, 21)
        Me.TuesSoundSelect.TabIndex = 19
        '
        'TuesFileText
        '
        Me.TuesFileText.Enabled = False
        Me.TuesFileText.Location = New System.Drawing.Point(129, 64)
        Me.TuesFileText.Name = "TuesFileText"
        Me.TuesFileText.Size = New System.Drawing.Size(252, 20)
        Me.TuesFileText.TabIndex = 16
        '
        'TuesCdTrack
        '
        Me.TuesCdTrack.Enabled = False
        Me.TuesCdTrack.Location = New System.Drawing.Point(207, 42)
        Me.TuesCdTrack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TuesCdTrack.Name = "TuesCdTrack"
        Me.TuesCdTrack.Size = New System.Drawing.Size(37, 20)
        Me.TuesCdTrack.TabIndex = 14
        Me.TuesCdTrack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TuesAudioText
        '
        Me.TuesAudioText.Enabled = False
        Me.TuesAudioText.Location = New System.Drawing.Point(129, 18)
        Me.TuesAudioText.Name = "TuesAudioText"
        Me.TuesAudioText.Size = New System.Drawing.Size(252, 20)
        Me.TuesAudioText.TabIndex = 11
        '
        'TuesSoundCheck
        '
        Me.TuesSoundCheck.AutoSize = True
        Me.TuesSoundCheck.Location = New System.Drawing.Point(6, 88)
        Me.TuesSoundCheck.Name = "TuesSoundCheck"
        Me.TuesSoundCheck.Size = New System.Drawing.Size(127, 17)
        Me.TuesSoundCheck.TabIndex = 18
        Me.TuesSoundCheck.Text = "Play A Default Sound"
        '
        'TuesFileCheck
        '
        Me.TuesFileCheck.AutoSize = True
        Me.TuesFileCheck.Location = New System.Drawing.Point(6, 64)
        Me.TuesFileCheck.Name = "TuesFileCheck"
        Me.TuesFileCheck.Size = New System.Drawing.Size(119, 17)
        Me.TuesFileCheck.TabIndex = 15
        Me.TuesFileCheck.Text = "Run A File/Program"
        '
        'TuesCdCheck
        '
        Me.TuesCdCheck.AutoSize = True
        Me.TuesCdCheck.Enabled = False
        Me.TuesCdCheck.Location = New System.Drawing.Point(6, 42)
        Me.TuesCdCheck.Name = "TuesCdCheck"
        Me.TuesCdCheck.Size = New System.Drawing.Size(105, 17)
        Me.TuesCdCheck.TabIndex = 13
        Me.TuesCdCheck.Text = "Play A CD Track"
        '
        'TuesAudioCheck
        '
        Me.TuesAudioCheck.AutoSize = True
        Me.TuesAudioCheck.Location = New System.Drawing.Point(6, 18)
        Me.TuesAudioCheck.Name = "TuesAudioCheck"
        Me.TuesAudioCheck.Size = New System.Drawing.Size(111, 17)
        Me.TuesAudioCheck.TabIndex = 10
        Me.TuesAudioCheck.Text = "Play An Audio File"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TuesTime1)
        Me.GroupBox7.Controls.Add(Me.TuesTime2)
        Me.GroupBox7.Controls.Add(Me.TuesAdditionalCheck)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.TuesAlarmCheck2)
        Me.GroupBox7.Controls.Add(Me.TuesAlarmCheck1)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(420, 97)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Wake Up Settings"
        '
        'TuesTime1
        '
        Me.TuesTime1.AMPM = "AM"
        Me.TuesTime1.BackColor = System.Drawing.Color.Transparent
        Me.TuesTime1.Hours = 7
        Me.TuesTime1.Location = New System.Drawing.Point(129, 23)
        Me.TuesTime1.Minutes = 0
        Me.TuesTime1.Name = "TuesTime1"
        Me.TuesTime1.Seconds = 0
        Me.TuesTime1.Size = New System.Drawing.Size(100, 20)
        Me.TuesTime1.TabIndex = 2
        Me.TuesTime1.Time = "07:00:00 AM"
        '
        'TuesTime2
        '
        Me.TuesTime2.AMPM = "AM"
        Me.TuesTime2.BackColor = System.Drawing.Color.Transparent
        Me.TuesTime2.Hours = 7
        Me.TuesTime2.Location = New System.Drawing.Point(129, 46)
        Me.TuesTime2.Minutes = 15
        Me.TuesTime2.Name = "TuesTime2"
        Me.TuesTime2.Seconds = 0
        Me.TuesTime2.Size = New System.Drawing.Size(100, 20)
        Me.TuesTime2.TabIndex = 4
        Me.TuesTime2.Time = "07:15:00 AM"
        '
        'TuesAdditionalCheck
        '
        Me.TuesAdditionalCheck.AutoSize = True
        Me.TuesAdditionalCheck.Location = New System.Drawing.Point(6, 69)
        Me.TuesAdditionalCheck.Name = "TuesAdditionalCheck"
        Me.TuesAdditionalCheck.Size = New System.Drawing.Size(139, 17)
        Me.TuesAdditionalCheck.TabIndex = 5
        Me.TuesAdditionalCheck.Text = "Enable Additional Times"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TuesNewTime)
        Me.GroupBox8.Controls.Add(Me.TuesDelTime)
        Me.GroupBox8.Controls.Add(Me.TuesTimes)
        Me.GroupBox8.Controls.Add(Me.TuesAddTime)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Location = New System.Drawing.Point(239, 12)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(175, 79)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Additional Times"
        '
        'TuesNewTime
        '
        Me.TuesNewTime.AMPM = "AM"
        Me.TuesNewTime.BackColor = System.Drawing.Color.Transparent
        Me.TuesNewTime.Hours = 7
        Me.TuesNewTime.Location = New System.Drawing.Point(42, 19)
        Me.TuesNewTime.Minutes = 0
        Me.TuesNewTime.Name = "TuesNewTime"
        Me.TuesNewTime.Seconds = 0
        Me.TuesNewTime.Size = New System.Drawing.Size(100, 20)
        Me.TuesNewTime.TabIndex = 6
        Me.TuesNewTime.Time = "07:00:00 AM"
        '
        'TuesDelTime
        '
        Me.TuesDelTime.Location = New System.Drawing.Point(142, 45)
        Me.TuesDelTime.Name = "TuesDelTime"
        Me.TuesDelTime.Size = New System.Drawing.Size(26, 21)
        Me.TuesDelTime.TabIndex = 9
        Me.TuesDelTime.Text = "-"
        '
        'TuesTimes
        '
        Me.TuesTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TuesTimes.FormattingEnabled = True
        Me.TuesTimes.Location = New System.Drawing.Point(42, 45)
        Me.TuesTimes.Name = "TuesTimes"
        Me.TuesTimes.Size = New System.Drawing.Size(100, 21)
        Me.TuesTimes.TabIndex = 8
        '
        'TuesAddTime
        '
        Me.TuesAddTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TuesAddTime.Location = New System.Drawing.Point(142, 19)
        Me.TuesAddTime.Name = "TuesAddTime"
        Me.TuesAddTime.Size = New System.Drawing.Size(26, 21)
        Me.TuesAddTime.TabIndex = 7
        Me.TuesAddTime.Text = "+"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Time:"
        '
        'TuesAlarmCheck2
        '
        Me.TuesAlarmCheck2.AutoSize = True
        Me.TuesAlarmCheck2.Location = New System.Drawing.Point(6, 46)
        Me.TuesAlarmCheck2.Name = "TuesAlarmCheck2"
        Me.TuesAlarmCheck2.Size = New System.Drawing.Size(121, 17)
        Me.TuesAlarmCheck2.TabIndex = 3
        Me.TuesAlarmCheck2.Text = "Second Alarm Time:"
        '
        'TuesAlarmCheck1
        '
        Me.TuesAlarmCheck1.AutoSize = True
        Me.TuesAlarmCheck1.Location = New System.Drawing.Point(6, 23)
        Me.TuesAlarmCheck1.Name = "TuesAlarmCheck1"
        Me.TuesAlarmCheck1.Size = New System.Drawing.Size(103, 17)
        Me.TuesAlarmCheck1.TabIndex = 1
        Me.TuesAlarmCheck1.Text = "First Alarm Time:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(427, 226)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Wed"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.WedFileBrowseButton)
        Me.GroupBox9.Controls.Add(Me.WedAudioBrowseButton)
        Me.GroupBox9.Controls.Add(Me.WedCdLabel)
        Me.GroupBox9.Controls.Add(Me.WedSoundSelect)
        Me.GroupBox9.Controls.Add(Me.WedFileText)
        Me.GroupBox9.Controls.Add(Me.WedCdTrack)
        Me.GroupBox9.Controls.Add(Me.WedAudioText)
        Me.GroupBox9.Controls.Add(Me.WedSoundCheck)
        Me.GroupBox9.Controls.Add(Me.WedFileCheck)
        Me.GroupBox9.Controls.Add(Me.WedCdCheck)
        Me.GroupBox9.Controls.Add(Me.WedAudioCheck)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(419, 118)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Alarm Action"
        '
        'WedFileBrowseButton
        '
        Me.WedFileBrowseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.WedFileBrowseButton.Enabled = False
        Me.WedFileBrowseButton.Location = New System.Drawing.Point(389, 64)
        Me.WedFileBrowseButton.Name = "WedFileBrowseButton"
        Me.WedFileBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.WedFileBrowseButton.TabIndex = 17
        Me.WedFileBrowseButton.Text = "..."
        '
        'WedAudioBrowseButton
        '
        Me.WedAudioBrowseButton.Enabled = False
        Me.WedAudioBrowseButton.Location = New System.Drawing.Point(388, 17)
        Me.WedAudioBrowseButton.Name = "WedAudioBrowseButton"
        Me.WedAudioBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.WedAudioBrowseButton.TabIndex = 12
        Me.WedAudioBrowseButton.Text = "..."
        '
        'WedCdLabel
        '
        Me.WedCdLabel.AutoSize = True
        Me.WedCdLabel.Enabled = False
        Me.WedCdLabel.Location = New System.Drawing.Point(128, 43)
        Me.WedCdLabel.Name = "WedCdLabel"
        Me.WedCdLabel.Size = New System.Drawing.Size(77, 13)
        Me.WedCdLabel.TabIndex = 8
        Me.WedCdLabel.Text = "Track To Play:"
        '
        'WedSoundSelect
        '
        Me.WedSoundSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WedSoundSelect.Enabled = False
        Me.WedSoundSelect.FormattingEnabled = True
        Me.WedSoundSelect.Location = New System.Drawing.Point(129, 88)
        Me.WedSoundSelect.Name = "WedSoundSelect"
        Me.WedSoundSelect.Size = New System.Drawing.Size(252, 21)
        Me.WedSoundSelect.TabIndex = 19
        '
        'WedFileText
        '
        Me.WedFileText.Enabled = False
        Me.WedFileText.Location = New System.Drawing.Point(129, 64)
        Me.WedFileText.Name = "WedFileText"
        Me.WedFileText.Size = New System.Drawing.Size(252, 20)
        Me.WedFileText.TabIndex = 16
        '
        'WedCdTrack
        '
        Me.WedCdTrack.Enabled = False
        Me.WedCdTrack.Location = New System.Drawing.Point(207, 42)
        Me.WedCdTrack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WedCdTrack.Name = "WedCdTrack"
        Me.WedCdTrack.Size = New System.Drawing.Size(37, 20)
        Me.WedCdTrack.TabIndex = 14
        Me.WedCdTrack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'WedAudioText
        '
        Me.WedAudioText.Enabled = False
        Me.WedAudioText.Location = New System.Drawing.Point(129, 18)
        Me.WedAudioText.Name = "WedAudioText"
        Me.WedAudioText.Size = New System.Drawing.Size(252, 20)
        Me.WedAudioText.TabIndex = 11
        '
        'WedSoundCheck
        '
        Me.WedSoundCheck.AutoSize = True
        Me.WedSoundCheck.Location = New System.Drawing.Point(6, 88)
        Me.WedSoundCheck.Name = "WedSoundCheck"
        Me.WedSoundCheck.Size = New System.Drawing.Size(127, 17)
        Me.WedSoundCheck.TabIndex = 18
        Me.WedSoundCheck.Text = "Play A Default Sound"
        '
        'WedFileCheck
        '
        Me.WedFileCheck.AutoSize = True
        Me.WedFileCheck.Location = New System.Drawing.Point(6, 64)
        Me.WedFileCheck.Name = "WedFileCheck"
        Me.WedFileCheck.Size = New System.Drawing.Size(119, 17)
        Me.WedFileCheck.TabIndex = 15
        Me.WedFileCheck.Text = "Run A File/Program"
        '
        'WedCdCheck
        '
        Me.WedCdCheck.AutoSize = True
        Me.WedCdCheck.Enabled = False
        Me.WedCdCheck.Location = New System.Drawing.Point(6, 42)
        Me.WedCdCheck.Name = "WedCdCheck"
        Me.WedCdCheck.Size = New System.Drawing.Size(105, 17)
        Me.WedCdCheck.TabIndex = 13
        Me.WedCdCheck.Text = "Play A CD Track"
        '
        'WedAudioCheck
        '
        Me.WedAudioCheck.AutoSize = True
        Me.WedAudioCheck.Location = New System.Drawing.Point(6, 18)
        Me.WedAudioCheck.Name = "WedAudioCheck"
        Me.WedAudioCheck.Size = New System.Drawing.Size(111, 17)
        Me.WedAudioCheck.TabIndex = 10
        Me.WedAudioCheck.Text = "Play An Audio File"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.WedTime1)
        Me.GroupBox10.Controls.Add(Me.WedTime2)
        Me.GroupBox10.Controls.Add(Me.WedAdditionalCheck)
        Me.GroupBox10.Controls.Add(Me.GroupBox11)
        Me.GroupBox10.Controls.Add(Me.WedAlarmCheck2)
        Me.GroupBox10.Controls.Add(Me.WedAlarmCheck1)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(420, 97)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Wake Up Settings"
        '
        'WedTime1
        '
        Me.WedTime1.AMPM = "AM"
        Me.WedTime1.BackColor = System.Drawing.Color.Transparent
        Me.WedTime1.Hours = 7
        Me.WedTime1.Location = New System.Drawing.Point(129, 23)
        Me.WedTime1.Minutes = 0
        Me.WedTime1.Name = "WedTime1"
        Me.WedTime1.Seconds = 0
        Me.WedTime1.Size = New System.Drawing.Size(100, 20)
        Me.WedTime1.TabIndex = 2
        Me.WedTime1.Time = "07:00:00 AM"
        '
        'WedTime2
        '
        Me.WedTime2.AMPM = "AM"
        Me.WedTime2.BackColor = System.Drawing.Color.Transparent
        Me.WedTime2.Hours = 7
        Me.WedTime2.Location = New System.Drawing.Point(129, 46)
        Me.WedTime2.Minutes = 15
        Me.WedTime2.Name = "WedTime2"
        Me.WedTime2.Seconds = 0
        Me.WedTime2.Size = New System.Drawing.Size(100, 20)
        Me.WedTime2.TabIndex = 4
        Me.WedTime2.Time = "07:15:00 AM"
        '
        'WedAdditionalCheck
        '
        Me.WedAdditionalCheck.AutoSize = True
        Me.WedAdditionalCheck.Location = New System.Drawing.Point(6, 69)
        Me.WedAdditionalCheck.Name = "WedAdditionalCheck"
        Me.WedAdditionalCheck.Size = New System.Drawing.Size(139, 17)
        Me.WedAdditionalCheck.TabIndex = 5
        Me.WedAdditionalCheck.Text = "Enable Additional Times"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.WedNewTime)
        Me.GroupBox11.Controls.Add(Me.WedDelTime)
        Me.GroupBox11.Controls.Add(Me.WedTimes)
        Me.GroupBox11.Controls.Add(Me.WedAddTime)
        Me.GroupBox11.Controls.Add(Me.Label10)
        Me.GroupBox11.Location = New System.Drawing.Point(239, 12)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(175, 79)
        Me.GroupBox11.TabIndex = 5
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Additional Times"
        '
        'WedNewTime
        '
        Me.WedNewTime.AMPM = "AM"
        Me.WedNewTime.BackColor = System.Drawing.Color.Transparent
        Me.WedNewTime.Hours = 7
        Me.WedNewTime.Location = New System.Drawing.Point(42, 19)
        Me.WedNewTime.Minutes = 0
        Me.WedNewTime.Name = "WedNewTime"
        Me.WedNewTime.Seconds = 0
        Me.WedNewTime.Size = New System.Drawing.Size(100, 20)
        Me.WedNewTime.TabIndex = 6
        Me.WedNewTime.Time = "07:00:00 AM"
        '
        'WedDelTime
        '
        Me.WedDelTime.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.WedDelTime.Location = New System.Drawing.Point(142, 45)
        Me.WedDelTime.Name = "WedDelTime"
        Me.WedDelTime.Size = New System.Drawing.Size(26, 21)
        Me.WedDelTime.TabIndex = 9
        Me.WedDelTime.Text = "-"
        '
        'WedTimes
        '
        Me.WedTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WedTimes.FormattingEnabled = True
        Me.WedTimes.Location = New System.Drawing.Point(42, 45)
        Me.WedTimes.Name = "WedTimes"
        Me.WedTimes.Size = New System.Drawing.Size(100, 21)
        Me.WedTimes.TabIndex = 8
        '
        'WedAddTime
        '
        Me.WedAddTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WedAddTime.Location = New System.Drawing.Point(142, 19)
        Me.WedAddTime.Name = "WedAddTime"
        Me.WedAddTime.Size = New System.Drawing.Size(26, 21)
        Me.WedAddTime.TabIndex = 7
        Me.WedAddTime.Text = "+"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Time:"
        '
        'WedAlarmCheck2
        '
        Me.WedAlarmCheck2.AutoSize = True
        Me.WedAlarmCheck2.Location = New System.Drawing.Point(6, 46)
        Me.WedAlarmCheck2.Name = "WedAlarmCheck2"
        Me.WedAlarmCheck2.Size = New System.Drawing.Size(121, 17)
        Me.WedAlarmCheck2.TabIndex = 3
        Me.WedAlarmCheck2.Text = "Second Alarm Time:"
        '
        'WedAlarmCheck1
        '
        Me.WedAlarmCheck1.AutoSize = True
        Me.WedAlarmCheck1.Location = New System.Drawing.Point(6, 23)
        Me.WedAlarmCheck1.Name = "WedAlarmCheck1"
        Me.WedAlarmCheck1.Size = New System.Drawing.Size(103, 17)
        Me.WedAlarmCheck1.TabIndex = 1
        Me.WedAlarmCheck1.Text = "First Alarm Time:"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox12)
        Me.TabPage6.Controls.Add(Me.GroupBox13)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(427, 226)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Thurs"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ThursFileBrowseButton)
        Me.GroupBox12.Controls.Add(Me.ThursAudioBrowseButton)
        Me.GroupBox12.Controls.Add(Me.ThursCdLabel)
        Me.GroupBox12.Controls.Add(Me.ThursSoundSelect)
        Me.GroupBox12.Controls.Add(Me.ThursFileText)
        Me.GroupBox12.Controls.Add(Me.ThursCdTrack)
        Me.GroupBox12.Controls.Add(Me.ThursAudioText)
        Me.GroupBox12.Controls.Add(Me.ThursSoundCheck)
        Me.GroupBox12.Controls.Add(Me.ThursFileCheck)
        Me.GroupBox12.Controls.Add(Me.ThursCdCheck)
        Me.GroupBox12.Controls.Add(Me.ThursAudioCheck)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(419, 118)
        Me.GroupBox12.TabIndex = 4
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Alarm Action"
        '
        'ThursFileBrowseButton
        '
        Me.ThursFileBrowseButton.Enabled = False
        Me.ThursFileBrowseButton.Location = New System.Drawing.Point(389, 64)
        Me.ThursFileBrowseButton.Name = "ThursFileBrowseButton"
        Me.ThursFileBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.ThursFileBrowseButton.TabIndex = 17
        Me.ThursFileBrowseButton.Text = "..."
        '
        'ThursAudioBrowseButton
        '
        Me.ThursAudioBrowseButton.Enabled = False
        Me.ThursAudioBrowseButton.Location = New System.Drawing.Point(388, 17)
        Me.ThursAudioBrowseButton.Name = "ThursAudioBrowseButton"
        Me.ThursAudioBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.ThursAudioBrowseButton.TabIndex = 12
        Me.ThursAudioBrowseButton.Text = "..."
        '
        'ThursCdLabel
        '
        Me.ThursCdLabel.AutoSize = True
        Me.ThursCdLabel.Enabled = False
        Me.ThursCdLabel.Location = New System.Drawing.Point(128, 43)
        Me.ThursCdLabel.Name = "ThursCdLabel"
        Me.ThursCdLabel.Size = New System.Drawing.Size(77, 13)
        Me.ThursCdLabel.TabIndex = 8
        Me.ThursCdLabel.Text = "Track To Play:"
        '
        'ThursSoundSelect
        '
        Me.ThursSoundSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThursSoundSelect.Enabled = False
        Me.ThursSoundSelect.FormattingEnabled = True
        Me.ThursSoundSelect.Location = New System.Drawing.Point(129, 88)
        Me.ThursSoundSelect.Name = "ThursSoundSelect"
        Me.ThursSoundSelect.Size = New System.Drawing.Size(252, 21)
        Me.ThursSoundSelect.TabIndex = 19
        '
        'ThursFileText
        '
        Me.ThursFileText.Enabled = False
        Me.ThursFileText.Location = New System.Drawing.Point(129, 64)
        Me.ThursFileText.Name = "ThursFileText"
        Me.ThursFileText.Size = New System.Drawing.Size(252, 20)
        Me.ThursFileText.TabIndex = 16
        '
        'ThursCdTrack
        '
        Me.ThursCdTrack.Enabled = False
        Me.ThursCdTrack.Location = New System.Drawing.Point(207, 42)
        Me.ThursCdTrack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ThursCdTrack.Name = "ThursCdTrack"
        Me.ThursCdTrack.Size = New System.Drawing.Size(37, 20)
        Me.ThursCdTrack.TabIndex = 14
        Me.ThursCdTrack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ThursAudioText
        '
        Me.ThursAudioText.Enabled = False
        Me.ThursAudioText.Location = New System.Drawing.Point(129, 18)
        Me.ThursAudioText.Name = "ThursAudioText"
        Me.ThursAudioText.Size = New System.Drawing.Size(252, 20)
        Me.ThursAudioText.TabIndex = 11
        '
        'ThursSoundCheck
        '
        Me.ThursSoundCheck.AutoSize = True
        Me.ThursSoundCheck.Location = New System.Drawing.Point(6, 88)
        Me.ThursSoundCheck.Name = "ThursSoundCheck"
        Me.ThursSoundCheck.Size = New System.Drawing.Size(127, 17)
        Me.ThursSoundCheck.TabIndex = 18
        Me.ThursSoundCheck.Text = "Play A Default Sound"
        '
        'ThursFileCheck
        '
        Me.ThursFileCheck.AutoSize = True
        Me.ThursFileCheck.Location = New System.Drawing.Point(6, 64)
        Me.ThursFileCheck.Name = "ThursFileCheck"
        Me.ThursFileCheck.Size = New System.Drawing.Size(119, 17)
        Me.ThursFileCheck.TabIndex = 15
        Me.ThursFileCheck.Text = "Run A File/Program"
        '
        'ThursCdCheck
        '
        Me.ThursCdCheck.AutoSize = True
        Me.ThursCdCheck.Enabled = False
        Me.ThursCdCheck.Location = New System.Drawing.Point(6, 42)
        Me.ThursCdCheck.Name = "ThursCdCheck"
        Me.ThursCdCheck.Size = New System.Drawing.Size(105, 17)
        Me.ThursCdCheck.TabIndex = 13
        Me.ThursCdCheck.Text = "Play A CD Track"
        '
        'ThursAudioCheck
        '
        Me.ThursAudioCheck.AutoSize = True
        Me.ThursAudioCheck.Location = New System.Drawing.Point(6, 18)
        Me.ThursAudioCheck.Name = "ThursAudioCheck"
        Me.ThursAudioCheck.Size = New System.Drawing.Size(111, 17)
        Me.ThursAudioCheck.TabIndex = 10
        Me.ThursAudioCheck.Text = "Play An Audio File"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ThursTime1)
        Me.GroupBox13.Controls.Add(Me.ThursTime2)
        Me.GroupBox13.Controls.Add(Me.ThursAdditionalCheck)
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Controls.Add(Me.ThursAlarmCheck2)
        Me.GroupBox13.Controls.Add(Me.ThursAlarmCheck1)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(420, 97)
        Me.GroupBox13.TabIndex = 3
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Wake Up Settings"
        '
        'ThursTime1
        '
        Me.ThursTime1.AMPM = "AM"
        Me.ThursTime1.BackColor = System.Drawing.Color.Transparent
        Me.ThursTime1.Hours = 7
        Me.ThursTime1.Location = New System.Drawing.Point(129, 23)
        Me.ThursTime1.Minutes = 0
        Me.ThursTime1.Name = "ThursTime1"
        Me.ThursTime1.Seconds = 0
        Me.ThursTime1.Size = New System.Drawing.Size(100, 20)
        Me.ThursTime1.TabIndex = 2
        Me.ThursTime1.Time = "07:00:00 AM"
        '
        'ThursTime2
        '
        Me.ThursTime2.AMPM = "AM"
        Me.ThursTime2.BackColor = System.Drawing.Color.Transparent
        Me.ThursTime2.Hours = 7
        Me.ThursTime2.Location = New System.Drawing.Point(129, 46)
        Me.ThursTime2.Minutes = 15
        Me.ThursTime2.Name = "ThursTime2"
        Me.ThursTime2.Seconds = 0
        Me.ThursTime2.Size = New System.Drawing.Size(100, 20)
        Me.ThursTime2.TabIndex = 4
        Me.ThursTime2.Time = "07:15:00 AM"
        '
        'ThursAdditionalCheck
        '
        Me.ThursAdditionalCheck.AutoSize = True
        Me.ThursAdditionalCheck.Location = New System.Drawing.Point(6, 69)
        Me.ThursAdditionalCheck.Name = "ThursAdditionalCheck"
        Me.ThursAdditionalCheck.Size = New System.Drawing.Size(139, 17)
        Me.ThursAdditionalCheck.TabIndex = 5
        Me.ThursAdditionalCheck.Text = "Enable Additional Times"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ThursNewTime)
        Me.GroupBox14.Controls.Add(Me.ThursDelTime)
        Me.GroupBox14.Controls.Add(Me.ThursTimes)
        Me.GroupBox14.Controls.Add(Me.ThursAddTime)
        Me.GroupBox14.Controls.Add(Me.Label12)
        Me.GroupBox14.Location = New System.Drawing.Point(239, 12)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(175, 79)
        Me.GroupBox14.TabIndex = 5
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Additional Times"
        '
        'ThursNewTime
        '
        Me.ThursNewTime.AMPM = "AM"
        Me.ThursNewTime.BackColor = System.Drawing.Color.Transparent
        Me.ThursNewTime.Hours = 7
        Me.ThursNewTime.Location = New System.Drawing.Point(42, 19)
        Me.ThursNewTime.Minutes = 0
        Me.ThursNewTime.Name = "ThursNewTime"
        Me.ThursNewTime.Seconds = 0
        Me.ThursNewTime.Size = New System.Drawing.Size(100, 20)
        Me.ThursNewTime.TabIndex = 6
        Me.ThursNewTime.Time = "07:00:00 AM"
        '
        'ThursDelTime
        '
        Me.ThursDelTime.Location = New System.Drawing.Point(142, 45)
        Me.ThursDelTime.Name = "ThursDelTime"
        Me.ThursDelTime.Size = New System.Drawing.Size(26, 21)
        Me.ThursDelTime.TabIndex = 9
        Me.ThursDelTime.Text = "-"
        '
        'ThursTimes
        '
        Me.ThursTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThursTimes.FormattingEnabled = True
        Me.ThursTimes.Location = New System.Drawing.Point(42, 45)
        Me.ThursTimes.Name = "ThursTimes"
        Me.ThursTimes.Size = New System.Drawing.Size(100, 21)
        Me.ThursTimes.TabIndex = 8
        '
        'ThursAddTime
        '
        Me.ThursAddTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThursAddTime.Location = New System.Drawing.Point(142, 19)
        Me.ThursAddTime.Name = "ThursAddTime"
        Me.ThursAddTime.Size = New System.Drawing.Size(26, 21)
        Me.ThursAddTime.TabIndex = 7
        Me.ThursAddTime.Text = "+"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Time:"
        '
        'ThursAlarmCheck2
        '
        Me.ThursAlarmCheck2.AutoSize = True
        Me.ThursAlarmCheck2.Location = New System.Drawing.Point(6, 46)
        Me.ThursAlarmCheck2.Name = "ThursAlarmCheck2"
        Me.ThursAlarmCheck2.Size = New System.Drawing.Size(121, 17)
        Me.ThursAlarmCheck2.TabIndex = 3
        Me.ThursAlarmCheck2.Text = "Second Alarm Time:"
        '
        'ThursAlarmCheck1
        '
        Me.ThursAlarmCheck1.AutoSize = True
        Me.ThursAlarmCheck1.Location = New System.Drawing.Point(6, 23)
        Me.ThursAlarmCheck1.Name = "ThursAlarmCheck1"
        Me.ThursAlarmCheck1.Size = New System.Drawing.Size(103, 17)
        Me.ThursAlarmCheck1.TabIndex = 1
        Me.ThursAlarmCheck1.Text = "First Alarm Time:"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox15)
        Me.TabPage7.Controls.Add(Me.GroupBox16)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(427, 226)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.Text = "Fri"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.FriFileBrowseButton)
        Me.GroupBox15.Controls.Add(Me.FriAudioBrowseButton)
        Me.GroupBox15.Controls.Add(Me.FriCdLabel)
        Me.GroupBox15.Controls.Add(Me.FriSoundSelect)
        Me.GroupBox15.Controls.Add(Me.FriFileText)
        Me.GroupBox15.Controls.Add(Me.FriCdTrack)
        Me.GroupBox15.Controls.Add(Me.FriAudioText)
        Me.GroupBox15.Controls.Add(Me.FriSoundCheck)
        Me.GroupBox15.Controls.Add(Me.FriFileCheck)
        Me.GroupBox15.Controls.Add(Me.FriCdCheck)
        Me.GroupBox15.Controls.Add(Me.FriAudioCheck)
        Me.GroupBox15.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(419, 118)
        Me.GroupBox15.TabIndex = 4
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Alarm Action"
        '
        'FriFileBrowseButton
        '
        Me.FriFileBrowseButton.Enabled = False
        Me.FriFileBrowseButton.Location = New System.Drawing.Point(389, 64)
        Me.FriFileBrowseButton.Name = "FriFileBrowseButton"
        Me.FriFileBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.FriFileBrowseButton.TabIndex = 17
        Me.FriFileBrowseButton.Text = "..."
        '
        'FriAudioBrowseButton
        '
        Me.FriAudioBrowseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FriAudioBrowseButton.Enabled = False
        Me.FriAudioBrowseButton.Location = New System.Drawing.Point(388, 17)
        Me.FriAudioBrowseButton.Name = "FriAudioBrowseButton"
        Me.FriAudioBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.FriAudioBrowseButton.TabIndex = 12
        Me.FriAudioBrowseButton.Text = "..."
        '
        'FriCdLabel
        '
        Me.FriCdLabel.AutoSize = True
        Me.FriCdLabel.Enabled = False
        Me.FriCdLabel.Location = New System.Drawing.Point(128, 43)
        Me.FriCdLabel.Name = "FriCdLabel"
        Me.FriCdLabel.Size = New System.Drawing.Size(77, 13)
        Me.FriCdLabel.TabIndex = 8
        Me.FriCdLabel.Text = "Track To Play:"
        '
        'FriSoundSelect
        '
        Me.FriSoundSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FriSoundSelect.Enabled = False
        Me.FriSoundSelect.FormattingEnabled = True
        Me.FriSoundSelect.Location = New System.Drawing.Point(129, 88)
        Me.FriSoundSelect.Name = "FriSoundSelect"
        Me.FriSoundSelect.Size = New System.Drawing.Size(252, 21)
        Me.FriSoundSelect.TabIndex = 19
        '
        'FriFileText
        '
        Me.FriFileText.Enabled = False
        Me.FriFileText.Location = New System.Drawing.Point(129, 64)
        Me.FriFileText.Name = "FriFileText"
        Me.FriFileText.Size = New System.Drawing.Size(252, 20)
        Me.FriFileText.TabIndex = 16
        '
        'FriCdTrack
        '
        Me.FriCdTrack.Enabled = False
        Me.FriCdTrack.Location = New System.Drawing.Point(207, 42)
        Me.FriCdTrack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FriCdTrack.Name = "FriCdTrack"
        Me.FriCdTrack.Size = New System.Drawing.Size(37, 20)
        Me.FriCdTrack.TabIndex = 14
        Me.FriCdTrack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FriAudioText
        '
        Me.FriAudioText.Enabled = False
        Me.FriAudioText.Location = New System.Drawing.Point(129, 18)
        Me.FriAudioText.Name = "FriAudioText"
        Me.FriAudioText.Size = New System.Drawing.Size(252, 20)
        Me.FriAudioText.TabIndex = 11
        '
        'FriSoundCheck
        '
        Me.FriSoundCheck.AutoSize = True
        Me.FriSoundCheck.Location = New System.Drawing.Point(6, 88)
        Me.FriSoundCheck.Name = "FriSoundCheck"
        Me.FriSoundCheck.Size = New System.Drawing.Size(127, 17)
        Me.FriSoundCheck.TabIndex = 18
        Me.FriSoundCheck.Text = "Play A Default Sound"
        '
        'FriFileCheck
        '
        Me.FriFileCheck.AutoSize = True
        Me.FriFileCheck.Location = New System.Drawing.Point(6, 64)
        Me.FriFileCheck.Name = "FriFileCheck"
        Me.FriFileCheck.Size = New System.Drawing.Size(119, 17)
        Me.FriFileCheck.TabIndex = 15
        Me.FriFileCheck.Text = "Run A File/Program"
        '
        'FriCdCheck
        '
        Me.FriCdCheck.AutoSize = True
        Me.FriCdCheck.Enabled = False
        Me.FriCdCheck.Location = New System.Drawing.Point(6, 42)
        Me.FriCdCheck.Name = "FriCdCheck"
        Me.FriCdCheck.Size = New System.Drawing.Size(105, 17)
        Me.FriCdCheck.TabIndex = 13
        Me.FriCdCheck.Text = "Play A CD Track"
        '
        'FriAudioCheck
        '
        Me.FriAudioCheck.AutoSize = True
        Me.FriAudioCheck.Location = New System.Drawing.Point(6, 18)
        Me.FriAudioCheck.Name = "FriAudioCheck"
        Me.FriAudioCheck.Size = New System.Drawing.Size(111, 17)
        Me.FriAudioCheck.TabIndex = 10
        Me.FriAudioCheck.Text = "Play An Audio File"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.FriTime1)
        Me.GroupBox16.Controls.Add(Me.FriTime2)
        Me.GroupBox16.Controls.Add(Me.FriAdditionalCheck)
        Me.GroupBox16.Controls.Add(Me.GroupBox17)
        Me.GroupBox16.Controls.Add(Me.FriAlarmCheck2)
        Me.GroupBox16.Controls.Add(Me.FriAlarmCheck1)
        Me.GroupBox16.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(420, 97)
        Me.GroupBox16.TabIndex = 3
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Wake Up Settings"
        '
        'FriTime1
        '
        Me.FriTime1.AMPM = "AM"
        Me.FriTime1.BackColor = System.Drawing.Color.Transparent
        Me.FriTime1.Hours = 7
        Me.FriTime1.Location = New System.Drawing.Point(129, 23)
        Me.FriTime1.Minutes = 0
        Me.FriTime1.Name = "FriTime1"
        Me.FriTime1.Seconds = 0
        Me.FriTime1.Size = New System.Drawing.Size(100, 20)
        Me.FriTime1.TabIndex = 2
        Me.FriTime1.Time = "07:00:00 AM"
        '
        'FriTime2
        '
        Me.FriTime2.AMPM = "AM"
        Me.FriTime2.BackColor = System.Drawing.Color.Transparent
        Me.FriTime2.Hours = 7
        Me.FriTime2.Location = New System.Drawing.Point(129, 46)
        Me.FriTime2.Minutes = 15
        Me.FriTime2.Name = "FriTime2"
        Me.FriTime2.Seconds = 0
        Me.FriTime2.Size = New System.Drawing.Size(100, 20)
        Me.FriTime2.TabIndex = 4
        Me.FriTime2.Time = "07:15:00 AM"
        '
        'FriAdditionalCheck
        '
        Me.FriAdditionalCheck.AutoSize = True
        Me.FriAdditionalCheck.Location = New System.Drawing.Point(6, 69)
        Me.FriAdditionalCheck.Name = "FriAdditionalCheck"
        Me.FriAdditionalCheck.Size = New System.Drawing.Size(139, 17)
        Me.FriAdditionalCheck.TabIndex = 5
        Me.FriAdditionalCheck.Text = "Enable Additional Times"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.FriNewTime)
        Me.GroupBox17.Controls.Add(Me.FriDelTime)
        Me.GroupBox17.Controls.Add(Me.FriTimes)
        Me.GroupBox17.Controls.Add(Me.FriAddTime)
        Me.GroupBox17.Controls.Add(Me.Label14)
        Me.GroupBox17.Location = New System.Drawing.Point(239, 12)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(175, 79)
        Me.GroupBox17.TabIndex = 5
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Additional Times"
        '
        'FriNewTime
        '
        Me.FriNewTime.AMPM = "AM"
        Me.FriNewTime.BackColor = System.Drawing.Color.Transparent
        Me.FriNewTime.Hours = 7
        Me.FriNewTime.Location = New System.Drawing.Point(42, 19)
        Me.FriNewTime.Minutes = 0
        Me.FriNewTime.Name = "FriNewTime"
        Me.FriNewTime.Seconds = 0
        Me.FriNewTime.Size = New System.Drawing.Size(100, 20)
        Me.FriNewTime.TabIndex = 6
        Me.FriNewTime.Time = "07:00:00 AM"
        '
        'FriDelTime
        '
        Me.FriDelTime.Location = New System.Drawing.Point(142, 45)
        Me.FriDelTime.Name = "FriDelTime"
        Me.FriDelTime.Size = New System.Drawing.Size(26, 21)
        Me.FriDelTime.TabIndex = 9
        Me.FriDelTime.Text = "-"
        '
        'FriTimes
        '
        Me.FriTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FriTimes.FormattingEnabled = True
        Me.FriTimes.Location = New System.Drawing.Point(42, 45)
        Me.FriTimes.Name = "FriTimes"
        Me.FriTimes.Size = New System.Drawing.Size(100, 21)
        Me.FriTimes.TabIndex = 8
        '
        'FriAddTime
        '
        Me.FriAddTime.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.FriAddTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FriAddTime.Location = New System.Drawing.Point(142, 19)
        Me.FriAddTime.Name = "FriAddTime"
        Me.FriAddTime.Size = New System.Drawing.Size(26, 21)
        Me.FriAddTime.TabIndex = 7
        Me.FriAddTime.Text = "+"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Time:"
        '
        'FriAlarmCheck2
        '
        Me.FriAlarmCheck2.AutoSize = True
        Me.FriAlarmCheck2.Location = New System.Drawing.Point(6, 46)
        Me.FriAlarmCheck2.Name = "FriAlarmCheck2"
        Me.FriAlarmCheck2.Size = New System.Drawing.Size(121, 17)
        Me.FriAlarmCheck2.TabIndex = 3
        Me.FriAlarmCheck2.Text = "Second Alarm Time:"
        '
        'FriAlarmCheck1
        '
        Me.FriAlarmCheck1.AutoSize = True
        Me.FriAlarmCheck1.Location = New System.Drawing.Point(6, 23)
        Me.FriAlarmCheck1.Name = "FriAlarmCheck1"
        Me.FriAlarmCheck1.Size = New System.Drawing.Size(103, 17)
        Me.FriAlarmCheck1.TabIndex = 1
        Me.FriAlarmCheck1.Text = "First Alarm Time:"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox18)
        Me.TabPage8.Controls.Add(Me.GroupBox19)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(427, 226)
        Me.TabPage8.TabIndex = 5
        Me.TabPage8.Text = "Sat"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.SatFileBrowseButton)
        Me.GroupBox18.Controls.Add(Me.SatAudioBrowseButton)
        Me.GroupBox18.Controls.Add(Me.SatCdLabel)
        Me.GroupBox18.Controls.Add(Me.SatSoundSelect)
        Me.GroupBox18.Controls.Add(Me.SatFileText)
        Me.GroupBox18.Controls.Add(Me.SatCdTrack)
        Me.GroupBox18.Controls.Add(Me.SatAudioText)
        Me.GroupBox18.Controls.Add(Me.SatSoundCheck)
        Me.GroupBox18.Controls.Add(Me.SatFileCheck)
        Me.GroupBox18.Controls.Add(Me.SatCdCheck)
        Me.GroupBox18.Controls.Add(Me.SatAudioCheck)
        Me.GroupBox18.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(419, 118)
        Me.GroupBox18.TabIndex = 4
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Alarm Action"
        '
        'SatFileBrowseButton
        '
        Me.SatFileBrowseButton.Enabled = False
        Me.SatFileBrowseButton.Location = New System.Drawing.Point(389, 64)
        Me.SatFileBrowseButton.Name = "SatFileBrowseButton"
        Me.SatFileBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.SatFileBrowseButton.TabIndex = 17
        Me.SatFileBrowseButton.Text = "..."
        '
        'SatAudioBrowseButton
        '
        Me.SatAudioBrowseButton.Enabled = False
        Me.SatAudioBrowseButton.Location = New System.Drawing.Point(388, 17)
        Me.SatAudioBrowseButton.Name = "SatAudioBrowseButton"
        Me.SatAudioBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.SatAudioBrowseButton.TabIndex = 12
        Me.SatAudioBrowseButton.Text = "..."
        '
        'SatCdLabel
        '
        Me.SatCdLabel.AutoSize = True
        Me.SatCdLabel.Enabled = False
        Me.SatCdLabel.Location = New System.Drawing.Point(128, 43)
        Me.SatCdLabel.Name = "SatCdLabel"
        Me.SatCdLabel.Size = New System.Drawing.Size(77, 13)
        Me.SatCdLabel.TabIndex = 8
        Me.SatCdLabel.Text = "Track To Play:"
        '
        'SatSoundSelect
        '
        Me.SatSoundSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SatSoundSelect.Enabled = False
        Me.SatSoundSelect.FormattingEnabled = True
        Me.SatSoundSelect.Location = New System.Drawing.Point(129, 88)
        Me.SatSoundSelect.Name = "SatSoundSelect"
        Me.SatSoundSelect.Size = New System.Drawing.Size(252, 21)
        Me.SatSoundSelect.TabIndex = 19
        '
        'SatFileText
        '
        Me.SatFileText.Enabled = False
        Me.SatFileText.Location = New System.Drawing.Point(129, 64)
        Me.SatFileText.Name = "SatFileText"
        Me.SatFileText.Size = New System.Drawing.Size(252, 20)
        Me.SatFileText.TabIndex = 16
        '
        'SatCdTrack
        '
        Me.SatCdTrack.Enabled = False
        Me.SatCdTrack.Location = New System.Drawing.Point(207, 42)
        Me.SatCdTrack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SatCdTrack.Name = "SatCdTrack"
        Me.SatCdTrack.Size = New System.Drawing.Size(37, 20)
        Me.SatCdTrack.TabIndex = 14
        Me.SatCdTrack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SatAudioText
        '
        Me.SatAudioText.Enabled = False
        Me.SatAudioText.Location = New System.Drawing.Point(129, 18)
        Me.SatAudioText.Name = "SatAudioText"
        Me.SatAudioText.Size = New System.Drawing.Size(252, 20)
        Me.SatAudioText.TabIndex = 11
        '
        'SatSoundCheck
        '
        Me.SatSoundCheck.AutoSize = True
        Me.SatSoundCheck.Location = New System.Drawing.Point(6, 88)
        Me.SatSoundCheck.Name = "SatSoundCheck"
        Me.SatSoundCheck.Size = New System.Drawing.Size(127, 17)
        Me.SatSoundCheck.TabIndex = 18
        Me.SatSoundCheck.Text = "Play A Default Sound"
        '
        'SatFileCheck
        '
        Me.SatFileCheck.AutoSize = True
        Me.SatFileCheck.Location = New System.Drawing.Point(6, 64)
        Me.SatFileCheck.Name = "SatFileCheck"
        Me.SatFileCheck.Size = New System.Drawing.Size(119, 17)
        Me.SatFileCheck.TabIndex = 15
        Me.SatFileCheck.Text = "Run A File/Program"
        '
        'SatCdCheck
        '
        Me.SatCdCheck.AutoSize = True
        Me.SatCdCheck.Enabled = False
        Me.SatCdCheck.Location = New System.Drawing.Point(6, 42)
        Me.SatCdCheck.Name = "SatCdCheck"
        Me.SatCdCheck.Size = New System.Drawing.Size(105, 17)
        Me.SatCdCheck.TabIndex = 13
        Me.SatCdCheck.Text = "Play A CD Track"
        '
        'SatAudioCheck
        '
        Me.SatAudioCheck.AutoSize = True
        Me.SatAudioCheck.Location = New System.Drawing.Point(6, 18)
        Me.SatAudioCheck.Name = "SatAudioCheck"
        Me.SatAudioCheck.Size = New System.Drawing.Size(111, 17)
        Me.SatAudioCheck.TabIndex = 10
        Me.SatAudioCheck.Text = "Play An Audio File"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.SatTime1)
        Me.GroupBox19.Controls.Add(Me.SatTime2)
        Me.GroupBox19.Controls.Add(Me.SatAdditionalCheck)
        Me.GroupBox19.Controls.Add(Me.GroupBox20)
        Me.GroupBox19.Controls.Add(Me.SatAlarmCheck2)
        Me.GroupBox19.Controls.Add(Me.SatAlarmCheck1)
        Me.GroupBox19.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(420, 97)
        Me.GroupBox19.TabIndex = 3
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Wake Up Settings"
        '
        'SatTime1
        '
        Me.SatTime1.AMPM = "AM"
        Me.SatTime1.BackColor = System.Drawing.Color.Transparent
        Me.SatTime1.Hours = 7
        Me.SatTime1.Location = New System.Drawing.Point(129, 23)
        Me.SatTime1.Minutes = 0
        Me.SatTime1.Name = "SatTime1"
        Me.SatTime1.Seconds = 0
        Me.SatTime1.Size = New System.Drawing.Size(100, 20)
        Me.SatTime1.TabIndex = 2
        Me.SatTime1.Time = "07:00:00 AM"
        '
        'SatTime2
        '
        Me.SatTime2.AMPM = "AM"
        Me.SatTime2.BackColor = System.Drawing.Color.Transparent
        Me.SatTime2.Hours = 7
        Me.SatTime2.Location = New System.Drawing.Point(129, 46)
        Me.SatTime2.Minutes = 15
        Me.SatTime2.Name = "SatTime2"
        Me.SatTime2.Seconds = 0
        Me.SatTime2.Size = New System.Drawing.Size(100, 20)
        Me.SatTime2.TabIndex = 4
        Me.SatTime2.Time = "07:15:00 AM"
        '
        'SatAdditionalCheck
        '
        Me.SatAdditionalCheck.AutoSize = True
        Me.SatAdditionalCheck.Location = New System.Drawing.Point(6, 69)
        Me.SatAdditionalCheck.Name = "SatAdditionalCheck"
        Me.SatAdditionalCheck.Size = New System.Drawing.Size(139, 17)
        Me.SatAdditionalCheck.TabIndex = 5
        Me.SatAdditionalCheck.Text = "Enable Additional Times"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.SatNewTime)
        Me.GroupBox20.Controls.Add(Me.SatDelTime)
        Me.GroupBox20.Controls.Add(Me.SatTimes)
        Me.GroupBox20.Controls.Add(Me.SatAddTime)
        Me.GroupBox20.Controls.Add(Me.Label16)
        Me.GroupBox20.Location = New System.Drawing.Point(239, 12)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(175, 79)
        Me.GroupBox20.TabIndex = 5
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Additional Times"
        '
        'SatNewTime
        '
        Me.SatNewTime.AMPM = "AM"
        Me.SatNewTime.BackColor = System.Drawing.Color.Transparent
        Me.SatNewTime.Hours = 7
        Me.SatNewTime.Location = New System.Drawing.Point(42, 19)
        Me.SatNewTime.Minutes = 0
        Me.SatNewTime.Name = "SatNewTime"
        Me.SatNewTime.Seconds = 0
        Me.SatNewTime.Size = New System.Drawing.Size(100, 20)
        Me.SatNewTime.TabIndex = 6
        Me.SatNewTime.Time = "07:00:00 AM"
        '
        'SatDelTime
        '
        Me.SatDelTime.Location = New System.Drawing.Point(142, 45)
        Me.SatDelTime.Name = "SatDelTime"
        Me.SatDelTime.Size = New System.Drawing.Size(26, 21)
        Me.SatDelTime.TabIndex = 9
        Me.SatDelTime.Text = "-"
        '
        'SatTimes
        '
        Me.SatTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SatTimes.FormattingEnabled = True
        Me.SatTimes.Location = New System.Drawing.Point(42, 45)
        Me.SatTimes.Name = "SatTimes"
        Me.SatTimes.Size = New System.Drawing.Size(100, 21)
        Me.SatTimes.TabIndex = 8
        '
        'SatAddTime
        '
        Me.SatAddTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SatAddTime.Location = New System.Drawing.Point(142, 19)
        Me.SatAddTime.Name = "SatAddTime"
        Me.SatAddTime.Size = New System.Drawing.Size(26, 21)
        Me.SatAddTime.TabIndex = 7
        Me.SatAddTime.Text = "+"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Time:"
        '
        'SatAlarmCheck2
        '
        Me.SatAlarmCheck2.AutoSize = True
        Me.SatAlarmCheck2.Location = New System.Drawing.Point(6, 46)
        Me.SatAlarmCheck2.Name = "SatAlarmCheck2"
        Me.SatAlarmCheck2.Size = New System.Drawing.Size(121, 17)
        Me.SatAlarmCheck2.TabIndex = 3
        Me.SatAlarmCheck2.Text = "Second Alarm Time:"
        '
        'SatAlarmCheck1
        '
        Me.SatAlarmCheck1.AutoSize = True
        Me.SatAlarmCheck1.Location = New System.Drawing.Point(6, 23)
        Me.SatAlarmCheck1.Name = "SatAlarmCheck1"
        Me.SatAlarmCheck1.Size = New System.Drawing.Size(103, 17)
        Me.SatAlarmCheck1.TabIndex = 1
        Me.SatAlarmCheck1.Text = "First Alarm Time:"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox21)
        Me.TabPage9.Controls.Add(Me.GroupBox22)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(427, 226)
        Me.TabPage9.TabIndex = 6
        Me.TabPage9.Text = "Sun"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.SunFileBrowseButton)
        Me.GroupBox21.Controls.Add(Me.SunAudioBrowseButton)
        Me.GroupBox21.Controls.Add(Me.SunCdLabel)
        Me.GroupBox21.Controls.Add(Me.SunSoundSelect)
        Me.GroupBox21.Controls.Add(Me.SunFileText)
        Me.GroupBox21.Controls.Add(Me.SunCdTrack)
        Me.GroupBox21.Controls.Add(Me.SunAudioText)
        Me.GroupBox21.Controls.Add(Me.SunSoundCheck)
        Me.GroupBox21.Controls.Add(Me.SunFileCheck)
        Me.GroupBox21.Controls.Add(Me.SunCdCheck)
        Me.GroupBox21.Controls.Add(Me.SunAudioCheck)
        Me.GroupBox21.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(419, 118)
        Me.GroupBox21.TabIndex = 4
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Alarm Action"
        '
        'SunFileBrowseButton
        '
        Me.SunFileBrowseButton.Enabled = False
        Me.SunFileBrowseButton.Location = New System.Drawing.Point(389, 64)
        Me.SunFileBrowseButton.Name = "SunFileBrowseButton"
        Me.SunFileBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.SunFileBrowseButton.TabIndex = 17
        Me.SunFileBrowseButton.Text = "..."
        '
        'SunAudioBrowseButton
        '
        Me.SunAudioBrowseButton.Enabled = False
        Me.SunAudioBrowseButton.Location = New System.Drawing.Point(388, 17)
        Me.SunAudioBrowseButton.Name = "SunAudioBrowseButton"
        Me.SunAudioBrowseButton.Size = New System.Drawing.Size(25, 20)
        Me.SunAudioBrowseButton.TabIndex = 12
        Me.SunAudioBrowseButton.Text = "..."
        '
        'SunCdLabel
        '
        Me.SunCdLabel.AutoSize = True
        Me.SunCdLabel.Enabled = False
        Me.SunCdLabel.Location = New System.Drawing.Point(128, 43)
        Me.SunCdLabel.Name = "SunCdLabel"
        Me.SunCdLabel.Size = New System.Drawing.Size(77, 13)
        Me.SunCdLabel.TabIndex = 8
        Me.SunCdLabel.Text = "Track To Play:"
        '
        'SunSoundSelect
        '
        Me.SunSoundSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SunSoundSelect.Enabled = False
        Me.SunSoundSelect.FormattingEnabled = True
        Me.SunSoundSelect.Location = New System.Drawing.Point(129, 88)
        Me.SunSoundSelect.Name = "SunSoundSelect"
        Me.SunSoundSelect.Size = New System.Drawing.Size(252, 21)
        Me.SunSoundSelect.TabIndex = 19
        '
        'SunFileText
        '
        Me.SunFileText.Enabled = False
        Me.SunFileText.Location = New System.Drawing.Point(129, 64)
        Me.SunFileText.Name = "SunFileText"
        Me.SunFileText.Size = New System.Drawing.Size(252, 20)
        Me.SunFileText.TabIndex = 16
        '
        'SunCdTrack
        '
        Me.SunCdTrack.Enabled = False
        Me.SunCdTrack.Location = New System.Drawing.Point(207, 42)
        Me.SunCdTrack.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SunCdTrack.Name = "SunCdTrack"
        Me.SunCdTrack.Size = New System.Drawing.Size(37, 20)
        Me.SunCdTrack.TabIndex = 14
        Me.SunCdTrack.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SunAudioText
        '
        Me.SunAudioText.Enabled = False
        Me.SunAudioText.Location = New System.Drawing.Point(129, 18)
        Me.SunAudioText.Name = "SunAudioText"
        Me.SunAudioText.Size = New System.Drawing.Size(252, 20)
        Me.SunAudioText.TabIndex = 11
        '
        'SunSoundCheck
        '
        Me.SunSoundCheck.AutoSize = True
        Me.SunSoundCheck.Location = New System.Drawing.Point(6, 88)
        Me.SunSoundCheck.Name = "SunSoundCheck"
        Me.SunSoundCheck.Size = New System.Drawing.Size(127, 17)
        Me.SunSoundCheck.TabIndex = 18
        Me.SunSoundCheck.Text = "Play A Default Sound"
        '
        'SunFileCheck
        '
        Me.SunFileCheck.AutoSize = True
        Me.SunFileCheck.Location = New System.Drawing.Point(6, 64)
        Me.SunFileCheck.Name = "SunFileCheck"
        Me.SunFileCheck.Size = New System.Drawing.Size(119, 17)
        Me.SunFileCheck.TabIndex = 15
        Me.SunFileCheck.Text = "Run A File/Program"
        '
        'SunCdCheck
        '
        Me.SunCdCheck.AutoSize = True
        Me.SunCdCheck.Enabled = False
        Me.SunCdCheck.Location = New System.Drawing.Point(6, 42)
        Me.SunCdCheck.Name = "SunCdCheck"
        Me.SunCdCheck.Size = New System.Drawing.Size(105, 17)
        Me.SunCdCheck.TabIndex = 13
        Me.SunCdCheck.Text = "Play A CD Track"
        '
        'SunAudioCheck
        '
        Me.SunAudioCheck.AutoSize = True
        Me.SunAudioCheck.Location = New System.Drawing.Point(6, 18)
        Me.SunAudioCheck.Name = "SunAudioCheck"
        Me.SunAudioCheck.Size = New System.Drawing.Size(111, 17)
        Me.SunAudioCheck.TabIndex = 10
        Me.SunAudioCheck.Text = "Play An Audio File"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.SunTime1)
        Me.GroupBox22.Controls.Add(Me.SunTime2)
        Me.GroupBox22.Controls.Add(Me.SunAdditionalCheck)
        Me.GroupBox22.Controls.Add(Me.GroupBox23)
        Me.GroupBox22.Controls.Add(Me.SunAlarmCheck2)
        Me.GroupBox22.Controls.Add(Me.SunAlarmCheck1)
        Me.GroupBox22.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(420, 97)
        Me.GroupBox22.TabIndex = 3
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Wake Up Settings"
        '
        'SunTime1
        '
        Me.SunTime1.AMPM = "AM"
        Me.SunTime1.BackColor = System.Drawing.Color.Transparent
        Me.SunTime1.Hours = 7
        Me.SunTime1.Location = New System.Drawing.Point(129, 23)
        Me.SunTime1.Minutes = 0
        Me.SunTime1.Name = "SunTime1"
        Me.SunTime1.Seconds = 0
        Me.SunTime1.Size = New System.Drawing.Size(100, 20)
        Me.SunTime1.TabIndex = 2
        Me.SunTime1.Time = "07:00:00 AM"
        '
        'SunTime2
        '
        Me.SunTime2.AMPM = "AM"
        Me.SunTime2.BackColor = System.Drawing.Color.Transparent
        Me.SunTime2.Hours = 7
        Me.SunTime2.Location = New System.Drawing.Point(129, 46)
        Me.SunTime2.Minutes = 15
        Me.SunTime2.Name = "SunTime2"
        Me.SunTime2.Seconds = 0
        Me.SunTime2.Size = New System.Drawing.Size(100, 20)
        Me.SunTime2.TabIndex = 4
        Me.SunTime2.Time = "07:15:00 AM"
        '
        'SunAdditionalCheck
        '
        Me.SunAdditionalCheck.AutoSize = True
        Me.SunAdditionalCheck.Location = New System.Drawing.Point(6, 69)
        Me.SunAdditionalCheck.Name = "SunAdditionalCheck"
        Me.SunAdditionalCheck.Size = New System.Drawing.Size(139, 17)
        Me.SunAdditionalCheck.TabIndex = 5
        Me.SunAdditionalCheck.Text = "Enable Additional Times"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.SunNewTime)
        Me.GroupBox23.Controls.Add(Me.SunDelTime)
        Me.GroupBox23.Controls.Add(Me.SunTimes)
        Me.GroupBox23.Controls.Add(Me.SunAddTime)
        Me.GroupBox23.Controls.Add(Me.Label18)
        Me.GroupBox23.Location = New System.Drawing.Point(239, 12)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(175, 79)
        Me.GroupBox23.TabIndex = 5
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Additional Times"
        '
        'SunNewTime
        '
        Me.SunNewTime.AMPM = "AM"
        Me.SunNewTime.BackColor = System.Drawing.Color.Transparent
        Me.SunNewTime.Hours = 7
        Me.SunNewTime.Location = New System.Drawing.Point(42, 19)
        Me.SunNewTime.Minutes = 0
        Me.SunNewTime.Name = "SunNewTime"
        Me.SunNewTime.Seconds = 0
        Me.SunNewTime.Size = New System.Drawing.Size(100, 20)
        Me.SunNewTime.TabIndex = 6
        Me.SunNewTime.Time = "07:00:00 AM"
        '
        'SunDelTime
        '
        Me.SunDelTime.Location = New System.Drawing.Point(142, 45)
        Me.SunDelTime.Name = "SunDelTime"
        Me.SunDelTime.Size = New System.Drawing.Size(26, 21)
        Me.SunDelTime.TabIndex = 9
        Me.SunDelTime.Text = "-"
        '
        'SunTimes
        '
        Me.SunTimes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SunTimes.FormattingEnabled = True
        Me.SunTimes.Location = New System.Drawing.Point(42, 45)
        Me.SunTimes.Name = "SunTimes"
        Me.SunTimes.Size = New System.Drawing.Size(100, 21)
        Me.SunTimes.TabIndex = 8
        '
        'SunAddTime
        '
        Me.SunAddTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SunAddTime.Location = New System.Drawing.Point(142, 19)
        Me.SunAddTime.Name = "SunAddTime"
        Me.SunAddTime.Size = New System.Drawing.Size(26, 21)
        Me.SunAddTime.TabIndex = 7
        Me.SunAddTime.Text = "+"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Time:"
        '
        'SunAlarmCheck2
        '
        Me.SunAlarmCheck2.AutoSize = True
        Me.SunAlarmCheck2.Location = New System.Drawing.Point(6, 46)
        Me.SunAlarmCheck2.Name = "SunAlarmCheck2"
        Me.SunAlarmCheck2.Size = New System.Drawing.Size(121, 17)
        Me.SunAlarmCheck2.TabIndex = 3
        Me.SunAlarmCheck2.Text = "Second Alarm Time:"
        '
        'SunAlarmCheck1
        '
        Me.SunAlarmCheck1.AutoSize = True
        Me.SunAlarmCheck1.Location = New System.Drawing.Point(6, 23)
        Me.SunAlarmCheck1.Name = "SunAlarmCheck1"
        Me.SunAlarmCheck1.Size = New System.Drawing.Size(103, 17)
        Me.SunAlarmCheck1.TabIndex = 1
        Me.SunAlarmCheck1.Text = "First Alarm Time:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SaveButton)
        Me.GroupBox1.Controls.Add(Me.AutoSaveCheck)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.FadeSeconds)
        Me.GroupBox1.Controls.Add(Me.FadeCheck)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.VolumeSlider)
        Me.GroupBox1.Controls.Add(Me.TestButton)
        Me.GroupBox1.Location = New System.Drawing.Point(446, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(94, 251)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(4, 195)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(86, 23)
        Me.SaveButton.TabIndex = 24
        Me.SaveButton.Text = "Save Settings"
        '
        'AutoSaveCheck
        '
        Me.AutoSaveCheck.AutoSize = True
        Me.AutoSaveCheck.Checked = True
        Me.AutoSaveCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoSaveCheck.Location = New System.Drawing.Point(5, 172)
        Me.AutoSaveCheck.Name = "AutoSaveCheck"
        Me.AutoSaveCheck.Size = New System.Drawing.Size(86, 17)
        Me.AutoSaveCheck.TabIndex = 23
        Me.AutoSaveCheck.Text = "Save on Exit"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Secs:"
        '
        'FadeSeconds
        '
        Me.FadeSeconds.Location = New System.Drawing.Point(38, 146)
        Me.FadeSeconds.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.FadeSeconds.Name = "FadeSeconds"
        Me.FadeSeconds.Size = New System.Drawing.Size(52, 20)
        Me.FadeSeconds.TabIndex = 22
        Me.FadeSeconds.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'FadeCheck
        '
        Me.FadeCheck.AutoSize = True
        Me.FadeCheck.Checked = True
        Me.FadeCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FadeCheck.Location = New System.Drawing.Point(5, 126)
        Me.FadeCheck.Name = "FadeCheck"
        Me.FadeCheck.Size = New System.Drawing.Size(88, 17)
        Me.FadeCheck.TabIndex = 21
        Me.FadeCheck.Text = "Fade Volume"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Min:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Max:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Volume:"
        '
        'VolumeSlider
        '
        Me.VolumeSlider.AutoSize = False
        Me.VolumeSlider.Location = New System.Drawing.Point(58, 12)
        Me.VolumeSlider.Maximum = 100
        Me.VolumeSlider.Name = "VolumeSlider"
        Me.VolumeSlider.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.VolumeSlider.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VolumeSlider.Size = New System.Drawing.Size(20, 110)
        Me.VolumeSlider.TabIndex = 20
        Me.VolumeSlider.TickFrequency = 10
        Me.VolumeSlider.Value = 100
        '
        'TestButton
        '
        Me.TestButton.Location = New System.Drawing.Point(4, 224)
        Me.TestButton.Name = "TestButton"
        Me.TestButton.Size = New System.Drawing.Size(86, 23)
        Me.TestButton.TabIndex = 25
        Me.TestButton.Text = "Test Alarm"
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TrayIcon.Text = "Daily Alarm Clock"
        Me.TrayIcon.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(104, 48)
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'FileDialog
        '
        Me.FileDialog.Filter = "Audio Files|*.wav;*.mp3;*.wma|Wav Files|*.wav|Mp3 Files|*.mp3|Wma Files|*.wma|All F" & _
            "iles|*.*"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'PassCheck
        '
        Me.PassCheck.AutoSize = True
        Me.PassCheck.Location = New System.Drawing.Point(306, 10)
        Me.PassCheck.Name = "PassCheck"
        Me.PassCheck.Size = New System.Drawing.Size(84, 17)
        Me.PassCheck.TabIndex = 2
        Me.PassCheck.Tag = "10"
        Me.PassCheck.Text = "Passworded"
        Me.PassCheck.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(305, 11)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(128, 13)
        Me.LinkLabel1.TabIndex = 26
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.clockmaker.example/alarm"
        '
        'CALRODOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 264)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PassCheck)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CALRODOR"
        Me.Text = "Daily Alarm Clock"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.MonCdTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.TuesCdTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.WedCdTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.ThursCdTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.FriCdTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.SatCdTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.SunCdTrack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.FadeSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolumeSlider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
