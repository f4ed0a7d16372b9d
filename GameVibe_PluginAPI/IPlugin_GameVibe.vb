''' <summary>
''' The contract between GameVibe and its audio plugins (AudioPlugins\Name_GameVibePlugin.dll,
''' type AssemblyName.GameVibePlugin). MyAudio.Note implements it by forwarding to the plugin.
''' </summary>
Public Interface IPlugin_GameVibe

    Enum Soundlocation
        All
        FL
        FR
        RL
        RR
        F
        B
        L
        R
        Small
    End Enum

    ReadOnly Property PluginAuthorsName_GameVibe() As String
    ReadOnly Property AudioAPIName_GameVibe() As String
    Sub PlayNote_GameVibe(ByVal FormHandle As IntPtr, ByVal SoundCard_GUID As Guid)
    Sub StopNote_GameVibe()
    Sub SetFrequency_GameVibe(ByVal Frequency As Single)
    Sub SetVolume_GameVibe(ByVal Volume As Single)
    Sub SetCustomSoundLocation_GameVibe(ByVal x As Single, ByVal y As Single)
    Sub SetSoundLocation_GameVibe(ByVal Sound_Location As Soundlocation)
    Sub SetSoundFilePath_GameVibe(ByVal FilePath As String)

End Interface
