' Stand-in for GameVibe's audio plugins (XAudio2_GameVibePlugin.dll and
' DirectSound_GameVibePlugin.dll, built from this one source), which play looping notes on a sound
' card. It plays nothing: it keeps the note's state and writes one line to standard output each
' time a note starts or stops, and each time its sound file, location, frequency or volume changes,
' naming the plugin, the card's GUID, and the note's sound file and location.
Imports GameVibe_PluginAPI

Public Class GameVibePlugin
    Implements IPlugin_GameVibe

    Private _Playing As Boolean
    Private _SoundCard_GUID As Guid
    Private _FilePath As String
    Private _Location As IPlugin_GameVibe.Soundlocation
    Private _Frequency As Single
    Private _Volume As Single

    Public ReadOnly Property PluginAuthorsName_GameVibe() As String Implements IPlugin_GameVibe.PluginAuthorsName_GameVibe
        Get
            Return "GameVibe stand-in"
        End Get
    End Property

    Public ReadOnly Property AudioAPIName_GameVibe() As String Implements IPlugin_GameVibe.AudioAPIName_GameVibe
        Get
            Return GetType(GameVibePlugin).Assembly.GetName().Name.Replace("_GameVibePlugin", "")
        End Get
    End Property

    Private Sub Report(ByVal Text As String)
        Console.WriteLine(AudioAPIName_GameVibe & " " & _SoundCard_GUID.ToString & " " & If(_FilePath, "").Split("\"c, "/"c).Last & " " & _Location.ToString & ": " & Text)
    End Sub

    Public Sub PlayNote_GameVibe(ByVal FormHandle As IntPtr, ByVal SoundCard_GUID As Guid) Implements IPlugin_GameVibe.PlayNote_GameVibe
        _SoundCard_GUID = SoundCard_GUID
        _Playing = True
        Report("play frequency=" & _Frequency & " volume=" & _Volume)
    End Sub

    Public Sub StopNote_GameVibe() Implements IPlugin_GameVibe.StopNote_GameVibe
        If _Playing Then
            _Playing = False
            Report("stop")
        End If
    End Sub

    Public Sub SetFrequency_GameVibe(ByVal Frequency As Single) Implements IPlugin_GameVibe.SetFrequency_GameVibe
        If Frequency <> _Frequency Then
            _Frequency = Frequency
            Report("frequency=" & Frequency)
        End If
    End Sub

    Public Sub SetVolume_GameVibe(ByVal Volume As Single) Implements IPlugin_GameVibe.SetVolume_GameVibe
        If Volume <> _Volume Then
            _Volume = Volume
            Report("volume=" & Volume)
        End If
    End Sub

    Public Sub SetCustomSoundLocation_GameVibe(ByVal x As Single, ByVal y As Single) Implements IPlugin_GameVibe.SetCustomSoundLocation_GameVibe
    End Sub

    Public Sub SetSoundLocation_GameVibe(ByVal Sound_Location As IPlugin_GameVibe.Soundlocation) Implements IPlugin_GameVibe.SetSoundLocation_GameVibe
        If Sound_Location <> _Location Then
            _Location = Sound_Location
            Report("location=" & Sound_Location.ToString)
        End If
    End Sub

    Public Sub SetSoundFilePath_GameVibe(ByVal FilePath As String) Implements IPlugin_GameVibe.SetSoundFilePath_GameVibe
        If FilePath <> _FilePath Then
            _FilePath = FilePath
            Report("sound=" & FilePath)
        End If
    End Sub

End Class
