Imports System.Text

''' <summary>
''' Jobs 2 to 5 driven by the game manager's and the game engine's datagrams, and the value
''' processing and note rules they rest on.
''' </summary>
Public Class GameTests

    Private Shared ReadOnly Card1 As New Guid("11111111-1111-1111-1111-111111111111")
    Private Shared ReadOnly Card2 As New Guid("22222222-2222-2222-2222-222222222222")
    ''' <summary>
    ''' Collects the plugin output that Hears has taken, so later waits in a test search everything
    ''' heard so far.
    ''' </summary>
    Private ReadOnly Heard As New StringBuilder

    ''' <summary>
    ''' The folder is created first, since files go into nested folders such as VibeIDs or
    ''' GameProfiles/Profiles/GameB. The key must match the one the program deserializes with.
    ''' </summary>
    Public Shared Sub Save(ByVal FileName As String, ByVal Key As String, ByVal Settings As Object)
        Directory.CreateDirectory(Path.GetDirectoryName(SavePath_GameVibe & "/" & FileName))
        File.WriteAllText(SavePath_GameVibe & "/" & FileName, SerializeString(Key, Settings))
    End Sub

    ''' <summary>Card 1: minimum 20, front cap 50, overall cap 80; card 2: no limits.</summary>
    Public Shared Sub SaveSoundCards()
        ' Sets the in-memory settings for running code and also writes the files. The vibe
        ' settings window's test tone needs these files to be enabled.
        SoundCard1 = New SoundCard_Settings With {.SoundCard = "Stand-in Sound Card 1", .SoundCard_GUID = Card1, .MinVolume = 20, .MaxFrontVolume = 50, .MaxAllVolume = 80}
        SoundCard2 = New SoundCard_Settings With {.SoundCard = "Stand-in Sound Card 2", .SoundCard_GUID = Card2, .MinVolume = 0, .MaxFrontVolume = 100, .MaxAllVolume = 100}
        Save("SoundCardSettings1.cfg", "SoundCard_Settings", SoundCard1)
        Save("SoundCardSettings2.cfg", "SoundCard_Settings", SoundCard2)
    End Sub

    ''' <summary>Volumes 10 to 90 and frequencies 20 to 60 on card 1, 0 to 100 and 30 to 50 on card 2.</summary>
    Public Shared Sub SaveVibeID(ByVal ID As String, ByVal Location1 As String, ByVal Location2 As String)
        ' The sounds Sin on card 1 and Sqr on card 2 show in output lines as Sin.wav and Sqr.wav.
        Save("VibeIDs/" & ID & "_VibrationID.cfg", "VibeIDs_Settings", New VibIDSettings With {
             ._Location1 = Location1, ._SoundFileName1 = "Sin", ._Start_Vol1 = 10, ._End_Vol1 = 90, ._Start_Freq1 = 20, ._End_Freq1 = 60,
             ._Location2 = Location2, ._SoundFileName2 = "Sqr", ._Start_Vol2 = 0, ._End_Vol2 = 100, ._Start_Freq2 = 30, ._End_Freq2 = 50})
    End Sub

    ''' <summary>
    ''' Builds the engine message as XML. For example, Telemetry("True", "Speed,5") gives GameActive
    ''' True followed by _ButtKicker_1_Output holding "Speed,5".
    ''' </summary>
    Public Shared Function Telemetry(ByVal Active As String, ByVal ParamArray Outputs As String()) As String
        Dim Xml As String = "<ButtKickerOutputs><_ButtKicker_GameActive>" & Active & "</_ButtKicker_GameActive>"
        For i As Integer = 0 To Outputs.Length - 1
            ' Outputs are numbered from 1 in argument order. An empty string holds a slot, so
            ' "Gear Shift" can be placed third.
            Xml &= "<_ButtKicker_" & (i + 1) & "_Output>" & Outputs(i) & "</_ButtKicker_" & (i + 1) & "_Output>"
        Next
        Return Xml & "</ButtKickerOutputs>"
    End Function

    Private Function Hears(ByVal Pattern As String) As Boolean
        Return Program.Hears(Heard, Pattern)
    End Function

    Public Shared Sub StartGame(ByVal Game As String, ByVal ManagerProfile As String)
        Dim main As frm_GameVibe = Main_Window()
        ' The start message names the game and the game manager's profile. The wait ends once the
        ' main window reports the game started.
        Send(65533, "GameName:" & Game & ":x:" & ManagerProfile)
        Assert.True(WaitFor(Function() OnUi(Function() main.GameStarted)))
    End Sub

    Public Shared Sub EndGame()
        Dim main As frm_GameVibe = Main_Window()
        ' As in a real session, the labels are settled (250 ms after the last new label) before the game ends.
        Assert.True(WaitFor(Function() OnUi(Function() Not main.tmr_LookForStartup_Off.Enabled)))
        ' "GameName:-" ends the game. The wait lasts until the main window no longer reports it
        ' started.
        Send(65534, "GameName:-")
        Assert.True(WaitFor(Function() OnUi(Function() Not main.GameStarted)))
    End Sub

    <Fact>
    Public Sub A_new_game_list_is_saved_and_fills_both_game_lists()
        Dim main As frm_GameVibe = Main_Window()
        ' The list gains "-" first, so two games give three items.
        Send(65533, "GameList,Game A,Game Z")
        Assert.True(WaitFor(Function() OnUi(Function() main.cbo_GameNameList.Items.Count = 3)))
        Assert.Equal({"-", "Game A", "Game Z"}, File.ReadAllLines(SavePath_GameVibe & "/GameList.cfg"))
        OnUi(Sub() Assert.Equal({"-", "Game A", "Game Z"}, GameVibe.My.MyProject.Forms.frm_HiLow.cbo_GameSelected.Items.Cast(Of String)))
        ' Fills the lists with every name in Games after its first, restoring the list the other
        ' tests select from.
        Send(65533, "GameList," & String.Join(",", Games.Skip(1)))
        Assert.True(WaitFor(Function() OnUi(Function() main.cbo_GameNameList.Items.Count = Games.Length)))
    End Sub

    <Fact>
    Public Sub A_game_start_selects_the_game_loads_its_limits_and_the_profile_linked_to_the_managers_profile()
        ' Saved under "GameB", the name the start message uses, while the window is expected to
        ' show "Game B".
        Save("HiLowProfiles/GameB_HiLow.cfg", "GameHiLow", New GameHiLow With {._GameName = "GameB", ._Vibe1Hi = 7, ._Vibe1Low = 2})
        Save("GameProfiles/Profiles/GameB/GameB_Soft.pro", "ProfileSettings", New ProfileSettings With {._VolumeVibe_01 = 30, ._ShiftBumpMS = 250})
        Save("GameProfiles/Profiles/GameB/GameB_Hard.pro", "ProfileSettings", New ProfileSettings With {._VolumeVibe_01 = 90, ._ShiftBumpMS = 50})
        Directory.CreateDirectory(SavePath_GameVibe & "/GameProfiles/Linked/GameB")
        ' Links the manager's profile "Expert" to the profile "Soft", so the game starts with
        ' Soft.
        File.WriteAllText(SavePath_GameVibe & "/GameProfiles/Linked/GameB/Expert.Prolink", "Soft")
        Dim main As frm_GameVibe = Main_Window()
        Try
            StartGame("GameB", "Expert")
            OnUi(Sub()
                     Assert.Equal("Game B", main.cbo_GameNameList.Text)
                     Assert.Equal("Game B", GameVibe.My.MyProject.Forms.frm_HiLow.cbo_GameSelected.Text)
                     ' All four controls are locked while a game runs.
                     Assert.False(main.cbo_GameNameList.Enabled Or main.btn_SoundCardSettings.Enabled Or main.btn_VibeSettings.Enabled Or main.btn_IpSettings.Enabled)
                     Assert.Equal("Soft", main.cb_SelectedProfile_ProfileEditor.Text)
                     ' Soft's 250 ms bump duration is loaded.
                     Assert.Equal(250, main.sb_BumpDuration.Value)
                     Assert.Equal(7.0, MyGameHiLow._Vibe1Hi)

                     ' The user's own choice is linked to the game manager's profile.
                     main.cb_SelectedProfile_ProfileEditor.SelectedItem = "Hard"
                     ' SelectionChangeCommitted is raised only by a user's own choice, not by
                     ' setting SelectedItem in code, so its handler is invoked directly.
                     main.GetType.GetMethod("cb_SelectedProfile_ProfileEditor_SelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main, EventArgs.Empty})
                     Assert.Equal(50, main.sb_BumpDuration.Value)
                 End Sub)
            ' Hard is now linked to Expert. An unlinked profile such as Beginner gives Default.
            Assert.Equal("Hard", GetGM_Link("Game B", "Expert"))
            Assert.Equal("Default", GetGM_Link("Game B", "Beginner"))
        Finally
            ' Ending the game in Finally lets the next test start with no game running.
            EndGame()
        End Try
    End Sub

    <Fact>
    Public Sub Telemetry_starts_each_cards_note_with_its_vibration_ID_and_GameActive_gates_the_sound()
        SaveSoundCards()
        SaveVibeID("Road Speed", "All", "RR")
        SaveVibeID("Chassis", "3D", "3D")
        Save("HiLowProfiles/GameA_HiLow.cfg", "GameHiLow", New GameHiLow With {._GameName = "GameA", ._Vibe1Hi = 1, ._Vibe1Low = 0})
        StartGame("GameA", "Default")
        Try
            TakeOutput()
            ' Road Speed's -0.5 is made positive and so acts as 0.5.
            Send(65534, Telemetry("True", "Road Speed,-0.5", "Chassis,0.1:0.2:0.3:0.4"))
            ' Card 1: 28 + (92 - 28) * 0.5 = 60, capped to 80 % for All, at profile volume 100.
            Assert.True(Hears("11111111-1111-1111-1111-111111111111 Sin.wav All: volume=48\n"), Heard.ToString)
            ' Frequency on card 1 is (20 + 40 * 0.5) * 2 = 80. Its line is already heard by the
            ' time the volume line is, so Matches needs no wait.
            Assert.Matches("11111111-1111-1111-1111-111111111111 Sin.wav All: frequency=80\n", Heard.ToString)
            ' Card 2: 0 + 100 * 0.5 = 50, at (30 + 20 * 0.5) * 2 = 80.
            Assert.True(Hears("22222222-2222-2222-2222-222222222222 Sqr.wav RR: volume=50\n"), Heard.ToString)
            ' A chassis label on a card marked 3D starts one note a corner.
            For Each Corner As String In {"FL", "FR", "RL", "RR"}
                Assert.True(Hears("11111111-1111-1111-1111-111111111111 Sin.wav " & Corner & ": play"), Heard.ToString)
                Assert.True(Hears("22222222-2222-2222-2222-222222222222 Sqr.wav " & Corner & ": play"), Heard.ToString)
            Next

            ' With GameActive False the same value gives volume 0 instead of 48.
            Send(65534, Telemetry("False", "Road Speed,-0.5"))
            Assert.True(Hears("11111111-1111-1111-1111-111111111111 Sin.wav All: volume=0\n"), Heard.ToString)
            Dim main As frm_GameVibe = Main_Window()
            ' The labels are saved to the game's labels file once they have settled.
            Assert.True(WaitFor(Function() File.Exists(SavePath_GameVibe & "/GameLabels/GameA_GameLabels.cfg")))
            OnUi(Sub()
                     Assert.Equal("Road Speed", main.lbl_GameVibe1.Text)
                     ' The third label, which had no output in either message, keeps its dashes.
                     Assert.Equal("---------", main.lbl_GameVibe3.Text)
                 End Sub)
        Finally
            EndGame()
        End Try
    End Sub

    <Fact>
    Public Sub The_game_end_stops_output_and_the_notes_and_resets_the_labels()
        SaveSoundCards()
        SaveVibeID("Tyre Slip", "FL", "None")
        StartGame("GameA", "Default")
        TakeOutput()
        Send(65534, Telemetry("True", "Tyre Slip,0.1"))
        Assert.True(Hears("11111111-1111-1111-1111-111111111111 Sin.wav FL: play"), Heard.ToString)

        ' Ending the game stops the note that the previous message started.
        EndGame()
        Assert.True(Hears("11111111-1111-1111-1111-111111111111 Sin.wav FL: stop"), Heard.ToString)
        Dim main As frm_GameVibe = Main_Window()
        OnUi(Sub()
                 Assert.Equal("-", main.cbo_GameNameList.Text)
                 Assert.True(main.cbo_GameNameList.Enabled And main.btn_VibeSettings.Enabled)
                 ' Labels return to their default names once the game ends.
                 Assert.Equal("GameVibe1", main.lbl_GameVibe1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Telemetry_values_are_processed_per_label()
        ' Without sound card settings no note starts, so labels need no vibration ID.
        File.Delete(SavePath_GameVibe & "/SoundCardSettings1.cfg")
        File.Delete(SavePath_GameVibe & "/SoundCardSettings2.cfg")
        StartGame("GameB", "Default")
        Try
            ' A label's own processing starts with its second message.
            For i As Integer = 1 To 2
                ' The seventh output has no comma and so cannot be split into a label and a value.
                Send(65534, Telemetry("True", "Chassis,0.2:-0.7:0.1:0.4", "Collision F/B,-3", "Gear Shift,4", "Speed,-12.5", "Engine,1.5E-05", "Oil,1", "no comma"))
            Next
            ' Waits until processing has applied: the FL change of 0.2 times ten is 2.
            Assert.True(WaitFor(Function() MyGameVibeData_Combined._FL_Value = 2))
            ' Each chassis corner is its change times ten, the channel the largest corner.
            Assert.Equal({2.0, 7.0, 1.0, 4.0, 7.0}, {MyGameVibeData_Combined._FL_Value, MyGameVibeData_Combined._FR_Value, MyGameVibeData_Combined._RL_Value, MyGameVibeData_Combined._RR_Value, MyGameVibeData_Combined._GameVibeData_01._Value})
            ' A collision is its change times ten, averaged over six messages; a push back sets the direction.
            Assert.Equal(5.0, MyGameVibeData_Combined._GameVibeData_02._Value)
            ' The push back of -3 sets the direction.
            Assert.True(MyGameVibeData_Combined.Surge_Dir)
            ' Other values are made positive, and exponent notation counts as zero.
            Assert.Equal({4.0, 12.5, 0.0}, {MyGameVibeData_Combined._GameVibeData_03._Value, MyGameVibeData_Combined._GameVibeData_04._Value, MyGameVibeData_Combined._GameVibeData_05._Value})
            ' An output with no comma is reported by its channel and the others still apply.
            Assert.Contains(": GameVibe7", TakeMessages)

            ' Two empty outputs keep Gear Shift in slot 3, matching _GameVibeData_03. Reverse, R,
            ' reads as -1.
            Send(65534, Telemetry("True", "", "", "Gear Shift,R"))
            Assert.True(WaitFor(Function() MyGameVibeData_Combined._GameVibeData_03._Value = -1))
            ' A message that is not telemetry arrives in between. The next valid one still
            ' applies, and neutral, N, reads as 0.
            Send(65534, "not telemetry")
            Send(65534, Telemetry("True", "", "", "Gear Shift,N"))
            Assert.True(WaitFor(Function() MyGameVibeData_Combined._GameVibeData_03._Value = 0))
        Finally
            ' The game is ended even when an assertion fails, so later tests start with no game
            ' running.
            EndGame()
        End Try
    End Sub

End Class
