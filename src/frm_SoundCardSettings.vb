' Lets the user pick up to two DirectSound output devices, set three volume levels for each, save
' each device's settings to its own config file, and audition them with test tones. Combo
' selections and slider changes write straight into the shared SoundCard1 and SoundCard2 objects,
' which Save serializes through SerializeString and Clear resets. One Note instance plays either a
' steady tone or a timer-driven sweep through sixteen speaker steps that cycles four waveforms.
' AllTestToneOff must run before any new test so the previous note stops and locked controls
' unlock. The form also enables or disables frm_VibeSettings' test tone button to match the saved
' cards.
Imports System.Xml.Serialization
Imports GameVibe.MyAudio
Imports System.IO
Imports Microsoft.DirectX.DirectSound
Imports Soundlocation = GameVibe_PluginAPI.IPlugin_GameVibe.Soundlocation

Public Class frm_SoundCardSettings

    ''' <summary>
    ''' Enumerates the DirectSound devices. Its indexes line up with both combo boxes because
    ''' PopulateSoundCard replaces entry 0 with "-" instead of removing it, so combo index i always
    ''' maps to device i.
    ''' </summary>
    Private mySoundDevices As New DevicesCollection

    ''' <summary>
    ''' frm_drag is True only between MouseDown and MouseUp. frm_mousey holds the cursor's offset
    ''' from the form's top, and frm_point holds the last client-relative cursor position seen while
    ''' not dragging. Nothing here assigns frm_mousex, so it stays 0.
    ''' </summary>
    Private frm_drag As Boolean
    Private frm_mousex As Integer
    Private frm_mousey As Integer
    Private frm_point As Point

    ''' <summary>
    ''' SoundRoll is the sweep step, 0 to 15. SoundRoll_LoopCount picks the waveform, 0 to 3. Both
    ''' are advanced only by BalanceCorners and reset by AllTestToneOff.
    ''' </summary>
    Private SoundRoll As Integer = 0
    Private SoundRoll_LoopCount As Integer = 0
    ''' <summary>
    ''' One shared player for both test modes, so only one tone sounds at a time and every new tone
    ''' is preceded by StopNote_GameVibe.
    ''' </summary>
    Private NoteTester As New Note
    ''' <summary>
    ''' True while either test mode runs. The min-volume slider handlers read it to push volume
    ''' changes into the playing note.
    ''' </summary>
    Private TestToneOn As Boolean = False

    '============================ BASIC STUFF =======================
    Private Sub frm_SoundCardSettings_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops any tone and the sweep timer so nothing keeps playing after the form closes.
        Call AllTestToneOff()
    End Sub
    Private Sub frm_SoundCardSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Matches each slider's height to the text box beside it, one pixel shorter.
        sb_MinVol1.Height = txt_MinVol1.Height - 1
        sb_MaxVolFront1.Height = txt_MinVol1.Height - 1
        sb_MaxAllVol1.Height = txt_MinVol1.Height - 1
        sb_MinVol2.Height = txt_MinVol1.Height - 1
        sb_MaxVolFront2.Height = txt_MinVol1.Height - 1
        sb_MaxAllVol2.Height = txt_MinVol1.Height - 1
        ' Must run before the saved selection is restored, so the stored device name can match an
        ' entry in the rebuilt lists.
        Call PopulateSoundCard() 'Sets the directsound devices and populates the sound card dropdowns
        ' The file only signals that slot 1 was saved. The values themselves come from SoundCard1,
        ' not from reading the file here.
        If File.Exists(SavePath_GameVibe + "\SoundCardSettings1.cfg") Then
            'load in the settings and assign them to each object
            cbo_SoundCard1.SelectedItem = SoundCard1.SoundCard
            ' Assigning Value raises ValueChanged when the value differs, which writes it back
            ' into SoundCard1 and refreshes the text box.
            sb_MinVol1.Value = SoundCard1.MinVolume
            sb_MaxVolFront1.Value = SoundCard1.MaxFrontVolume
            sb_MaxAllVol1.Value = SoundCard1.MaxAllVolume
        Else
            ' With no saved file the slot falls back to "-" and the 0/100/100 defaults.
            Call Clear_SoundSettings1()
        End If

        If File.Exists(SavePath_GameVibe + "\SoundCardSettings2.cfg") Then
            'load in the settings and assign them to each object
            cbo_SoundCard2.SelectedItem = SoundCard2.SoundCard
            sb_MinVol2.Value = SoundCard2.MinVolume
            sb_MaxVolFront2.Value = SoundCard2.MaxFrontVolume
            sb_MaxAllVol2.Value = SoundCard2.MaxAllVolume
        Else
            Call Clear_SoundSettings2()
        End If

        ' Save is enabled only while the two selections differ; see CanSaveSoundCardSettings.
        btn_SaveSoundCardSettings.Enabled = CanSaveSoundCardSettings()

    End Sub
    ''' <summary>
    ''' Rebuilds both device lists from a fresh enumeration. Every device description is added to
    ''' both combos, then the first enumerated device is replaced by "-". For example, devices [D0,
    ''' D1, D2] give combos ["-", D1, D2], and picking index 2 reads mySoundDevices(2). RemoveAt(0)
    ''' needs at least one enumerated device; with none it throws.
    ''' </summary>
    Sub PopulateSoundCard()
        'subroutine to retrieve the list of audio devices

        mySoundDevices = New DevicesCollection
        cbo_SoundCard1.Items.Clear()
        cbo_SoundCard2.Items.Clear()

        For Each mySound As DeviceInformation In (mySoundDevices)
            cbo_SoundCard1.Items.Add(mySound.Description) 'insert the sound card name into the dropdown
            cbo_SoundCard2.Items.Add(mySound.Description)
        Next
        cbo_SoundCard1.Items.RemoveAt(0)
        cbo_SoundCard2.Items.RemoveAt(0)
        cbo_SoundCard1.Items.Insert(0, "-")
        cbo_SoundCard2.Items.Insert(0, "-")
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so this reset
        ' leaves SoundCard1 and SoundCard2 untouched.
        cbo_SoundCard1.SelectedIndex = 0
        cbo_SoundCard2.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice. A real device stores its name and
    ''' driver GUID in SoundCard2. "-" or an empty entry clears slot 2 through Clear_SoundSettings2,
    ''' which also deletes its saved file. Both the save button and the test buttons are then
    ''' re-evaluated.
    ''' </summary>
    Private Sub cbo_SoundCard2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_SoundCard2.SelectionChangeCommitted
        If Not (cbo_SoundCard2.SelectedItem.ToString = "-" Or cbo_SoundCard2.SelectedItem.ToString = "") Then
            SoundCard2.SoundCard = cbo_SoundCard2.SelectedItem.ToString
            ' The index lookup is valid because combo and collection indexes are aligned. This
            ' GUID is what PlayNote_GameVibe later receives to target the device.
            SoundCard2.SoundCard_GUID = mySoundDevices(cbo_SoundCard2.SelectedIndex).DriverGuid
        Else
            Call Clear_SoundSettings2()
        End If
        btn_SaveSoundCardSettings.Enabled = CanSaveSoundCardSettings()
        CanUseTestTone()
    End Sub
    ''' <summary>
    ''' Same handling as the slot 2 handler, applied to slot 1.
    ''' </summary>
    Private Sub cbo_SoundCard1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_SoundCard1.SelectionChangeCommitted
        If Not (cbo_SoundCard1.SelectedItem.ToString = "-" Or cbo_SoundCard1.SelectedItem.ToString = "") Then
            SoundCard1.SoundCard = cbo_SoundCard1.SelectedItem.ToString
            SoundCard1.SoundCard_GUID = mySoundDevices(cbo_SoundCard1.SelectedIndex).DriverGuid
        Else
            Call Clear_SoundSettings1()
        End If

        btn_SaveSoundCardSettings.Enabled = CanSaveSoundCardSettings()
        CanUseTestTone()
    End Sub
    Private Sub sb_MinVol1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_MinVol1.ValueChanged
        'when adjusting the volume bar, the value of the control txt_minvol1 should also change
        SoundCard1.MinVolume = Me.sb_MinVol1.Value
        Me.txt_MinVol1.Text = Me.sb_MinVol1.Value.ToString
        ' Only the steady tone plays at the min volume, so only this slider updates a live note.
        ' The card must be the one under test and must not be "-".
        If TestToneOn Then
            If (rad_SoundCard1.Checked) Then
                If Not (cbo_SoundCard1.SelectedItem.ToString = "-") Then
                    NoteTester.SetVolume_GameVibe(sb_MinVol1.Value) 'update the test tone live
                End If
            End If
        End If
    End Sub
    Private Sub sb_MinVol2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_MinVol2.ValueChanged
        'when adjusting the volume bar, the value of the control txt_minvol2 should also change
        SoundCard2.MinVolume = Me.sb_MinVol2.Value
        Me.txt_MinVol2.Text = Me.sb_MinVol2.Value.ToString
        If TestToneOn Then
            If (rad_SoundCard2.Checked) Then
                If Not (cbo_SoundCard2.SelectedItem.ToString = "-") Then
                    NoteTester.SetVolume_GameVibe(sb_MinVol2.Value)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The max sliders have no live update. BalanceCorners rereads them at every step, so a change
    ''' is heard on the next timer tick.
    ''' </summary>
    Private Sub sb_MaxVolFront2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_MaxVolFront2.ValueChanged
        SoundCard2.MaxFrontVolume = Me.sb_MaxVolFront2.Value
        Me.txt_MaxVolFront2.Text = Me.sb_MaxVolFront2.Value.ToString
    End Sub
    Private Sub sb_MaxAllVol1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_MaxAllVol1.ValueChanged
        'when adjusting the volume bar, the value of the control txt_maxallvol1 should also change
        SoundCard1.MaxAllVolume = Me.sb_MaxAllVol1.Value
        Me.txt_MaxAllVol1.Text = Me.sb_MaxAllVol1.Value.ToString
    End Sub
    Private Sub sb_MaxVolFront1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_MaxVolFront1.ValueChanged
        SoundCard1.MaxFrontVolume = Me.sb_MaxVolFront1.Value
        Me.txt_MaxVolFront1.Text = Me.sb_MaxVolFront1.Value.ToString
    End Sub
    Private Sub sb_MaxAllVol2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_MaxAllVol2.ValueChanged
        'when adjusting the volume bar, the value of the control txt_maxallvol2 should also change
        SoundCard2.MaxAllVolume = Me.sb_MaxAllVol2.Value
        Me.txt_MaxAllVol2.Text = Me.sb_MaxAllVol2.Value.ToString
    End Sub
    ''' <summary>
    ''' Compares the two selections as display strings. Both "-" gives False, so nothing can be
    ''' saved until at least one card is chosen. The same device in both slots also gives False. "-"
    ''' and a device gives True.
    ''' </summary>
    Private Function CanSaveSoundCardSettings() As Boolean
        'Function to determine if the settings can be saved for the selected sound card
        If (cbo_SoundCard1.SelectedItem.ToString <> cbo_SoundCard2.SelectedItem.ToString) Then
            CanSaveSoundCardSettings = True
        Else
            CanSaveSoundCardSettings = False
        End If
    End Function

    ''' <summary>
    ''' Stops testing first, then handles each slot separately. Its file is always deleted and
    ''' rewritten only when a device is chosen, so a "-" slot ends with no file, which Load treats
    ''' as unset.
    ''' </summary>
    Private Sub btn_SaveSoundCardSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveSoundCardSettings.Click
        btn_Focus.Focus()
        Call AllTestToneOff()
        Dim f As String = SavePath_GameVibe + "\SoundCardSettings1.cfg"
        If File.Exists(f) Then
            File.Delete(f)
        End If
        If Not (cbo_SoundCard1.SelectedItem.ToString = "-") Then
            'Serialize the options XML here
            Dim sw As New StreamWriter(f)
            sw.WriteLine(SerializeString("SoundCard_Settings", SoundCard1))
            sw.Close()
            'If we have preferences from other forms selected, ensure they can see the test tone button
            If Not (frm_VibeSettings.cbo_VibrationID.Text = "-") And frm_VibeSettings.rad_SoundCard1.Checked Then
                frm_VibeSettings.btn_TestTone.Enabled = True
            End If
        End If

        f = SavePath_GameVibe + "\SoundCardSettings2.cfg"
        If File.Exists(f) Then
            File.Delete(f)
        End If
        If Not (cbo_SoundCard2.SelectedItem.ToString = "-") Then
            'Serialize the options XML here
            Dim sw As New StreamWriter(f)
            sw.WriteLine(SerializeString("SoundCard_Settings", SoundCard2))
            sw.Close()
            'If we have preferences from other forms selected, ensure they can see the test tone button
            If Not (frm_VibeSettings.cbo_VibrationID.Text = "-") And frm_VibeSettings.rad_SoundCard2.Checked Then
                frm_VibeSettings.btn_TestTone.Enabled = True
            End If

        End If

        MsgBox("Settings Saved", MsgBoxStyle.Information)

    End Sub
    ''' <summary>
    ''' Single reset point for both test modes. The timer stops first, so no later tick can start
    ''' BalanceCorners. The counters return to zero, so the next sweep starts at step 0 with "Tri".
    ''' Every control either test locked is re-enabled.
    ''' </summary>
    Private Sub AllTestToneOff()
        tmr_SoundCorners.Enabled = False
        btn_SoundTester2.Text = "Turn On"
        btn_SoundTester1.Text = "Turn On"
        rad_SoundCard1.Enabled = True
        rad_SoundCard2.Enabled = True
        TestToneOn = False
        txt_WhatTone.Text = "-"
        NoteTester.StopNote_GameVibe()
        SoundRoll = 0
        SoundRoll_LoopCount = 0
        sb_MaxVolFront1.Enabled = True
        sb_MaxAllVol1.Enabled = True
        cbo_SoundCard1.Enabled = True
        sb_MinVol1.Enabled = True
        sb_MaxVolFront2.Enabled = True
        sb_MaxAllVol2.Enabled = True
        cbo_SoundCard2.Enabled = True
        sb_MinVol2.Enabled = True
    End Sub
    ''' <summary>
    ''' Steady test: a square wave at the selected card's min volume on the Small location. The max
    ''' sliders and device combo are locked, while the min slider stays enabled for live adjustment.
    ''' Nothing plays if the selected card is "-".
    ''' </summary>
    Private Sub TestTone()
        If (rad_SoundCard1.Checked) Then 'were testing soundcard1
            If (Not (cbo_SoundCard1.SelectedItem.ToString = "-")) Then
                Me.sb_MaxVolFront1.Enabled = False
                Me.sb_MaxAllVol1.Enabled = False
                Me.cbo_SoundCard1.Enabled = False
                NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                NoteTester.SetFrequency_GameVibe(0)
                NoteTester.SetSoundFileName("Sqr")
                txt_WhatTone.Text = "Sqr"
                NoteTester.SetVolume_GameVibe(sb_MinVol1.Value)
                NoteTester.PlayNote_GameVibe(GameVibeHandle, SoundCard1.SoundCard_GUID)
            End If
        Else
            If Not (cbo_SoundCard2.SelectedItem.ToString = "-") Then
                Me.sb_MaxVolFront2.Enabled = False
                Me.sb_MaxAllVol2.Enabled = False
                Me.cbo_SoundCard2.Enabled = False
                NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                NoteTester.SetFrequency_GameVibe(0)
                NoteTester.SetSoundFileName("Sqr")
                txt_WhatTone.Text = "Sqr"
                NoteTester.SetVolume_GameVibe(sb_MinVol2.Value)
                NoteTester.PlayNote_GameVibe(GameVibeHandle, SoundCard2.SoundCard_GUID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' One sweep step per call. The previous note stops, the waveform comes from
    ''' SoundRoll_LoopCount, then the step's location and volume. Even steps play "All" at max-all
    ''' volume on Small. Odd steps play one position in the order FL, FR, RL, RR, F, B, R, L. FL,
    ''' FR, F, R and L use the front max, while RL, RR and B use a fixed 100.
    ''' </summary>
    Private Sub BalanceCorners()
        NoteTester.StopNote_GameVibe()
        ' Checked before playing, so SoundRoll is never 16 inside the Select. Example: after
        ' sixteen calls SoundRoll is 16. The seventeenth call resets it to 0 and raises LoopCount
        ' to 1, playing "Sqr" on step 0. After "Sin", LoopCount wraps back to 0, which is "Tri".
        If (SoundRoll = 16) Then
            SoundRoll = 0
            'causes a new sound type to be played
            SoundRoll_LoopCount = SoundRoll_LoopCount + 1
            If (SoundRoll_LoopCount = 4) Then
                SoundRoll_LoopCount = 0
            End If
        End If
        If (SoundRoll_LoopCount = 0) Then
            NoteTester.SetSoundFileName("Tri")
        ElseIf (SoundRoll_LoopCount = 1) Then
            NoteTester.SetSoundFileName("Sqr")
        ElseIf (SoundRoll_LoopCount = 2) Then
            NoteTester.SetSoundFileName("Saw")
        ElseIf (SoundRoll_LoopCount = 3) Then
            NoteTester.SetSoundFileName("Sin")
        End If
        NoteTester.SetFrequency_GameVibe(0)
        ' With the selected card at "-", nothing plays, but SoundRoll still advances below.
        If (rad_SoundCard1.Checked) Then
            If Not (cbo_SoundCard1.SelectedItem.ToString = "-") Then
                Select Case SoundRoll
                    Case 0
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 1
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.FL)
                        txt_WhatTone.Text = "FL"
                    Case 2
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 3
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.FR)
                        txt_WhatTone.Text = "FR"
                    Case 4
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 5
                        NoteTester.SetVolume_GameVibe(100)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.RL)
                        txt_WhatTone.Text = "RL"
                    Case 6
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 7
                        NoteTester.SetVolume_GameVibe(100)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.RR)
                        txt_WhatTone.Text = "RR"
                    Case 8
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 9
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.F)
                        txt_WhatTone.Text = "F"
                    Case 10
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 11
                        NoteTester.SetVolume_GameVibe(100)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.B)
                        txt_WhatTone.Text = "B"
                    Case 12
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 13
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.R)
                        txt_WhatTone.Text = "R"
                    Case 14
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 15
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront1.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.L)
                        txt_WhatTone.Text = "L"
                End Select
                NoteTester.PlayNote_GameVibe(GameVibeHandle, SoundCard1.SoundCard_GUID)
            End If
        Else
            If Not (cbo_SoundCard2.SelectedItem.ToString = "-") Then
                Select Case SoundRoll
                    Case 0
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 1
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.FL)
                        txt_WhatTone.Text = "FL"
                    Case 2
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 3
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.FR)
                        txt_WhatTone.Text = "FR"
                    Case 4
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 5
                        NoteTester.SetVolume_GameVibe(100)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.RL)
                        txt_WhatTone.Text = "RL"
                    Case 6
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 7
                        NoteTester.SetVolume_GameVibe(100)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.RR)
                        txt_WhatTone.Text = "RR"
                    Case 8
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 9
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.F)
                        txt_WhatTone.Text = "F"
                    Case 10
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 11
                        NoteTester.SetVolume_GameVibe(100)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.B)
                        txt_WhatTone.Text = "B"
                    Case 12
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 13
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.R)
                        txt_WhatTone.Text = "R"
                    Case 14
                        NoteTester.SetVolume_GameVibe(sb_MaxAllVol2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.Small)
                        txt_WhatTone.Text = "All"
                    Case 15
                        NoteTester.SetVolume_GameVibe(sb_MaxVolFront2.Value)
                        NoteTester.SetSoundLocation_GameVibe(Soundlocation.L)
                        txt_WhatTone.Text = "L"
                End Select
                NoteTester.PlayNote_GameVibe(GameVibeHandle, SoundCard2.SoundCard_GUID)
            End If
        End If
        ' Advanced after playing, so the next tick moves on to the following step.
        SoundRoll = SoundRoll + 1
    End Sub
    ''' <summary>
    ''' Toggles on the button caption. AllTestToneOff runs first so a running sweep stops and its
    ''' caption resets. The radio buttons are locked so the card under test cannot change mid-test.
    ''' TestToneOn is set after TestTone, which enables live min-volume updates.
    ''' </summary>
    Private Sub btn_SoundTester1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SoundTester1.Click
        btn_Focus.Focus()
        If (btn_SoundTester1.Text = "Turn On") Then
            Call AllTestToneOff()
            rad_SoundCard1.Enabled = False
            rad_SoundCard2.Enabled = False
            btn_SoundTester1.Text = "Turn Off"
            Call TestTone()
            TestToneOn = True
        Else
            Call AllTestToneOff()
        End If

    End Sub
    ''' <summary>
    ''' Starts or stops the sweep. The combo and min slider are locked, since the sweep never uses
    ''' min volume. The max sliders stay enabled because each tick rereads them.
    ''' </summary>
    Private Sub btn_SoundTester2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SoundTester2.Click
        If (btn_SoundTester2.Text = "Turn On") Then
            btn_Focus.Focus()
            Call AllTestToneOff()
            SoundRoll = 0
            SoundRoll_LoopCount = 0
            If (rad_SoundCard1.Checked) Then
                If Not (cbo_SoundCard1.SelectedItem.ToString = "-") Then
                    Me.cbo_SoundCard1.Enabled = False
                    sb_MinVol1.Enabled = False
                End If
            Else
                If Not (cbo_SoundCard2.SelectedItem.ToString = "-") Then
                    Me.cbo_SoundCard2.Enabled = False
                    sb_MinVol2.Enabled = False
                End If
            End If
            btn_SoundTester2.Text = "Turn Off"

            rad_SoundCard1.Enabled = False
            rad_SoundCard2.Enabled = False

            ' Plays step 0 right away rather than waiting a full timer interval; later steps come
            ' from tmr_SoundCorners_Tick.
            Call BalanceCorners()
            TestToneOn = True
            tmr_SoundCorners.Enabled = True
        Else
            Call AllTestToneOff()
        End If
    End Sub
    Private Sub tmr_SoundCorners_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_SoundCorners.Tick
        Call BalanceCorners()
    End Sub
    ''' <summary>
    ''' Resets both slots and deletes both files. The other form's test tone button is disabled
    ''' whichever card it targets.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click
        btn_Focus.Focus()
        Call Clear_SoundSettings1()
        Call Clear_SoundSettings2()
        frm_VibeSettings.btn_TestTone.Enabled = False
    End Sub
    ''' <summary>
    ''' Deletes slot 1's saved file and restores "-" with volumes 0/100/100. Setting Value raises
    ''' ValueChanged only when the value changes. The text boxes are therefore set explicitly, so
    ''' they show the defaults even when a slider already held them.
    ''' </summary>
    Private Sub Clear_SoundSettings1()
        Dim f As String = SavePath_GameVibe + "\SoundCardSettings1.cfg"
        If File.Exists(f) Then
            File.Delete(f)
        End If

        cbo_SoundCard1.SelectedItem = "-"
        sb_MinVol1.Value = 0
        sb_MaxVolFront1.Value = 100
        sb_MaxAllVol1.Value = 100
        txt_MinVol1.Text = "0"
        txt_MaxVolFront1.Text = "100"
        txt_MaxAllVol1.Text = "100"
        SoundCard1.SoundCard = "-"
        btn_SaveSoundCardSettings.Enabled = CanSaveSoundCardSettings()
        ' If the other form tests against card 1, its testing is stopped and its test button
        ' disabled, since that card is now unset.
        If (frm_VibeSettings.rad_SoundCard1.Checked) Then
            frm_VibeSettings.btn_TestTone.Enabled = False
            frm_VibeSettings.StopTesting()
        End If
    End Sub
    ''' <summary>
    ''' Same reset as Clear_SoundSettings1, applied to slot 2 and its file.
    ''' </summary>
    Private Sub Clear_SoundSettings2()
        Dim f As String = SavePath_GameVibe + "\SoundCardSettings2.cfg"
        If File.Exists(f) Then
            File.Delete(f)
        End If

        cbo_SoundCard2.SelectedItem = "-"
        sb_MinVol2.Value = 0
        sb_MaxVolFront2.Value = 100
        sb_MaxAllVol2.Value = 100
        txt_MinVol2.Text = "0"
        txt_MaxVolFront2.Text = "100"
        txt_MaxAllVol2.Text = "100"
        SoundCard2.SoundCard = "-"
        btn_SaveSoundCardSettings.Enabled = CanSaveSoundCardSettings()
        If (frm_VibeSettings.rad_SoundCard2.Checked) Then
            frm_VibeSettings.btn_TestTone.Enabled = False
            frm_VibeSettings.StopTesting()
        End If
    End Sub
    ''' <summary>
    ''' Copies only the three volumes, not the device. Each assignment raises ValueChanged when the
    ''' value differs, which updates SoundCard2 and its text boxes.
    ''' </summary>
    Private Sub btn_Copy1to2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Copy1to2.Click
        btn_Focus.Focus()
        sb_MinVol2.Value = sb_MinVol1.Value
        sb_MaxVolFront2.Value = sb_MaxVolFront1.Value
        sb_MaxAllVol2.Value = sb_MaxAllVol1.Value
    End Sub
    Private Sub btn_Copy2to1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Copy2to1.Click
        btn_Focus.Focus()
        sb_MinVol1.Value = sb_MinVol2.Value
        sb_MaxVolFront1.Value = sb_MaxVolFront2.Value
        sb_MaxAllVol1.Value = sb_MaxAllVol2.Value
    End Sub

    'BTN_CLOSE AND COMMAND BAR HIDING AND EXIT============
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        HideForm()
    End Sub
    ''' <summary>
    ''' Opacity 0 hides the form without closing it, so its controls, counters and NoteTester
    ''' persist for the next showing. frm_GameVibe is re-enabled, and any running test is stopped.
    ''' </summary>
    Sub HideForm()
        Me.Opacity = 0
        btn_Focus.Focus()
        frm_GameVibe.Enabled = True
        If (TestToneOn) Then
            Call AllTestToneOff()
        End If
    End Sub
    'MOVING THE FORM================================
    Private Sub frm_SoundCardSettings_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Records the vertical offset so the form keeps the same position under the cursor while
        ' dragging.
        frm_drag = True
        frm_mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub frm_SoundCardSettings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If frm_drag Then
            ' Example: with frm_point.X at 40 and the cursor at screen X 500, Left becomes 460,
            ' because frm_mousex stays 0. The horizontal offset is the client position captured
            ' before the drag began.
            Me.Top = Windows.Forms.Cursor.Position.Y - frm_mousey
            Me.Left = Windows.Forms.Cursor.Position.X - frm_mousex - frm_point.X
        Else
            frm_point = Me.PointToClient(Control.MousePosition)
        End If
    End Sub
    Private Sub frm_SoundCardSettings_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        frm_drag = False
    End Sub
    ''' <summary>
    ''' CheckedChanged fires on both radio buttons when the choice switches, so the test buttons are
    ''' re-evaluated for the new card.
    ''' </summary>
    Private Sub rad_SoundCard1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_SoundCard1.CheckedChanged
        Call CanUseTestTone()
    End Sub
    Private Sub rad_SoundCard2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_SoundCard2.CheckedChanged
        Call CanUseTestTone()
    End Sub
    ''' <summary>
    ''' Enables both test buttons only when the checked radio's card is a real device. It reads Text
    ''' instead of SelectedItem, so an empty combo also counts as unset. If neither radio is
    ''' checked, the buttons keep their current state.
    ''' </summary>
    Sub CanUseTestTone()
        'cannot use test tones unless a sound card is selected
        If (rad_SoundCard1.Checked) Then
            If Not (cbo_SoundCard1.Text = "-" Or cbo_SoundCard1.Text = "") Then
                btn_SoundTester1.Enabled = True
                btn_SoundTester2.Enabled = True
            Else
                btn_SoundTester1.Enabled = False
                btn_SoundTester2.Enabled = False
            End If
        End If
        If (rad_SoundCard2.Checked) Then
            If Not (cbo_SoundCard2.Text = "-" Or cbo_SoundCard2.Text = "") Then
                btn_SoundTester1.Enabled = True
                btn_SoundTester2.Enabled = True
            Else
                btn_SoundTester1.Enabled = False
                btn_SoundTester2.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each display box passes focus to btn_Focus when clicked, as the buttons do, so a click never
    ''' leaves focus in a box whose text is driven by the sliders.
    ''' </summary>
    Private Sub txt_MinVol1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_MinVol1.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_MaxVolFront1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_MaxVolFront1.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_MaxAllVol1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_MaxAllVol1.MouseClick
        btn_Focus.Focus()
    End Sub
    ''' <summary>
    ''' txt_WhatTone shows the current tone or step label written by TestTone, BalanceCorners and
    ''' AllTestToneOff.
    ''' </summary>
    Private Sub txt_WhatTone_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_WhatTone.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_MinVol2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_MinVol2.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_MaxVolFront2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_MaxVolFront2.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_MaxAllVol2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_MaxAllVol2.MouseClick
        btn_Focus.Focus()
    End Sub
End Class
