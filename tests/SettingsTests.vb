Imports System.Text.RegularExpressions

''' <summary>Jobs 6 to 12 and 15, as a person uses the windows, and the rules they rest on.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' Collects everything the program wrote across the Hears calls of one test, so a pattern can
    ''' match output that arrived over several polls.
    ''' </summary>
    Private ReadOnly Heard As New Text.StringBuilder

    Private Function Hears(ByVal Pattern As String) As Boolean
        Return Program.Hears(Heard, Pattern)
    End Function

    ''' <summary>
    ''' Clears what was heard first, so the pattern must match output written after this call rather
    ''' than a line that matched earlier.
    ''' </summary>
    Private Function HearsNew(ByVal Pattern As String) As Boolean
        Heard.Clear()
        Return Hears(Pattern)
    End Function

    Private Shared Function Path(ByVal ParamArray Parts As String()) As String
        Return SavePath_GameVibe & "/" & String.Join("/", Parts)
    End Function

    <Fact>
    Public Sub The_speaker_buttons_silence_all_notes_or_one_channel_and_bring_them_back()
        GameTests.SaveSoundCards()
        GameTests.SaveVibeID("Rumble", "All", "None")
        GameTests.Save("HiLowProfiles/GameC_HiLow.cfg", "GameHiLow", New GameHiLow With {._GameName = "GameC", ._Vibe1Hi = 1})
        Dim main As frm_GameVibe = Main_Window()
        GameTests.StartGame("GameC", "Default")
        ' The game is ended in Finally so a failing assertion doesn't leave it running for the
        ' tests that share the main window.
        Try
            ' Drops earlier output, so the first Hears only sees notes this datagram caused.
            TakeOutput()
            Send(65534, GameTests.Telemetry("True", "Rumble,0.5"))
            Const Note As String = "11111111-1111-1111-1111-111111111111 Sin.wav All: volume="
            ' Before any button is pressed the note plays at 48, and each pair of presses below
            ' must bring it back to 48.
            Assert.True(Hears(Note & "48\n"), Heard.ToString)
            ' btn_StopGo toggles: the first click sends the note to volume 0, and the second
            ' restores it.
            OnUi(Sub() Raise(main.btn_StopGo, "OnClick"))
            Assert.True(HearsNew(Note & "0\n"), Heard.ToString)
            OnUi(Sub() Raise(main.btn_StopGo, "OnClick"))
            Assert.True(HearsNew(Note & "48\n"), Heard.ToString)
            ' The channel 1 button toggles the same way, between 0 and 48.
            OnUi(Sub() Raise(main.btn_GameVive1_OnOff, "OnClick"))
            Assert.True(HearsNew(Note & "0\n"), Heard.ToString)
            OnUi(Sub() Raise(main.btn_GameVive1_OnOff, "OnClick"))
            Assert.True(HearsNew(Note & "48\n"), Heard.ToString)
            ' Job 7: the channel's volume slider sets the profile volume the note plays at.
            OnUi(Sub() main.sb_Volume_GameVibe1.Value = 50)
            ' From 48 at the start, setting the slider to 50 gives 24, half the volume.
            Assert.True(HearsNew(Note & "24\n"), Heard.ToString)
        Finally
            GameTests.EndGame()
        End Try
    End Sub

    <Fact>
    Public Sub Collision_volumes_move_together_and_an_unnamed_channel_stays_at_zero()
        GameTests.SaveSoundCards()
        GameTests.SaveVibeID("Collisions", "3D", "None")
        Dim main As frm_GameVibe = Main_Window()
        GameTests.StartGame("GameC", "Default")
        Try
            ' Channel 1 is sent with no name, while channels 2 and 3 carry the two collision axes.
            ' Waiting on label 3 makes sure the names have arrived before any slider moves.
            Send(65534, GameTests.Telemetry("True", "", "Collision L/R,0.1", "Collision F/B,0.1"))
            Assert.True(WaitFor(Function() OnUi(Function() MyGameLabels._Vibe_03 = "Collision F/B")))
            OnUi(Sub()
                     ' Moving channel 2 to 35 also moves channel 3 and writes 35 to both profile
                     ' volumes, since the collision channels move together.
                     main.sb_Volume_GameVibe2.Value = 35
                     Assert.Equal(35, main.sb_Volume_GameVibe3.Value)
                     Assert.Equal({35, 35}, {MyProfileSettings._VolumeVibe_02, MyProfileSettings._VolumeVibe_03})
                     ' Channel 4 got no name from the telemetry, so setting its slider to 70 is
                     ' undone and it reads 0.
                     main.sb_Volume_GameVibe4.Value = 70
                     Assert.Equal(0, main.sb_Volume_GameVibe4.Value)
                 End Sub)
        Finally
            GameTests.EndGame()
        End Try
    End Sub

    <Fact>
    Public Sub The_profile_editor_edits_copies_renames_and_deletes_profiles_of_a_game_chosen_by_hand()
        GameTests.Save("GameLabels/GameD_GameLabels.cfg", "GameLabels", New GameLabels With {._Vibe_01 = "Road Detail", ._Vibe_02 = "Gear Shift", ._Vibe_03 = "---------"})
        Dim main As frm_GameVibe = Main_Window()
        Dim Profiles As String = Path("GameProfiles", "Profiles", "GameD")
        Dim Dialog As frm_NameInput = Nothing
        ' Clicks a profile-editor button, then fills in and confirms the name dialog it opens.
        ' Dialog keeps that form so the test can check whether it stayed open.
        Dim Named = Sub(Button As Button, Name As String)
                        Raise(Button, "OnClick")
                        Dialog = GameVibe.My.MyProject.Forms.frm_NameInput
                        Dialog.txtNameBox.Text = Name
                        Raise(Dialog.btn_OK, "OnClick")
                    End Sub
        OnUi(Sub()
                 ' Game D is chosen by hand with no game running. Its labels come from the saved
                 ' GameLabels file, and it starts with only the Default profile.
                 main.cbo_GameNameList.SelectedItem = "Game D"
                 Assert.Equal("Road Detail", main.lbl_GameVibe1.Text)
                 Assert.Equal({"Default"}, main.cb_SelectedProfile_ProfileEditor.Items.Cast(Of String))
                 ' Channel 2 is labelled Gear Shift, so the 30 set here is saved as 0, while
                 ' channel 1 keeps 30.
                 main.sb_Profile_GameVibe1.Value = 30
                 main.sb_Profile_GameVibe2.Value = 30
                 main.sb_BumpDuration.Value = 200
                 Raise(main.pic_button_LR, "OnClick")
                 ' Opening the game list saves the edits.
                 Raise(main.cbo_GameNameList, "OnDropDown")
             End Sub)
        ' The profile is read from the file, so these values show that opening the drop-down saved
        ' them.
        Dim Saved As ProfileSettings = DeSerializeString(File.ReadAllText(Profiles & "/GameD_Default.pro"), "ProfileSettings")
        ' Gear shift takes no sensitivity.
        Assert.Equal({30, 0, 200}, {Saved._ProfileVibe_01, Saved._ProfileVibe_02, Saved._ShiftBumpMS})
        Assert.True(Saved._Collision_LR)

        OnUi(Sub()
                 ' An empty name is refused and the dialog stays visible. "Default" is refused
                 ' because that profile exists. "Wet" copies Default and becomes the selected
                 ' profile.
                 Named(main.btn_Copy_ProfileEditor, "")
                 Assert.True(Dialog.Visible)
                 Named(main.btn_Copy_ProfileEditor, "Default")
                 Named(main.btn_Copy_ProfileEditor, "Wet")
                 Assert.Equal("Wet", main.cb_SelectedProfile_ProfileEditor.Text)
                 ' Renaming Wet to the existing name Default is refused. Renaming it to Dry
                 ' succeeds and closes the dialog.
                 Named(main.btn_Rename_ProfileEditor, "Default")
                 Named(main.btn_Rename_ProfileEditor, "Dry")
                 Assert.False(Dialog.Visible)
             End Sub)
        ' The UI thread's timer answered and recorded the message boxes, and TakeMessages also
        ' empties that list.
        Assert.Equal({"Profile Exists: A profile with that name already exists." & vbCrLf & "Please try another name.", "GameVibe: Please type a valid Name"}, TakeMessages)
        ' After the rename only Default and Dry are on disk, and Dry carries the 200 ms shift bump
        ' copied from Default.
        Assert.Equal({"GameD_Default.pro", "GameD_Dry.pro"}, Directory.GetFiles(Profiles).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.Equal(200, DeSerializeString(File.ReadAllText(Profiles & "/GameD_Dry.pro"), "ProfileSettings")._ShiftBumpMS)

        ' The last used profile comes back with its game.
        OnUi(Sub()
                 ' Leaving for Game C and coming back must restore Dry from the last-used file.
                 main.cbo_GameNameList.SelectedItem = "Game C"
                 main.cbo_GameNameList.SelectedItem = "Game D"
                 Assert.Equal("Dry", main.cb_SelectedProfile_ProfileEditor.Text)
                 ' Answering No to the delete question must leave the file in place.
                 MessageBoxAnswer = DialogResult.No
                 Raise(main.btn_Delete_ProfileEditor, "OnClick")
             End Sub)
        Assert.True(File.Exists(Profiles & "/GameD_Dry.pro"))
        OnUi(Sub()
                 ' Yes deletes Dry. The answer is set back to OK at once so that later message
                 ' boxes are not answered Yes.
                 MessageBoxAnswer = DialogResult.Yes
                 Raise(main.btn_Delete_ProfileEditor, "OnClick")
                 MessageBoxAnswer = DialogResult.OK
                 Assert.Equal("Default", main.cb_SelectedProfile_ProfileEditor.Text)
                 ' With Default selected the delete button is off, so Default can't be deleted.
                 Assert.False(main.btn_Delete_ProfileEditor.Enabled)
             End Sub)
        Assert.False(File.Exists(Profiles & "/GameD_Dry.pro"))

        ' Job 9: "-" resets every channel.
        OnUi(Sub()
                 main.cbo_GameNameList.SelectedItem = "-"
                 ' The label falls back to its channel name, the sensitivity and volume texts go
                 ' to 0, and the shift bump returns to 100.
                 Assert.Equal({"GameVibe1", "0", "0"}, {main.lbl_GameVibe1.Text, main.txt_Profile_GameVibe1.Text, main.txt_Volume_GameVibe1.Text})
                 Assert.Equal(100, MyProfileSettings._ShiftBumpMS)
             End Sub)
    End Sub

    <Fact>
    Public Sub The_HiLow_window_captures_clears_and_saves_limits_and_keeps_its_button_states()
        ' Removes saved sound-card settings left by other tests, so this game runs without them.
        File.Delete(Path("SoundCardSettings1.cfg"))
        File.Delete(Path("SoundCardSettings2.cfg"))
        Dim main As frm_GameVibe = Main_Window()
        Dim HiLow As frm_HiLow = OnUi(Function() GameVibe.My.MyProject.Forms.frm_HiLow)
        GameTests.StartGame("GameD", "Default")
        Try
            OnUi(Sub()
                     Raise(main.btn_HiLowSettings, "OnClick")
                     ' Windows are shown and hidden through Opacity, so 1.0 means the HiLow window
                     ' is showing.
                     Assert.Equal(1.0, HiLow.Opacity)
                     ' Capture is started before the channel buttons are pressed. Channel 3 is
                     ' pressed twice to step past Low to no capture.
                     Raise(HiLow.btn_CaptureHiLowLimits, "OnClick")
                     ' Channel 1 captures Hi (its first state), channel 2 Low, channel 3 nothing; both
                     ' take the largest value seen, Low as the level at rest.
                     Raise(HiLow.btn_GameVibe2_Capture, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                     Raise(HiLow.btn_GameVibe3_Capture, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                     Raise(HiLow.btn_GameVibe3_Capture, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                 End Sub)
            ' Each value goes to channels 1 to 3 at once. The wait on the input box, which shows
            ' -6 as 6, keeps the next datagram from being sent before this one is read.
            For Each Value As String In {"4", "9", "-6"}
                Send(65534, GameTests.Telemetry("True", "Speed," & Value, "Lean," & Value, "Brake," & Value))
                Assert.True(WaitFor(Function() OnUi(Function() HiLow.txt_Vibe1_Input.Text = Value.Replace("-", ""))))
            Next
            OnUi(Sub()
                     ' After 4, 9 and -6, channel 1's Hi and channel 2's Low are 9, the largest
                     ' value seen. Channel 2's Hi and channel 3's Hi stay 0.
                     Assert.Equal({"9", "0", "9", "0"}, {HiLow.txt_Hi_Vibe1_GameLimits.Text, HiLow.txt_Hi_Vibe2_GameLimits.Text, HiLow.txt_Low_Vibe2_GameLimits.Text, HiLow.txt_Hi_Vibe3_GameLimits.Text})
                     Raise(HiLow.btn_SaveNewLimits, "OnClick")
                 End Sub)
            ' Save updates both the limits in memory and GameD's file in HiLowProfiles.
            Assert.Equal(9.0, MyGameHiLow._Vibe1Hi)
            Assert.Equal(9.0, CType(DeSerializeString(File.ReadAllText(Path("HiLowProfiles", "GameD_HiLow.cfg")), "GameHiLow"), GameHiLow)._Vibe1Hi)
            OnUi(Sub()
                     ' A typed Low limit keeps to its floor of -1, and a long number stands. An empty
                     ' limit on any channel keeps Save off.
                     For Channel As Integer = 2 To 9
                         Dim Low As Control = HiLow.Controls.Find("txt_Low_Vibe" & Channel & "_GameLimits", True)(0)
                         Low.Text = "-1.4"
                         Assert.Equal("-1", Low.Text)
                         Low.Text = "99999999999"
                         Assert.Equal("99999999999", Low.Text)
                         Low.Text = ""
                         Assert.False(HiLow.btn_SaveNewLimits.Enabled, Low.Name)
                         Low.Text = "0"
                         Assert.True(HiLow.btn_SaveNewLimits.Enabled, Low.Name)
                     Next
                     ' Clear sets the shown limits to 0. The next capture click reloads the saved
                     ' 9.
                     Raise(HiLow.btn_ClearHiLowLimits, "OnClick")
                     Assert.Equal("0", HiLow.txt_Hi_Vibe1_GameLimits.Text)
                     Raise(HiLow.btn_CaptureHiLowLimits, "OnClick")
                     ' Stopping the capture loads the saved limits again.
                     Assert.Equal("9", HiLow.txt_Hi_Vibe1_GameLimits.Text)
                     ' Close hides the window, so its Opacity drops to 0.
                     Raise(HiLow.btn_Close, "OnClick")
                     Assert.Equal(0.0, HiLow.Opacity)
                 End Sub)
        Finally
            GameTests.EndGame()
        End Try
        ' A window made at the next start shows the saved button states.
        OnUi(Sub()
                 ' This new frm_HiLow, not the shared one, shows that the button states were
                 ' saved: PaleGreen for Hi on channel 1, PowderBlue for Low on channel 2, and
                 ' PaleVioletRed for no capture on channel 3.
                 Using Restarted As New frm_HiLow
                     Restarted.Show()
                     Assert.Equal({Color.PaleGreen, Color.PowderBlue, Color.PaleVioletRed}, {Restarted.btn_GameVibe1_Capture.BackColor, Restarted.btn_GameVibe2_Capture.BackColor, Restarted.btn_GameVibe3_Capture.BackColor})
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub The_IP_settings_save_a_checked_address_and_127_0_0_1_deletes_it()
        Dim main As frm_GameVibe = Main_Window()
        Dim Saved As String = Path("GameManager_SavedIp.cfg")
        Dim IP As frm_IPSettings = Nothing
        OnUi(Sub()
                 Raise(main.btn_IpSettings, "OnClick")
                 IP = GameVibe.My.MyProject.Forms.frm_IPSettings
                 Assert.Equal({"127", "0", "0", "2"}, {IP.txt_IP_1.Text, IP.txt_IP_2.Text, IP.txt_IP_3.Text, IP.txt_IP_4.Text})
                 ' Over 255 loses its last digit, letters are refused or cleared.
                 IP.txt_IP_4.Text = "2555"
                 ' A fourth digit is dropped, so 2555 becomes 255.
                 Assert.Equal("255", IP.txt_IP_4.Text)
                 Dim Key As New KeyPressEventArgs("x"c)
                 Raise(IP.txt_IP_4, "OnKeyPress", Key)
                 Assert.True(Key.Handled)
                 ' So is a letter of a non-Latin keyboard layout.
                 Key = New KeyPressEventArgs(ChrW(&H416))
                 Raise(IP.txt_IP_1, "OnKeyPress", Key)
                 Assert.True(Key.Handled)
                 ' Non-numeric text turns Save off until a number replaces it.
                 IP.txt_IP_3.Text = "x"
                 Assert.False(IP.btn_SaveIP.Enabled)
                 IP.txt_IP_3.Text = "1"
                 ' Saving 127, 0, 1 and 255 writes the address 127.0.1.255.
                 Raise(IP.btn_SaveIP, "OnClick")
             End Sub)
        Assert.Equal("127.0.1.255", File.ReadAllText(Saved).Trim)
        OnUi(Sub()
                 Raise(main.btn_IpSettings, "OnClick")
                 IP = GameVibe.My.MyProject.Forms.frm_IPSettings
                 IP.txt_IP_3.Text = "0"
                 IP.txt_IP_4.Text = "1"
                 Raise(IP.btn_SaveIP, "OnClick")
             End Sub)
        Assert.False(File.Exists(Saved))
        File.WriteAllText(Saved, "127.0.0.2")
        OnUi(Sub() GameVibe.My.MyProject.Forms.frm_IPSettings.LoadManagersIP())
    End Sub

    <Fact>
    Public Sub The_sound_card_window_saves_two_different_cards_clears_copies_and_tests_them()
        Dim main As frm_GameVibe = Main_Window()
        Dim Cards As frm_SoundCardSettings = OnUi(Function() GameVibe.My.MyProject.Forms.frm_SoundCardSettings)
        ' The card boxes offer "-" followed by the DirectSound devices from index 1 on.
        Dim Devices As New Microsoft.DirectX.DirectSound.DevicesCollection
        OnUi(Sub()
                 Raise(main.btn_SoundCardSettings, "OnClick")
                 Assert.Equal({"-", Devices(1).Description, Devices(2).Description}, Cards.cbo_SoundCard1.Items.Cast(Of String))
                 Cards.cbo_SoundCard1.SelectedIndex = 1
                 Raise(Cards.cbo_SoundCard1, "OnSelectionChangeCommitted")
                 Cards.cbo_SoundCard2.SelectedIndex = 1
                 Raise(Cards.cbo_SoundCard2, "OnSelectionChangeCommitted")
                 ' Both boxes hold the same card, so Save stays off until card 2 is changed to the
                 ' other device.
                 Assert.False(Cards.btn_SaveSoundCardSettings.Enabled)
                 Cards.cbo_SoundCard2.SelectedIndex = 2
                 Raise(Cards.cbo_SoundCard2, "OnSelectionChangeCommitted")
                 Cards.sb_MinVol1.Value = 15
                 Cards.sb_MaxVolFront1.Value = 60
                 Cards.sb_MaxAllVol1.Value = 70
                 ' Copy1to2 copies card 1's minimum, front maximum and overall maximum to card 2.
                 ' Card 2's minimum is then set to 5, so the saved file shows card 2's own value.
                 Raise(Cards.btn_Copy1to2, "OnClick")
                 Assert.Equal({15, 60, 70}, {Cards.sb_MinVol2.Value, Cards.sb_MaxVolFront2.Value, Cards.sb_MaxAllVol2.Value})
                 Cards.sb_MinVol2.Value = 5
                 Raise(Cards.btn_SaveSoundCardSettings, "OnClick")
             End Sub)
        Assert.Contains("GameVibe: Settings Saved", TakeMessages)
        Dim Card2 As SoundCard_Settings = DeSerializeString(File.ReadAllText(Path("SoundCardSettings2.cfg")), "SoundCard_Settings")
        ' Card 2 is saved with the second device's driver GUID and the volumes 5, 60 and 70.
        Assert.Equal({Devices(2).DriverGuid.ToString, "5", "60", "70"}, {Card2.SoundCard_GUID.ToString, Card2.MinVolume.ToString, Card2.MaxFrontVolume.ToString, Card2.MaxAllVolume.ToString})

        ' The single test tone plays Sqr at the minimum volume; the sweep starts with All at the overall maximum, then FL at the front maximum.
        Dim Card As String = Devices(1).DriverGuid.ToString & " Sqr.wav Small: "
        TakeOutput()
        OnUi(Sub() Raise(Cards.btn_SoundTester1, "OnClick"))
        Assert.True(Hears(Card & "play frequency=0 volume=15\n"), Heard.ToString)
        OnUi(Sub() Raise(Cards.btn_SoundTester1, "OnClick"))
        Assert.True(Hears(Card & "stop"), Heard.ToString)
        OnUi(Sub() Raise(Cards.btn_SoundTester2, "OnClick"))
        ' HearsNew drops the first tone's lines. Both sweep tones play on card 1, first at the
        ' overall maximum of 70, then FL at the front maximum of 60.
        Assert.True(HearsNew(Devices(1).DriverGuid.ToString & " Tri.wav Small: play frequency=0 volume=70\n"), Heard.ToString)
        Assert.True(Hears(Devices(1).DriverGuid.ToString & " Tri.wav FL: play frequency=0 volume=60\n"), Heard.ToString)
        OnUi(Sub()
                 Raise(Cards.btn_SoundTester2, "OnClick")
                 Raise(Cards.btn_Copy2to1, "OnClick")
                 Assert.Equal(5, Cards.sb_MinVol1.Value)
                 ' Clear sets both boxes to "-" and, as checked below, deletes both saved card
                 ' files.
                 Raise(Cards.btn_Clear, "OnClick")
                 Assert.Equal({"-", "-"}, {Cards.cbo_SoundCard1.Text, Cards.cbo_SoundCard2.Text})
                 Raise(Cards.btn_Close, "OnClick")
                 Assert.True(main.Enabled)
             End Sub)
        Assert.False(File.Exists(Path("SoundCardSettings1.cfg")) Or File.Exists(Path("SoundCardSettings2.cfg")))
    End Sub

    <Fact>
    Public Sub The_tray_icon_and_its_menu_raise_the_windows_and_close_buttons_hide_them()
        Dim main As frm_GameVibe = Main_Window()
        OnUi(Sub()
                 ' Close hides the main window through Opacity. A left click on the tray icon
                 ' shows it again.
                 Raise(main.btn_Close, "OnClick")
                 Assert.Equal(0.0, main.Opacity)
                 Raise(main.NotifyIcon1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                 Assert.Equal(1.0, main.Opacity)
                 Raise(main.btn_Close, "OnClick")
                 ' The tray menu's items show the main and HiLow windows, and the HiLow window's
                 ' own Close hides it again.
                 main.GameVibeToolStripMenuItem.PerformClick()
                 Assert.Equal(1.0, main.Opacity)
                 main.HiLowToolStripMenuItem.PerformClick()
                 Assert.Equal(1.0, GameVibe.My.MyProject.Forms.frm_HiLow.Opacity)
                 Raise(GameVibe.My.MyProject.Forms.frm_HiLow.btn_Close, "OnClick")
                 ' The tray icon uses the form's context menu, which holds the Exit item the child
                 ' process clicks.
                 Assert.Same(main.ContextMenuStrip1, main.NotifyIcon1.ContextMenuStrip)

                 ' Dragging moves the borderless window with the cursor.
                 Cursor.Position = New Point(500, 300)
                 Raise(main, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0))
                 Dim Top As Integer = main.Top
                 Raise(main, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                 Cursor.Position = New Point(500, 340)
                 Raise(main, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
                 Raise(main, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                 ' The cursor moved 40 pixels down between the press and the move, so Top moved by
                 ' 40.
                 Assert.Equal(Top + 40, main.Top)
             End Sub)
        ' Exit closes the program, also while Vibe Creator has disabled the main window. With a tray
        ' that shows the icon, as on a desktop, the process still ends at once and cleanly.
        Using Tray As Diagnostics.Process = Diagnostics.Process.Start("trayer")
            Threading.Thread.Sleep(1000)
            Try
                ' The child runs with this test's data folder and a network of its own, because
                ' this process already holds GameVibe's ports. Its exit path opens Vibe Creator
                ' and then clicks Exit.
                Dim Output As String = RunChild(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), True, "exit")
                Assert.Contains("closed", Output)
                Assert.DoesNotContain("Already Running", Output)
            Finally
                ' The tray program is killed even when the child fails, so it doesn't outlive the
                ' test.
                Tray.Kill()
            End Try
        End Using
    End Sub

End Class
