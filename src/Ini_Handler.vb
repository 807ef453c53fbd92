Imports System.IO
Imports System.Xml
Imports System.Xml.XPath

Namespace DailyAlarmClock
''' <summary>
''' Reads and writes the two XML files kept next to the executable. The element paths in
''' RetrieveSettings and the nesting written by WriteSettings must stay in step, or the other side
''' misses the value.
''' </summary>
Module Ini_Handler
    ''' <summary>
    ''' Loads sounds.xml and then settings.xml from the application folder into the CALRODOR and Alert
    ''' forms. Either file may be absent, and its controls then keep their current values. Lists are
    ''' appended to and never cleared, so this expects to run once against empty lists.
    ''' </summary>
    Public Sub RetrieveSettings()
        ' VB strings have no escape sequences, so this path holds two backslashes; Windows path
        ' handling treats the doubled separator as one.
        If FileIO.FileSystem.FileExists(Application.StartupPath + "\\sounds.xml") Then
            ' The document variable is declared outside the Using block so that it stays in scope
            ' after End Using disposes the reader. The navigator below is created from it
            ' afterwards.
            Dim sound_doc As XPathDocument
            ' With XmlResolver set to Nothing the reader does not fetch external entities or DTDs
            ' named in the file.
            Using sound_reader As XmlReader = XmlReader.Create(Application.StartupPath + "\\sounds.xml", New XmlReaderSettings With {.XmlResolver = Nothing})
                ' XPathDocument reads the whole file into memory, so the reader can be disposed
                ' before navigating.
                sound_doc = New XPathDocument(sound_reader)
            End Using
            ' The navigator walks only the in-memory tree. A reader created from a path closes its
            ' own stream when it is disposed, so sounds.xml is no longer open at this point.
            Dim sound_nav As XPathNavigator = sound_doc.CreateNavigator
            ' XPath returns the union in document order, so Title and File values arrive
            ' interleaved as they sit in the file. Combo box index n lines up with SoundFiles(n)
            ' only while each Sound has exactly one Title and one File. //File matches File
            ' elements anywhere in the document, not only under Sound.
            Dim snd_ni As XPathNodeIterator = sound_nav.Select("/Sounds/Sound/Title | //File")
            ' An iterator starts before its first node, so MoveNext must run before Current is
            ' read. When the file holds no Title or File elements, the body never runs and the
            ' combo boxes and SoundFiles keep what they had.
            While snd_ni.MoveNext
                ' The union query can only return elements named Title or File, so these two cases
                ' cover every node the iterator yields.
                Select Case snd_ni.Current.Name
                    Case "Title"
                        ' The same title goes into all seven day lists, so a given index means the
                        ' same sound on every day.
                        CALRODOR.MonSoundSelect.Items.Add(snd_ni.Current.Value)
                        ' Current.Value is the joined text of the element and anything nested
                        ' inside it. A Title with child elements therefore arrives as one combined
                        ' string in each list.
                        CALRODOR.TuesSoundSelect.Items.Add(snd_ni.Current.Value)
                        CALRODOR.WedSoundSelect.Items.Add(snd_ni.Current.Value)
                        CALRODOR.ThursSoundSelect.Items.Add(snd_ni.Current.Value)
                        CALRODOR.FriSoundSelect.Items.Add(snd_ni.Current.Value)
                        CALRODOR.SatSoundSelect.Items.Add(snd_ni.Current.Value)
                        ' By the end of the loop, each day's combo box has gained exactly as many
                        ' items as there were Title elements. The Sound/Index checks further down
                        ' compare saved indices against that count.
                        CALRODOR.SunSoundSelect.Items.Add(snd_ni.Current.Value)
                    Case "File"
                        ' Each File value goes into the last slot and the array then grows by one,
                        ' so SoundFiles always ends with one empty spare slot. Starting from one
                        ' slot, three File elements leave a length of 4, with indices 0 to 2
                        ' filled. SoundFiles must already hold at least one element before the
                        ' first File is read.
                        CALRODOR.SoundFiles(CALRODOR.SoundFiles.Length - 1) = snd_ni.Current.Value
                        ' A VB array bound is an upper index, not a length, so ReDim with the
                        ' current Length adds exactly one element. For example, a length of 2
                        ' gives ReDim (2), with indices 0 to 2 and length 3. Preserve keeps the
                        ' values already stored.
                        ReDim Preserve CALRODOR.SoundFiles(CALRODOR.SoundFiles.Length)
                End Select
            End While
        End If

        ' Every path read below must exist in settings.xml, because SelectSingleNode returns
        ' Nothing for a missing element and .Value is then read from it. WriteSettings always
        ' writes the full set, so a file it produced meets this.
        If FileIO.FileSystem.FileExists(Application.StartupPath + "\\settings.xml") Then
            ' This is declared outside the Using block for the same reason as sound_doc: the tree
            ' has to outlive the reader that filled it.
            Dim doc As XPathDocument
            Using settings_reader As XmlReader = XmlReader.Create(Application.StartupPath + "\\settings.xml", New XmlReaderSettings With {.XmlResolver = Nothing})
                ' XPathDocument raises an XmlException if settings.xml is not well-formed. No
                ' handler here catches it, so it reaches the caller after the sound lists have
                ' already been filled.
                doc = New XPathDocument(settings_reader)
            End Using
            ' Every SelectSingleNode and Select call below runs a fresh XPath query from the
            ' document root against this navigator. Repeated lookups of one path evaluate it again
            ' each time and return the same node.
            Dim nav = doc.CreateNavigator
            ' ValueAsInt throws on text that is not an integer, so the digit-only pattern screens
            ' it first. Empty and negative values fail the pattern and leave the slider unchanged.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Config/Volume").Value, "^[0-9]+$") Then
                ' Assigning a TrackBar value outside Minimum to Maximum throws, so an out-of-range
                ' saved volume is ignored rather than clamped.
                If CALRODOR.VolumeSlider.Minimum <= nav.SelectSingleNode("/CALRODOR/Config/Volume").ValueAsInt And nav.SelectSingleNode("/CALRODOR/Config/Volume").ValueAsInt <= CALRODOR.VolumeSlider.Maximum Then
                    ' With those bounds, a saved "35" passes both tests and moves the slider to
                    ' 35.
                    CALRODOR.VolumeSlider.Value = nav.SelectSingleNode("/CALRODOR/Config/Volume").ValueAsInt
                End If
            End If

            ' The comparison is case-sensitive: only "True" checks the box, while "true", "1" or
            ' any other text unchecks it.
            CALRODOR.FadeCheck.Checked = nav.SelectSingleNode("/CALRODOR/Config/Fade/Enabled").Value = "True"

            ' This uses the same screen as Volume. Text with a space, sign or unit, such as " 5"
            ' or "5s", fails the pattern and leaves FadeSeconds as it was.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Config/Fade/Seconds").Value, "^[0-9]+$") Then
                ' Both bounds are inclusive, so a saved value equal to Minimum or to Maximum is
                ' accepted.
                If CALRODOR.FadeSeconds.Minimum <= nav.SelectSingleNode("/CALRODOR/Config/Fade/Seconds").ValueAsInt And nav.SelectSingleNode("/CALRODOR/Config/Fade/Seconds").ValueAsInt <= CALRODOR.FadeSeconds.Maximum Then
                    CALRODOR.FadeSeconds.Value = nav.SelectSingleNode("/CALRODOR/Config/Fade/Seconds").ValueAsInt
                End If
            End If


            ' WriteSettings saves this from the Boolean Checked property, which converts to "True"
            ' or "False". A save and reload therefore keeps the box state.
            CALRODOR.AutoSaveCheck.Checked = nav.SelectSingleNode("/CALRODOR/Config/AutoSave").Value = "True"
            ' One saved flag sets the check box on both forms; only CALRODOR.PassCheck is written back.
            Alert.PassCheck.Checked = nav.SelectSingleNode("/CALRODOR/Config/VerifyConsciousness").Value = "True"
            ' Both forms read the same node, so when the text is anything but "True" both boxes
            ' end up unchecked together.
            CALRODOR.PassCheck.Checked = nav.SelectSingleNode("/CALRODOR/Config/VerifyConsciousness").Value = "True"

            ' The snooze length is kept in CALRODOR.PassCheck.Tag as well as Alert.SnoozeMinutes, and
            ' Tag is what WriteSettings saves. Both fall back to 10 when the saved text is not
            ' digits or lies outside the NumericUpDown range, so Tag is always set once
            ' settings.xml exists.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Config/SnoozeMinutes").Value, "^[0-9]+$") Then
                ' Any parsed value outside Alert.SnoozeMinutes' own range takes the Else branch.
                ' For example, if Maximum were 60, a saved "90" would give 10 minutes in both
                ' places.
                If Alert.SnoozeMinutes.Minimum <= nav.SelectSingleNode("/CALRODOR/Config/SnoozeMinutes").ValueAsInt And nav.SelectSingleNode("/CALRODOR/Config/SnoozeMinutes").ValueAsInt <= Alert.SnoozeMinutes.Maximum Then
                    ' The range test uses Alert.SnoozeMinutes' bounds, so Tag ends up holding
                    ' either a value the Alert control also accepts or the fallback 10.
                    CALRODOR.PassCheck.Tag = nav.SelectSingleNode("/CALRODOR/Config/SnoozeMinutes").ValueAsInt
                    Alert.SnoozeMinutes.Value = nav.SelectSingleNode("/CALRODOR/Config/SnoozeMinutes").ValueAsInt
                Else
                    ' Both places get the same fallback, so the snooze length that is saved and
                    ' the one shown on Alert agree after loading.
                    Alert.SnoozeMinutes.Value = 10
                    CALRODOR.PassCheck.Tag = 10
                End If
            Else
                Alert.SnoozeMinutes.Value = 10
                CALRODOR.PassCheck.Tag = 10
            End If

            ' Alarm times are handed to the Time property exactly as read. They get no pattern or
            ' range screen like the numeric settings do.
            CALRODOR.MonTime1.Time = nav.SelectSingleNode("/CALRODOR/Days/Monday/Alarms/Alarm1/Time").Value
            ' Each alarm's Enabled flag is tested with the same exact "True" comparison used for
            ' the Config flags.
            CALRODOR.MonAlarmCheck1.Checked = nav.SelectSingleNode("/CALRODOR/Days/Monday/Alarms/Alarm1/Enabled").Value = "True"
            CALRODOR.MonTime2.Time = nav.SelectSingleNode("/CALRODOR/Days/Monday/Alarms/Alarm2/Time").Value
            CALRODOR.MonAlarmCheck2.Checked = nav.SelectSingleNode("/CALRODOR/Days/Monday/Alarms/Alarm2/Enabled").Value = "True"

            ' Each saved Time node is appended in file order, so the list order survives a save
            ' and reload through the For Each in WriteSettings.
            Dim loop_ = nav.Select("/CALRODOR/Days/Monday/Alarms/Additional/Times/Time")
            While loop_.MoveNext
                ' Items are added as the text of each Time node. A Times element with no Time
                ' children adds nothing, and MonTimes keeps what it had.
                CALRODOR.MonTimes.Items.Add(loop_.Current.Value)
            End While

            ' The Additional flag and the Times list are separate nodes. A day can therefore load
            ' saved times while its Additional box stays unchecked.
            CALRODOR.MonAdditionalCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Monday/Alarms/Additional/Enabled").Value = "True"
            CALRODOR.MonAudioCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/Audio/Enabled").Value = "True"
            ' The path is copied as raw text. An empty File element yields an empty string, which
            ' clears the text box.
            CALRODOR.MonAudioText.Text = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/Audio/File").Value
            CALRODOR.MonCdCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/CD/Enabled").Value = "True"

            ' A saved track above Maximum, or text that is not digits, resets the track to 1. For
            ' example, with Maximum 99 a saved 120 loads as 1.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/CD/Track").Value, "^[0-9]+$") Then
                ' The pattern already rules out negative numbers and empty text, so only the upper
                ' bound is compared here.
                If CALRODOR.MonCdTrack.Maximum >= nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/CD/Track").ValueAsInt Then
                    ' For example, with Maximum 99, a saved "12" selects track 12.
                    CALRODOR.MonCdTrack.Value = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/CD/Track").ValueAsInt
                Else
                    CALRODOR.MonCdTrack.Value = 1
                End If
            Else
                CALRODOR.MonCdTrack.Value = 1
            End If

            ' The File action's flag and path mirror the Audio pair above, but are read from
            ' Actions/File.
            CALRODOR.MonFileCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/File/Enabled").Value = "True"
            CALRODOR.MonFileText.Text = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/File/File").Value
            CALRODOR.MonSoundCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/Sound/Enabled").Value = "True"

            ' WriteSettings stores -1 when no sound is selected. The digit-only pattern rejects
            ' "-1", so that case leaves the selection as it is. An index at or past the number of
            ' titles loaded from sounds.xml, which is why sounds.xml is read first, leaves it too.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/Sound/Index").Value, "^[0-9]+$") AndAlso nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/Sound/Index").ValueAsInt < CALRODOR.MonSoundSelect.Items.Count Then
                ' AndAlso stops before ValueAsInt when the pattern fails, so "-1" or empty text is
                ' never parsed. With three titles loaded, a saved "2" selects the third title and
                ' a saved "3" is skipped.
                CALRODOR.MonSoundSelect.SelectedIndex = nav.SelectSingleNode("/CALRODOR/Days/Monday/Actions/Sound/Index").ValueAsInt
            End If


            ' Tuesday to Sunday repeat Monday's paths, checks and fallbacks. A change to the
            ' element layout has to be made in all seven blocks here and in the matching blocks of
            ' WriteSettings.
            CALRODOR.TuesTime1.Time = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Alarms/Alarm1/Time").Value
            CALRODOR.TuesAlarmCheck1.Checked = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Alarms/Alarm1/Enabled").Value = "True"
            CALRODOR.TuesTime2.Time = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Alarms/Alarm2/Time").Value
            CALRODOR.TuesAlarmCheck2.Checked = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Alarms/Alarm2/Enabled").Value = "True"

            ' The same loop_ variable is reassigned for each day. The previous day's iterator is
            ' exhausted by then and is simply replaced.
            loop_ = nav.Select("/CALRODOR/Days/Tuesday/Alarms/Additional/Times/Time")
            While loop_.MoveNext
                ' Each day fills its own list, so a time saved under Tuesday never shows up in
                ' another day's list.
                CALRODOR.TuesTimes.Items.Add(loop_.Current.Value)
            End While

            CALRODOR.TuesAdditionalCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Alarms/Additional/Enabled").Value = "True"
            CALRODOR.TuesAudioCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/Audio/Enabled").Value = "True"
            CALRODOR.TuesAudioText.Text = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/Audio/File").Value
            CALRODOR.TuesCdCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/CD/Enabled").Value = "True"

            ' Tuesday's track is bounded by TuesCdTrack's own Maximum. Days whose controls have
            ' different limits can accept different saved tracks.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/CD/Track").Value, "^[0-9]+$") Then
                If CALRODOR.TuesCdTrack.Maximum >= nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/CD/Track").ValueAsInt Then
                    CALRODOR.TuesCdTrack.Value = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/CD/Track").ValueAsInt
                Else
                    CALRODOR.TuesCdTrack.Value = 1
                End If
            Else
                CALRODOR.TuesCdTrack.Value = 1
            End If

            CALRODOR.TuesFileCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/File/Enabled").Value = "True"
            CALRODOR.TuesFileText.Text = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/File/File").Value
            CALRODOR.TuesSoundCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/Sound/Enabled").Value = "True"

            ' TuesSoundSelect gained the same number of titles as every other day's list, so a
            ' given saved index passes or fails this check in the same way on every day.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/Sound/Index").Value, "^[0-9]+$") AndAlso nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/Sound/Index").ValueAsInt < CALRODOR.TuesSoundSelect.Items.Count Then
                CALRODOR.TuesSoundSelect.SelectedIndex = nav.SelectSingleNode("/CALRODOR/Days/Tuesday/Actions/Sound/Index").ValueAsInt
            End If

            CALRODOR.WedTime1.Time = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Alarms/Alarm1/Time").Value
            CALRODOR.WedAlarmCheck1.Checked = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Alarms/Alarm1/Enabled").Value = "True"
            CALRODOR.WedTime2.Time = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Alarms/Alarm2/Time").Value
            CALRODOR.WedAlarmCheck2.Checked = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Alarms/Alarm2/Enabled").Value = "True"


            ' Wednesday's additional times are read from its own Times element and appended in
            ' file order, as on the days before.
            loop_ = nav.Select("/CALRODOR/Days/Wednesday/Alarms/Additional/Times/Time")
            While loop_.MoveNext
                CALRODOR.WedTimes.Items.Add(loop_.Current.Value)
            End While

            CALRODOR.WedAdditionalCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Alarms/Additional/Enabled").Value = "True"
            CALRODOR.WedAudioCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/Audio/Enabled").Value = "True"
            CALRODOR.WedAudioText.Text = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/Audio/File").Value
            CALRODOR.WedCdCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/CD/Enabled").Value = "True"

            ' If the Track text is not digits, or is above WedCdTrack.Maximum, Wednesday falls
            ' back to track 1, as Monday does.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/CD/Track").Value, "^[0-9]+$") Then
                If CALRODOR.WedCdTrack.Maximum >= nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/CD/Track").ValueAsInt Then
                    CALRODOR.WedCdTrack.Value = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/CD/Track").ValueAsInt
                Else
                    CALRODOR.WedCdTrack.Value = 1
                End If
            Else
                CALRODOR.WedCdTrack.Value = 1
            End If

            CALRODOR.WedFileCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/File/Enabled").Value = "True"
            CALRODOR.WedFileText.Text = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/File/File").Value
            CALRODOR.WedSoundCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/Sound/Enabled").Value = "True"

            ' A saved "-1", meaning nothing was selected, leaves WedSoundSelect on whatever it
            ' showed before loading.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/Sound/Index").Value, "^[0-9]+$") AndAlso nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/Sound/Index").ValueAsInt < CALRODOR.WedSoundSelect.Items.Count Then
                CALRODOR.WedSoundSelect.SelectedIndex = nav.SelectSingleNode("/CALRODOR/Days/Wednesday/Actions/Sound/Index").ValueAsInt
            End If

            CALRODOR.ThursTime1.Time = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Alarms/Alarm1/Time").Value
            CALRODOR.ThursAlarmCheck1.Checked = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Alarms/Alarm1/Enabled").Value = "True"
            CALRODOR.ThursTime2.Time = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Alarms/Alarm2/Time").Value
            CALRODOR.ThursAlarmCheck2.Checked = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Alarms/Alarm2/Enabled").Value = "True"

            ' Thursday's list is filled before ThursAdditionalCheck is set, in the same order as
            ' the other days.
            loop_ = nav.Select("/CALRODOR/Days/Thursday/Alarms/Additional/Times/Time")
            While loop_.MoveNext
                CALRODOR.ThursTimes.Items.Add(loop_.Current.Value)
            End While

            CALRODOR.ThursAdditionalCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Alarms/Additional/Enabled").Value = "True"
            CALRODOR.ThursAudioCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/Audio/Enabled").Value = "True"
            CALRODOR.ThursAudioText.Text = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/Audio/File").Value
            CALRODOR.ThursCdCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/CD/Enabled").Value = "True"

            ' Thursday's track passes through the same pattern test and Maximum comparison, ending
            ' on either the saved track or track 1.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/CD/Track").Value, "^[0-9]+$") Then
                If CALRODOR.ThursCdTrack.Maximum >= nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/CD/Track").ValueAsInt Then
                    CALRODOR.ThursCdTrack.Value = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/CD/Track").ValueAsInt
                Else
                    CALRODOR.ThursCdTrack.Value = 1
                End If
            Else
                CALRODOR.ThursCdTrack.Value = 1
            End If

            CALRODOR.ThursFileCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/File/Enabled").Value = "True"
            CALRODOR.ThursFileText.Text = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/File/File").Value
            CALRODOR.ThursSoundCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/Sound/Enabled").Value = "True"

            ' The index is compared with the count of ThursSoundSelect itself, not with the length
            ' of SoundFiles.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/Sound/Index").Value, "^[0-9]+$") AndAlso nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/Sound/Index").ValueAsInt < CALRODOR.ThursSoundSelect.Items.Count Then
                CALRODOR.ThursSoundSelect.SelectedIndex = nav.SelectSingleNode("/CALRODOR/Days/Thursday/Actions/Sound/Index").ValueAsInt
            End If

            CALRODOR.FriTime1.Time = nav.SelectSingleNode("/CALRODOR/Days/Friday/Alarms/Alarm1/Time").Value
            CALRODOR.FriAlarmCheck1.Checked = nav.SelectSingleNode("/CALRODOR/Days/Friday/Alarms/Alarm1/Enabled").Value = "True"
            CALRODOR.FriTime2.Time = nav.SelectSingleNode("/CALRODOR/Days/Friday/Alarms/Alarm2/Time").Value
            CALRODOR.FriAlarmCheck2.Checked = nav.SelectSingleNode("/CALRODOR/Days/Friday/Alarms/Alarm2/Enabled").Value = "True"

            ' Friday's Time nodes are appended to FriTimes only, in the order they appear in the
            ' file.
            loop_ = nav.Select("/CALRODOR/Days/Friday/Alarms/Additional/Times/Time")
            While loop_.MoveNext
                CALRODOR.FriTimes.Items.Add(loop_.Current.Value)
            End While

            CALRODOR.FriAdditionalCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Friday/Alarms/Additional/Enabled").Value = "True"
            CALRODOR.FriAudioCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/Audio/Enabled").Value = "True"
            CALRODOR.FriAudioText.Text = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/Audio/File").Value
            CALRODOR.FriCdCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/CD/Enabled").Value = "True"

            ' Friday's track follows the same pattern-then-Maximum rule, with track 1 as the
            ' fallback.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/CD/Track").Value, "^[0-9]+$") Then
                If CALRODOR.FriCdTrack.Maximum >= nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/CD/Track").ValueAsInt Then
                    CALRODOR.FriCdTrack.Value = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/CD/Track").ValueAsInt
                Else
                    CALRODOR.FriCdTrack.Value = 1
                End If
            Else
                CALRODOR.FriCdTrack.Value = 1
            End If

            CALRODOR.FriFileCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/File/Enabled").Value = "True"
            CALRODOR.FriFileText.Text = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/File/File").Value
            CALRODOR.FriSoundCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/Sound/Enabled").Value = "True"

            ' Only a digit-only index below FriSoundSelect.Items.Count changes Friday's selection.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/Sound/Index").Value, "^[0-9]+$") AndAlso nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/Sound/Index").ValueAsInt < CALRODOR.FriSoundSelect.Items.Count Then
                CALRODOR.FriSoundSelect.SelectedIndex = nav.SelectSingleNode("/CALRODOR/Days/Friday/Actions/Sound/Index").ValueAsInt
            End If

            CALRODOR.SatTime1.Time = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Alarms/Alarm1/Time").Value
            CALRODOR.SatAlarmCheck1.Checked = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Alarms/Alarm1/Enabled").Value = "True"
            CALRODOR.SatTime2.Time = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Alarms/Alarm2/Time").Value
            CALRODOR.SatAlarmCheck2.Checked = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Alarms/Alarm2/Enabled").Value = "True"

            ' Saturday's extra alarm times are appended to SatTimes in file order.
            loop_ = nav.Select("/CALRODOR/Days/Saturday/Alarms/Additional/Times/Time")
            While loop_.MoveNext
                CALRODOR.SatTimes.Items.Add(loop_.Current.Value)
            End While

            CALRODOR.SatAdditionalCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Alarms/Additional/Enabled").Value = "True"
            CALRODOR.SatAudioCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/Audio/Enabled").Value = "True"
            CALRODOR.SatAudioText.Text = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/Audio/File").Value
            CALRODOR.SatCdCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/CD/Enabled").Value = "True"

            ' Saturday's track uses SatCdTrack.Maximum as its only upper limit.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/CD/Track").Value, "^[0-9]+$") Then
                If CALRODOR.SatCdTrack.Maximum >= nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/CD/Track").ValueAsInt Then
                    CALRODOR.SatCdTrack.Value = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/CD/Track").ValueAsInt
                Else
                    CALRODOR.SatCdTrack.Value = 1
                End If
            Else
                CALRODOR.SatCdTrack.Value = 1
            End If

            CALRODOR.SatFileCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/File/Enabled").Value = "True"
            CALRODOR.SatFileText.Text = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/File/File").Value
            CALRODOR.SatSoundCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/Sound/Enabled").Value = "True"

            ' Saturday's saved index is skipped when it is "-1" or at or past the number of titles
            ' loaded.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/Sound/Index").Value, "^[0-9]+$") AndAlso nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/Sound/Index").ValueAsInt < CALRODOR.SatSoundSelect.Items.Count Then
                CALRODOR.SatSoundSelect.SelectedIndex = nav.SelectSingleNode("/CALRODOR/Days/Saturday/Actions/Sound/Index").ValueAsInt
            End If

            CALRODOR.SunTime1.Time = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Alarms/Alarm1/Time").Value
            CALRODOR.SunAlarmCheck1.Checked = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Alarms/Alarm1/Enabled").Value = "True"
            CALRODOR.SunTime2.Time = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Alarms/Alarm2/Time").Value
            CALRODOR.SunAlarmCheck2.Checked = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Alarms/Alarm2/Enabled").Value = "True"

            ' Sunday's Times list is the last one filled. After it, only the Sunday flags, paths,
            ' track and sound index remain.
            loop_ = nav.Select("/CALRODOR/Days/Sunday/Alarms/Additional/Times/Time")
            While loop_.MoveNext
                CALRODOR.SunTimes.Items.Add(loop_.Current.Value)
            End While

            CALRODOR.SunAdditionalCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Alarms/Additional/Enabled").Value = "True"
            CALRODOR.SunAudioCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/Audio/Enabled").Value = "True"
            CALRODOR.SunAudioText.Text = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/Audio/File").Value
            CALRODOR.SunCdCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/CD/Enabled").Value = "True"

            ' Sunday's track falls back to 1 on non-digit text or a value above
            ' SunCdTrack.Maximum.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/CD/Track").Value, "^[0-9]+$") Then
                If CALRODOR.SunCdTrack.Maximum >= nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/CD/Track").ValueAsInt Then
                    CALRODOR.SunCdTrack.Value = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/CD/Track").ValueAsInt
                Else
                    CALRODOR.SunCdTrack.Value = 1
                End If
            Else
                CALRODOR.SunCdTrack.Value = 1
            End If

            CALRODOR.SunFileCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/File/Enabled").Value = "True"
            CALRODOR.SunFileText.Text = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/File/File").Value
            CALRODOR.SunSoundCheck.Checked = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/Sound/Enabled").Value = "True"

            ' This is the last read from settings.xml. No further steps follow inside
            ' RetrieveSettings once Sunday's selection is set.
            If Text.RegularExpressions.Regex.IsMatch(nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/Sound/Index").Value, "^[0-9]+$") AndAlso nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/Sound/Index").ValueAsInt < CALRODOR.SunSoundSelect.Items.Count Then
                CALRODOR.SunSoundSelect.SelectedIndex = nav.SelectSingleNode("/CALRODOR/Days/Sunday/Actions/Sound/Index").ValueAsInt
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds settings.xml from the current control values and replaces the whole file. Element
    ''' order inside a parent does not matter to RetrieveSettings, which uses absolute paths, but
    ''' nesting does.
    ''' </summary>
    Public Sub WriteSettings()
        ' The writer is typed As Object, so every call below is late-bound, and Boolean and
        ' Integer arguments reach WriteElementString as strings converted at run time: True
        ' becomes "True", which is exactly what RetrieveSettings compares against. Passing Nothing
        ' as the encoding makes XmlTextWriter use UTF-8.
        Dim writer As Object = New XmlTextWriter(Application.StartupPath + "\\settings.xml", Nothing)
        ' This is declared once and reused as the loop variable of all seven For Each loops below.
        Dim ddl_time As String
        ' Because writer is Object, member names inside this With block are resolved at run time
        ' and matched without regard to case. That is why writestartelement and WriteStartElement
        ' reach the same method.
        With writer
            ' Indented output puts each element on its own line, but WriteElementString keeps its
            ' text on the same line as its tags. No indentation whitespace ends up inside a value,
            ' which the digit-only patterns in RetrieveSettings would reject.
            .Formatting = Formatting.Indented
            ' Each nesting level adds four characters. With the space set below, Days sits four
            ' spaces in, and each day's Alarm1 sits sixteen spaces in.
            .Indentation = 4
            .IndentChar = Chr(32)
            ' No WriteStartDocument call is made, so the file has no XML declaration; XmlReader
            ' accepts that and assumes UTF-8.
            .writestartelement("CALRODOR")
            ' Config holds the global settings that RetrieveSettings reads back under
            ' /CALRODOR/Config.
            .writestartelement("Config")
            ' An Integer slider value such as 35 is written as the text "35", which passes the
            ' digit-only check on reload.
            .WriteElementString("Volume", CALRODOR.VolumeSlider.Value)
            .WriteElementString("VerifyConsciousness", CALRODOR.PassCheck.Checked)
            ' Tag holds the snooze minutes, not Alert.SnoozeMinutes.Value, matching the Tag
            ' assignments in RetrieveSettings.
            .WriteElementString("SnoozeMinutes", CALRODOR.PassCheck.Tag)
            ' Fade is nested inside Config, giving the paths /CALRODOR/Config/Fade/Enabled and
            ' /CALRODOR/Config/Fade/Seconds.
            .writestartelement("Fade")
            .WriteElementString("Enabled", CALRODOR.FadeCheck.Checked)
            .WriteElementString("Seconds", CALRODOR.FadeSeconds.Value)
            ' Each WriteEndElement closes the innermost open element, so the counts must balance
            ' exactly. This one closes Fade, and the one after AutoSave closes Config.
            .WriteEndElement()
            ' AutoSave is written after Fade has closed, so it sits directly under Config, where
            ' /CALRODOR/Config/AutoSave looks for it.
            .WriteElementString("AutoSave", CALRODOR.AutoSaveCheck.Checked)
            .WriteEndElement()

            ' Days stays open through all seven day blocks and is closed only near the end of the
            ' method.
            .writestartelement("Days")


            ' Each day element gets an Alarms child and an Actions child. XML names are
            ' case-sensitive, so the day name must match the name in the load paths exactly.
            .writestartelement("Monday")
            .writestartelement("Alarms")
            .writestartelement("Alarm1")
            .WriteElementString("Enabled", CALRODOR.MonAlarmCheck1.Checked)
            ' The Time value goes out through the same late-bound string conversion. It comes back
            ' as the text that RetrieveSettings assigns to Time.
            .WriteElementString("Time", CALRODOR.MonTime1.Time)
            ' This closes Alarm1, so that Alarm2 becomes its sibling rather than its child.
            .writeendelement()

            .writestartelement("Alarm2")
            .WriteElementString("Enabled", CALRODOR.MonAlarmCheck2.Checked)
            .WriteElementString("Time", CALRODOR.MonTime2.Time)
            .writeendelement()

            .writestartelement("Additional")
            .WriteElementString("Enabled", CALRODOR.MonAdditionalCheck.Checked)
            .writestartelement("Times")
            ' ddl_time is a String, so each list item is converted on assignment; items added by
            ' RetrieveSettings are already strings.
            For Each ddl_time In CALRODOR.MonTimes.Items
                ' With no items, the loop writes nothing and Times is closed as an empty element,
                ' which reloads as zero times.
                .WriteElementString("Time", ddl_time)
            Next
            ' Closes Times, then Additional; the next one closes Alarms before Actions opens.
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            ' Actions is a sibling of Alarms inside the day element, matching the Actions paths
            ' read on load.
            .writestartelement("Actions")

            .writestartelement("Audio")
            .WriteElementString("Enabled", CALRODOR.MonAudioCheck.Checked)
            ' XmlTextWriter escapes characters such as & and < in element text, so a path typed
            ' into the box reads back as the same string.
            .WriteElementString("File", CALRODOR.MonAudioText.Text)
            .WriteEndElement()

            .writestartelement("CD")
            .WriteElementString("Enabled", CALRODOR.MonCdCheck.Checked)
            ' The track number is written as digits, which the load side screens and compares
            ' against the control's Maximum.
            .WriteElementString("Track", CALRODOR.MonCdTrack.Value)
            .WriteEndElement()

            .writestartelement("File")
            .WriteElementString("Enabled", CALRODOR.MonFileCheck.Checked)
            ' The inner File element holds the path, giving the load path Actions/File/File. The
            ' outer File is the action itself.
            .WriteElementString("File", CALRODOR.MonFileText.Text)
            .WriteEndElement()

            .writestartelement("Sound")
            .WriteElementString("Enabled", CALRODOR.MonSoundCheck.Checked)
            ' SelectedIndex is -1 when nothing is chosen and is saved as "-1", which
            ' RetrieveSettings skips.
            .WriteElementString("Index", CALRODOR.MonSoundSelect.SelectedIndex)
            ' Closes Sound, then Actions, then the Monday element.
            .WriteEndElement()
            .WriteEndElement()
            .WriteEndElement()

            ' Tuesday through Sunday write the same nesting as Monday from their own controls.
            ' Each block must end with the writer back at the Days level, as Monday's does.
            .writestartelement("Tuesday")
            .writestartelement("Alarms")
            .writestartelement("Alarm1")
            .WriteElementString("Enabled", CALRODOR.TuesAlarmCheck1.Checked)
            .WriteElementString("Time", CALRODOR.TuesTime1.Time)
            .writeendelement()

            .writestartelement("Alarm2")
            .WriteElementString("Enabled", CALRODOR.TuesAlarmCheck2.Checked)
            .WriteElementString("Time", CALRODOR.TuesTime2.Time)
            .writeendelement()

            .writestartelement("Additional")
            .WriteElementString("Enabled", CALRODOR.TuesAdditionalCheck.Checked)
            .writestartelement("Times")
            ' Tuesday's times are written in the list's current order, which is the order they
            ' reload in.
            For Each ddl_time In CALRODOR.TuesTimes.Items
                .WriteElementString("Time", ddl_time)
            Next
            .WriteEndElement()
            .WriteEndElement()

            ' This closes Tuesday's Alarms, so that Actions opens as its sibling.
            .WriteEndElement()
            .writestartelement("Actions")
            .writestartelement("Audio")
            .WriteElementString("Enabled", CALRODOR.TuesAudioCheck.Checked)
            .WriteElementString("File", CALRODOR.TuesAudioText.Text)
            .WriteEndElement()

            .writestartelement("CD")
            .WriteElementString("Enabled", CALRODOR.TuesCdCheck.Checked)
            .WriteElementString("Track", CALRODOR.TuesCdTrack.Value)
            .WriteEndElement()

            .writestartelement("File")
            .WriteElementString("Enabled", CALRODOR.TuesFileCheck.Checked)
            .WriteElementString("File", CALRODOR.TuesFileText.Text)
            .WriteEndElement()

            .writestartelement("Sound")
            .WriteElementString("Enabled", CALRODOR.TuesSoundCheck.Checked)
            ' When nothing is selected this is saved as "-1", which RetrieveSettings leaves
            ' untouched.
            .WriteElementString("Index", CALRODOR.TuesSoundSelect.SelectedIndex)
            .WriteEndElement()
            .WriteEndElement()
            ' This closes Tuesday. The writer is back inside Days, ready for the next day.
            .WriteEndElement()

            ' Wednesday's block opens the day, Alarms and Alarm1 in turn. Each is closed in
            ' reverse order by the matching end calls that follow.
            .writestartelement("Wednesday")
            .writestartelement("Alarms")
            .writestartelement("Alarm1")
            .WriteElementString("Enabled", CALRODOR.WedAlarmCheck1.Checked)
            .WriteElementString("Time", CALRODOR.WedTime1.Time)
            .writeendelement()

            .writestartelement("Alarm2")
            .WriteElementString("Enabled", CALRODOR.WedAlarmCheck2.Checked)
            .WriteElementString("Time", CALRODOR.WedTime2.Time)
            .writeendelement()

            .writestartelement("Additional")
            .WriteElementString("Enabled", CALRODOR.WedAdditionalCheck.Checked)
            .writestartelement("Times")
            ' An empty WedTimes list produces an empty Times element for Wednesday.
            For Each ddl_time In CALRODOR.WedTimes.Items
                .WriteElementString("Time", ddl_time)
            Next
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .writestartelement("Actions")
            .writestartelement("Audio")
            .WriteElementString("Enabled", CALRODOR.WedAudioCheck.Checked)
            .WriteElementString("File", CALRODOR.WedAudioText.Text)
            .WriteEndElement()

            .writestartelement("CD")
            .WriteElementString("Enabled", CALRODOR.WedCdCheck.Checked)
            .WriteElementString("Track", CALRODOR.WedCdTrack.Value)
            .WriteEndElement()

            .writestartelement("File")
            .WriteElementString("Enabled", CALRODOR.WedFileCheck.Checked)
            .WriteElementString("File", CALRODOR.WedFileText.Text)
            .WriteEndElement()

            .writestartelement("Sound")
            .WriteElementString("Enabled", CALRODOR.WedSoundCheck.Checked)
            .WriteElementString("Index", CALRODOR.WedSoundSelect.SelectedIndex)
            .WriteEndElement()
            .WriteEndElement()
            ' This closes Wednesday, returning to the Days level.
            .WriteEndElement()

            ' Thursday's element name must read "Thursday" in full, as the Thursday load paths
            ' spell it.
            .writestartelement("Thursday")
            .writestartelement("Alarms")
            .writestartelement("Alarm1")
            .WriteElementString("Enabled", CALRODOR.ThursAlarmCheck1.Checked)
            .WriteElementString("Time", CALRODOR.ThursTime1.Time)
            .writeendelement()

            .writestartelement("Alarm2")
            .WriteElementString("Enabled", CALRODOR.ThursAlarmCheck2.Checked)
            .WriteElementString("Time", CALRODOR.ThursTime2.Time)
            .writeendelement()

            .writestartelement("Additional")
            .WriteElementString("Enabled", CALRODOR.ThursAdditionalCheck.Checked)
            .writestartelement("Times")
            ' Thursday's times are saved in list order.
            For Each ddl_time In CALRODOR.ThursTimes.Items
                .WriteElementString("Time", ddl_time)
            Next
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .writestartelement("Actions")
            .writestartelement("Audio")
            .WriteElementString("Enabled", CALRODOR.ThursAudioCheck.Checked)
            .WriteElementString("File", CALRODOR.ThursAudioText.Text)
            .WriteEndElement()

            .writestartelement("CD")
            .WriteElementString("Enabled", CALRODOR.ThursCdCheck.Checked)
            .WriteElementString("Track", CALRODOR.ThursCdTrack.Value)
            .WriteEndElement()

            .writestartelement("File")
            .WriteElementString("Enabled", CALRODOR.ThursFileCheck.Checked)
            .WriteElementString("File", CALRODOR.ThursFileText.Text)
            .WriteEndElement()

            .writestartelement("Sound")
            .WriteElementString("Enabled", CALRODOR.ThursSoundCheck.Checked)
            .WriteElementString("Index", CALRODOR.ThursSoundSelect.SelectedIndex)
            .WriteEndElement()
            .WriteEndElement()
            ' This closes Thursday.
            .WriteEndElement()

            ' Friday's block writes the same Alarms and Actions layout from the Fri controls.
            .writestartelement("Friday")
            .writestartelement("Alarms")
            .writestartelement("Alarm1")
            .WriteElementString("Enabled", CALRODOR.FriAlarmCheck1.Checked)
            .WriteElementString("Time", CALRODOR.FriTime1.Time)
            .writeendelement()

            .writestartelement("Alarm2")
            .WriteElementString("Enabled", CALRODOR.FriAlarmCheck2.Checked)
            .WriteElementString("Time", CALRODOR.FriTime2.Time)
            .writeendelement()

            .writestartelement("Additional")
            .WriteElementString("Enabled", CALRODOR.FriAdditionalCheck.Checked)
            .writestartelement("Times")
            ' Friday's times are saved in list order, and an empty list yields an empty Times
            ' element.
            For Each ddl_time In CALRODOR.FriTimes.Items
                .WriteElementString("Time", ddl_time)
            Next
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .writestartelement("Actions")
            .writestartelement("Audio")
            .WriteElementString("Enabled", CALRODOR.FriAudioCheck.Checked)
            .WriteElementString("File", CALRODOR.FriAudioText.Text)
            .WriteEndElement()

            .writestartelement("CD")
            .WriteElementString("Enabled", CALRODOR.FriCdCheck.Checked)
            .WriteElementString("Track", CALRODOR.FriCdTrack.Value)
            .WriteEndElement()

            .writestartelement("File")
            .WriteElementString("Enabled", CALRODOR.FriFileCheck.Checked)
            .WriteElementString("File", CALRODOR.FriFileText.Text)
            .WriteEndElement()

            .writestartelement("Sound")
            .WriteElementString("Enabled", CALRODOR.FriSoundCheck.Checked)
            .WriteElementString("Index", CALRODOR.FriSoundSelect.SelectedIndex)
            .WriteEndElement()
            .WriteEndElement()
            ' This closes Friday.
            .WriteEndElement()

            ' Saturday's block writes the same layout from the Sat controls.
            .writestartelement("Saturday")
            .writestartelement("Alarms")
            .writestartelement("Alarm1")
            .WriteElementString("Enabled", CALRODOR.SatAlarmCheck1.Checked)
            .WriteElementString("Time", CALRODOR.SatTime1.Time)
            .writeendelement()

            .writestartelement("Alarm2")
            .WriteElementString("Enabled", CALRODOR.SatAlarmCheck2.Checked)
            .WriteElementString("Time", CALRODOR.SatTime2.Time)
            .writeendelement()

            .writestartelement("Additional")
            .WriteElementString("Enabled", CALRODOR.SatAdditionalCheck.Checked)
            .writestartelement("Times")
            ' Saturday's times are saved in list order.
            For Each ddl_time In CALRODOR.SatTimes.Items
                .WriteElementString("Time", ddl_time)
            Next
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .writestartelement("Actions")
            .writestartelement("Audio")
            .WriteElementString("Enabled", CALRODOR.SatAudioCheck.Checked)
            .WriteElementString("File", CALRODOR.SatAudioText.Text)
            .WriteEndElement()

            .writestartelement("CD")
            .WriteElementString("Enabled", CALRODOR.SatCdCheck.Checked)
            .WriteElementString("Track", CALRODOR.SatCdTrack.Value)
            .WriteEndElement()

            .writestartelement("File")
            .WriteElementString("Enabled", CALRODOR.SatFileCheck.Checked)
            .WriteElementString("File", CALRODOR.SatFileText.Text)
            .WriteEndElement()

            .writestartelement("Sound")
            .WriteElementString("Enabled", CALRODOR.SatSoundCheck.Checked)
            .WriteElementString("Index", CALRODOR.SatSoundSelect.SelectedIndex)
            .WriteEndElement()
            .WriteEndElement()
            ' This closes Saturday.
            .WriteEndElement()

            ' Sunday is the last child written under Days.
            .writestartelement("Sunday")
            .writestartelement("Alarms")
            .writestartelement("Alarm1")
            .WriteElementString("Enabled", CALRODOR.SunAlarmCheck1.Checked)
            .WriteElementString("Time", CALRODOR.SunTime1.Time)
            .writeendelement()

            .writestartelement("Alarm2")
            .WriteElementString("Enabled", CALRODOR.SunAlarmCheck2.Checked)
            .WriteElementString("Time", CALRODOR.SunTime2.Time)
            .writeendelement()

            .writestartelement("Additional")
            .WriteElementString("Enabled", CALRODOR.SunAdditionalCheck.Checked)
            .writestartelement("Times")
            ' Sunday's times are saved in list order.
            For Each ddl_time In CALRODOR.SunTimes.Items
                .WriteElementString("Time", ddl_time)
            Next
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .writestartelement("Actions")
            .writestartelement("Audio")
            .WriteElementString("Enabled", CALRODOR.SunAudioCheck.Checked)
            .WriteElementString("File", CALRODOR.SunAudioText.Text)
            .WriteEndElement()

            .writestartelement("CD")
            .WriteElementString("Enabled", CALRODOR.SunCdCheck.Checked)
            .WriteElementString("Track", CALRODOR.SunCdTrack.Value)
            .WriteEndElement()

            .writestartelement("File")
            .WriteElementString("Enabled", CALRODOR.SunFileCheck.Checked)
            .WriteElementString("File", CALRODOR.SunFileText.Text)
            .WriteEndElement()

            .writestartelement("Sound")
            .WriteElementString("Enabled", CALRODOR.SunSoundCheck.Checked)
            .WriteElementString("Index", CALRODOR.SunSoundSelect.SelectedIndex)
            .WriteEndElement()
            .WriteEndElement()
            ' This closes Sunday. The two closes below then finish the document.
            .WriteEndElement()
            ' The last two closes end Days and then CALRODOR.
            .WriteEndElement()
            .WriteEndElement()
            ' Close flushes the buffered XML and releases settings.xml.
            .close()
        End With
    End Sub
End Module
End Namespace
