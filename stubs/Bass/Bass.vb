' Stand-in for the BASS audio library (Un4seen.Bass, Bass.Net) and its CD add-on, which no
' registry here serves. It holds only the members the Daily Alarm Clock calls. There is no sound
' card: a stream is an audio file that was checked and opened, and what the card would do with it
' (open, play, volume, free) is written as one line to standard error. The CD drive is the folder
' named by the environment variable BASS_CD_FOLDER: its audio files, in name order, are the
' tracks of the disc in drive 0. Without that variable there is no drive.
Namespace Un4seen.Bass

    Public Enum BASSFlag
        BASS_DEFAULT = 0
        BASS_SAMPLE_LOOP = 4
    End Enum

    Public Enum BASSConfig
        BASS_CONFIG_MAXVOL = 3
    End Enum

    Public Enum BASSInit
        BASS_DEVICE_DEFAULT = 0
    End Enum

    Public NotInheritable Class Bass
        ''' <summary>
        ''' Live handles and the file each one plays; a handle is never 0, so 0 can mean failure.
        ''' </summary>
        Private Shared ReadOnly Streams As New Dictionary(Of Integer, String)
        Private Shared LastHandle As Integer
        Private Shared MaxVolume As Integer = 100

        Public Shared Function BASS_SetConfig(ByVal setting As BASSConfig, ByVal value As Integer) As Boolean
            If setting <> BASSConfig.BASS_CONFIG_MAXVOL OrElse value < 1 Then Return False
            MaxVolume = value
            Return True
        End Function

        ''' <summary>
        ''' Device -1 is the default output, 0 no sound and 1 the first real output.
        ''' </summary>
        Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As Integer, ByVal clsid As Object) As Boolean
            Return device >= -1 AndAlso freq > 0
        End Function

        ''' <summary>
        ''' Returns 0 when the file is missing or is not audio, else a new live handle.
        ''' </summary>
        Public Shared Function BASS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            If Not IsAudio(file) Then Return 0
            LastHandle += 1
            Streams(LastHandle) = file
            Console.Error.WriteLine("BASS: stream " & LastHandle & " opened: " & file)
            Return LastHandle
        End Function

        ''' <summary>
        ''' Sets the volume, 0 to the configured maximum, or leaves it with -1; frequency and pan
        ''' have no meaning without a sound card.
        ''' </summary>
        Public Shared Function BASS_ChannelSetAttributes(ByVal handle As Integer, ByVal freq As Integer, ByVal volume As Integer, ByVal pan As Integer) As Boolean
            If Not Streams.ContainsKey(handle) OrElse volume < -1 OrElse volume > MaxVolume Then Return False
            If volume >= 0 Then Console.Error.WriteLine("BASS: stream " & handle & " volume " & volume & " of " & MaxVolume)
            Return True
        End Function

        Public Shared Function BASS_ChannelPlay(ByVal handle As Integer, ByVal restart As Boolean) As Boolean
            If Not Streams.ContainsKey(handle) Then Return False
            Console.Error.WriteLine("BASS: stream " & handle & " playing: " & Streams(handle))
            Return True
        End Function

        Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
            If Not Streams.Remove(handle) Then Return False
            Console.Error.WriteLine("BASS: stream " & handle & " freed")
            Return True
        End Function

        ''' <summary>
        ''' Looks at the first bytes: RIFF…WAVE, an ID3 tag or an MPEG frame sync, OggS, FORM…AIFF.
        ''' </summary>
        Friend Shared Function IsAudio(ByVal file As String) As Boolean
            If Not IO.File.Exists(file) Then Return False
            Dim head(11) As Byte
            Using stream As FileStream = IO.File.OpenRead(file)
                If stream.Read(head, 0, 12) < 12 Then Return False
            End Using
            Dim magic As String = System.Text.Encoding.ASCII.GetString(head)
            Return (magic.StartsWith("RIFF") AndAlso magic.Substring(8) = "WAVE") OrElse magic.StartsWith("ID3") OrElse
                (head(0) = &HFF AndAlso (head(1) And &HE0) = &HE0) OrElse magic.StartsWith("OggS") OrElse
                (magic.StartsWith("FORM") AndAlso magic.Substring(8) = "AIFF")
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Cd

    Public NotInheritable Class BassCd
        ''' <summary>
        ''' The tracks of the disc in the drive, or Nothing when there is no such drive.
        ''' </summary>
        Private Shared Function Tracks(ByVal drive As Integer) As String()
            Dim folder As String = Environment.GetEnvironmentVariable("BASS_CD_FOLDER")
            If drive <> 0 OrElse String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Return Nothing
            Dim files As String() = Array.FindAll(Directory.GetFiles(folder), AddressOf Bass.IsAudio)
            Array.Sort(files, StringComparer.Ordinal)
            Return files
        End Function

        Public Shared Function BASS_CD_GetDriveCount() As Integer
            Return If(Tracks(0) Is Nothing, 0, 1)
        End Function

        Public Shared Function BASS_CD_IsReady(ByVal drive As Integer) As Boolean
            Return Tracks(drive) IsNot Nothing
        End Function

        ''' <summary>
        ''' Returns -1 for a drive that is not ready.
        ''' </summary>
        Public Shared Function BASS_CD_GetTracks(ByVal drive As Integer) As Integer
            Dim disc As String() = Tracks(drive)
            Return If(disc Is Nothing, -1, disc.Length)
        End Function

        ''' <summary>
        ''' Opens track 0, 1, … of the drive like a file, or returns 0.
        ''' </summary>
        Public Shared Function BASS_CD_StreamCreate(ByVal drive As Integer, ByVal track As Integer, ByVal flags As BASSFlag) As Integer
            Dim disc As String() = Tracks(drive)
            If disc Is Nothing OrElse track < 0 OrElse track >= disc.Length Then Return 0
            Return Bass.BASS_StreamCreateFile(disc(track), 0, 0, flags)
        End Function
    End Class
End Namespace
