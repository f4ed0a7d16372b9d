Imports System.Net
Imports System.Net.Sockets

''' <summary>Job 1 (start) and job 14 (audio plugin load).</summary>
Public Class StartTests

    <Fact>
    Public Sub Start_loads_the_lists_binds_both_ports_and_asks_the_game_manager_for_its_games()
        Dim main As frm_GameVibe = Main_Window()

        Dim sender As IPEndPoint = Nothing
        ' The first datagram the game manager receives must be the ASCII game-list request, which
        ' shows that start-up reached the network step.
        Assert.Equal("GameList_GameVibe", Text.Encoding.ASCII.GetString(GameManager.Receive(sender)))
        ' Start-up must have created each of these subfolders under the save path; the folder name
        ' is passed as the failure message.
        For Each folder As String In {"VibeIDs", "HiLowProfiles", "GameProfiles", "GameLabels", "SoundsMaxVol"}
            Assert.True(Directory.Exists(SavePath_GameVibe & "/" & folder), folder)
        Next
        OnUi(Sub()
                 Assert.Equal(Games, main.cbo_GameNameList.Items.Cast(Of String))
                 Assert.Equal(Games, GameVibe.My.MyProject.Forms.frm_HiLow.cbo_GameSelected.Items.Cast(Of String))
                 ' Sorting before comparing makes the check independent of the order in which the
                 ' sound names were loaded.
                 Assert.Equal({"-", "Saw", "Sin", "Sqr", "Tri"}, GameVibe.My.MyProject.Forms.frm_VibeSettings.cbo_Sound_Main.Items.Cast(Of String).OrderBy(Function(s) s))
                 Assert.True(main.NotifyIcon1.Visible)
                 For Each settings As Form In {GameVibe.My.MyProject.Forms.frm_HiLow, GameVibe.My.MyProject.Forms.frm_SoundCardSettings, GameVibe.My.MyProject.Forms.frm_VibeSettings}
                     ' Each settings form must be shown but fully transparent. Both conditions are
                     ' required, so a hidden form fails just as a visible opaque one does.
                     Assert.True(settings.Visible And settings.Opacity = 0, settings.Name)
                 Next
             End Sub)
        ' Binding a new UdpClient here is expected to throw because the running program already
        ' holds this port. Close is only reached if the bind unexpectedly succeeds.
        Assert.Throws(Of SocketException)(Sub() Call New UdpClient(65533).Close())
        Assert.Throws(Of SocketException)(Sub() Call New UdpClient(65534).Close())
    End Sub

    <Fact>
    Public Sub A_second_copy_says_it_is_already_running_and_closes()
        Main_Window()
        ' The child runs against the same data folder while the main window from the previous line
        ' is still open, so it must find the first copy.
        Dim output As String = RunChild(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "start")
        Assert.Contains("Already Running: Game Vibe is already Running!", output)
    End Sub

    <Fact>
    Public Sub A_missing_Sounds_folder_ends_the_program_with_a_message()
        ' A fresh temporary folder receives only the audio plugins, so the child finds plugins but
        ' no Sounds folder.
        Dim empty As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString)).FullName
        Dim plugins As String = Directory.CreateDirectory(empty & "/GameVibe/AudioPlugins").FullName
        For Each plugin As String In Directory.GetFiles(SavePath_GameVibe & "/AudioPlugins")
            File.Copy(plugin, plugins & "/" & Path.GetFileName(plugin))
        Next
        Dim output As String = RunChild(empty, "start", "-Silent")
        Assert.Contains("Game Vibe: Now Sound files found?", output)
    End Sub

    <Fact>
    Public Sub The_audio_plugin_loads_and_plays_through_a_note()
        Dim note As New MyAudio.Note
        ' This call drains earlier output, so the later call returns only what the note produced.
        TakeOutput()
        note.SetSoundFileName("Sin")
        note.SetVolume_GameVibe(40)
        note.PlayNote_GameVibe(IntPtr.Zero, Guid.Empty)
        Dim output As String = TakeOutput()
        ' Either plugin may answer. The zero groups match Guid.Empty in its default format, and
        ' the volume must match the value set earlier.
        Assert.Matches("(XAudio2|DirectSound) 0{8}-0{4}-0{4}-0{4}-0{12} Sin.wav All: play frequency=0 volume=40", output)
    End Sub

    <Fact>
    Public Sub A_missing_or_wrong_plugin_is_reported_and_the_program_ends()
        Assert.Contains("loaded XAudio2", RunChild(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "load-plugin", "XAudio2"))

        Dim missing As String = RunChild(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "load-plugin", "Missing")
        Assert.Contains("Not a valid GameVibe plugin: Missing_GameVibePlugin.dll - is Not a valid GameVibe plugin!", missing)
        Assert.Contains("Missing_GameVibePlugin.dll is not valid: GameVibe is closing", missing)
        ' After a failed load, no output may claim that a plugin loaded.
        Assert.DoesNotContain("loaded", missing)

        ' A sound file copied under the plugin name exists but cannot load as a plugin, so this
        ' case differs from the missing-file case.
        File.Copy(SavePath_GameVibe & "/Sounds/Sin.wav", SavePath_GameVibe & "/AudioPlugins/Wrong_GameVibePlugin.dll", True)
        Dim wrong As String = RunChild(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "load-plugin", "Wrong")
        Assert.Contains("Wrong_GameVibePlugin.dll is not valid: GameVibe is closing", wrong)
        Assert.DoesNotContain("loaded", wrong)
    End Sub

End Class
