Imports GameVibe_PluginAPI
Imports Soundlocation = GameVibe_PluginAPI.IPlugin_GameVibe.Soundlocation

Namespace MyAudio
''' <summary>
''' Forwards every plugin call to the sound engine loaded in the constructor. Only the volume is
''' changed on the way, by the per-sound leveling value.
''' </summary>
Public Class Note
    Implements IPlugin_GameVibe

    Dim _SoundFileName As String
    Dim _SoundLocation As Soundlocation
    ''' <summary>
    ''' Stays 1, meaning unscaled volume, until a sound file name supplies a leveling value.
    ''' </summary>
    Dim _SoundLeveling_Value As Double = 1
    Dim _GameVibe_SoundEngine As New GameVibe_Interface.Plugin_GameVibe

    Public Sub New()

        ' Only major version 5 loads DirectSound; every other version, older or newer, loads
        ' XAudio2. A failed load ends the process, so the plugin is never Nothing after this.
        If System.Environment.OSVersion.Version.Major = 5 Then
            _GameVibe_SoundEngine.load_GameDashPlugin("DirectSound")
        Else
            _GameVibe_SoundEngine.load_GameDashPlugin("XAudio2")
        End If

    End Sub
    '<summary>
    'A string containing the name of the Author of the plugin
    '</summary>
    '<remarks></remarks>
    Public ReadOnly Property PluginAuthorsName_GameVibe() As String Implements IPlugin_GameVibe.PluginAuthorsName_GameVibe
        Get
            Return _GameVibe_SoundEngine.GameVibe_plugin.PluginAuthorsName_GameVibe
        End Get

    End Property

    '<summary>
    'A string containing the name of the Audio API
    '</summary>
    '<remarks>Can be DirectSound, XAudio2, whatever</remarks>
    Public ReadOnly Property AudioAPIName_GameVibe() As String Implements IPlugin_GameVibe.AudioAPIName_GameVibe
        Get
            Return _GameVibe_SoundEngine.GameVibe_plugin.AudioAPIName_GameVibe
        End Get

    End Property

    '<summary>
    'Starts to play a note
    '</summary>
    '<remarks>This also begins looping audio</remarks>
    Public Sub PlayNote_GameVibe(ByVal FormHandle As IntPtr, ByVal SoundCard_GUID As Guid) Implements IPlugin_GameVibe.PlayNote_GameVibe


        _GameVibe_SoundEngine.GameVibe_plugin.PlayNote_GameVibe(FormHandle, SoundCard_GUID)

    End Sub

    '<summary>
    'Stops the sound from looping and playing
    '</summary>
    '<remarks></remarks>
    Public Sub StopNote_GameVibe() Implements IPlugin_GameVibe.StopNote_GameVibe


        _GameVibe_SoundEngine.GameVibe_plugin.StopNote_GameVibe()

    End Sub

    '<summary>
    'Sets the Note Frequency
    '</summary>
    '<remarks>
    'This will not effect the pitch of the note
    'Will send the exact speed the mouse was moving in the system. So the larger the array, the larger the note will sound to move the mouse. And then the smaller it becomes as the mouse slows down.
    '</remarks>
    Public Sub SetFrequency_GameVibe(ByVal Frequency As Single) Implements IPlugin_GameVibe.SetFrequency_GameVibe

        _GameVibe_SoundEngine.GameVibe_plugin.SetFrequency_GameVibe(Frequency)

    End Sub

    '<summary>
    'Sets the Note intensity
    '</summary>
    '<remarks>When a mouse is first moved into a note zone, the hit strength will raise. The more you circle the mouse the higher the Volume will peak. Then it slowly declines.
    'Volume will always be less than or = to 1 (the max volume of a sound)
    'Volume will look something like this when visualized: /\ some sort of medium depth C shape if you will.</remarks>
    Public Sub SetVolume_GameVibe(ByVal Volume As Single) Implements IPlugin_GameVibe.SetVolume_GameVibe

        ' Example: a volume of 0.8 with a leveling value of 0.5 sends 0.4 to the plugin.
        _GameVibe_SoundEngine.GameVibe_plugin.SetVolume_GameVibe(Volume * _SoundLeveling_Value)

    End Sub

    '<summary>
    'This sets the custom sound location of the sound. If not null (also known as nothing), the GameVibe Engine will always update the pan with the custom x and y coords.
    'Send Nothing/null and this disables the custom call.
    'An x of 1 and a y of 1 would center the sound to the middle of the screen.
    '</summary>
    '<remarks></remarks>
    Public Sub SetCustomSoundLocation_GameVibe(ByVal x As Single, ByVal y As Single) Implements IPlugin_GameVibe.SetCustomSoundLocation_GameVibe

        _GameVibe_SoundEngine.GameVibe_plugin.SetCustomSoundLocation_GameVibe(x, y)

    End Sub

    '<summary>
    'Sets a sound's location of pan
    '</summary>
    '<remarks>0 = left, 1 = right, 2 = variable L/R sound to the mouse cursor location, 3 = variable L/R sound to the last edge the mouse touched and then stayed on</remarks>
    Public Sub SetSoundLocation_GameVibe(ByVal Sound_Location As Soundlocation) Implements IPlugin_GameVibe.SetSoundLocation_GameVibe

        _GameVibe_SoundEngine.GameVibe_plugin.SetSoundLocation_GameVibe(Sound_Location)

    End Sub

    '<summary>
    'Sets a sound's file name. Gamevibe sounds can be wav, that extension is not needed in the file name.
    'GameVibe sounds are in the standard windows - roaming folder. To get the list of sounds:
    'Dim SoundList() As String = System.IO.Directory.GetFiles(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\GameVibe\Sounds") 'Will get the new list of every single file
    'This would let you fill a listbox or combo.
    '</summary>
    '<remarks></remarks>
    Public Sub SetSoundFileName(ByVal Name As String)

        _SoundFileName = Name

        ' While IsSoundLeveling is True, no leveling file is read and the value is forced to 1, so
        ' the unscaled volume is played.
        If frm_VibeSettings.IsSoundLeveling = False Then
            ' Example: a Name of Beep reads SoundsMaxVol\Beep_MaxVol.cfg under SavePath_GameVibe.
            Dim SoundLeveling_FileAddress As String = SavePath_GameVibe & "\SoundsMaxVol\" & Name & "_MaxVol.cfg"

            If IO.File.Exists(SoundLeveling_FileAddress) Then

                Try
                    Dim reader As New IO.StreamReader(SoundLeveling_FileAddress)
                    Dim cfg As String = reader.ReadToEnd
                    reader.Close()

                    ' CDbl parses with the current culture. An unreadable file or non-numeric text
                    ' falls back to 1 instead of failing.
                    _SoundLeveling_Value = CDbl(cfg)

                Catch ex As Exception
                    _SoundLeveling_Value = 1
                End Try

            Else
                _SoundLeveling_Value = 1
            End If

        Else
            _SoundLeveling_Value = 1
        End If

        ' The .wav extension is appended here, so Name must be given without it. Beep becomes
        ' Sounds\Beep.wav.
        Dim path As String = SavePath_GameVibe & "\Sounds\" & Name & ".wav"

        SetSoundFilePath_GameVibe(path)

    End Sub
    ''<summary>
    'Sets a soundfiles path
    '</summary>
    '<remarks></remarks>
    Private Sub SetSoundFilePath_GameVibe(ByVal FilePath As String) Implements IPlugin_GameVibe.SetSoundFilePath_GameVibe

        ' Private, so the path only arrives through SetSoundFileName, which sets the leveling
        ' value first.
        _GameVibe_SoundEngine.GameVibe_plugin.SetSoundFilePath_GameVibe(FilePath)

    End Sub

End Class
End Namespace
