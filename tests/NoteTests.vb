Imports System.Text.RegularExpressions

''' <summary>
''' Job 13 (vibe settings) and the rules a note's volume and frequency rest on: cls_ActiveNote's
''' mapping and the difference filters that feed it.
''' </summary>
Public Class NoteTests

    Private ReadOnly Heard As New Text.StringBuilder

    ''' <summary>Waits for the note's lines, then gives the last volume and frequency it was sent.</summary>
    Private Function Settled(ByVal Note As String) As Double()
        Assert.True(Hears(Heard, Regex.Escape(Note & ": play")), Heard.ToString)
        Threading.Thread.Sleep(300)
        Heard.Append(TakeOutput)
        Dim Lines As String() = Heard.ToString.Split(ChrW(10)).Where(Function(l) l.Contains(Note & ":")).ToArray
        Dim Last = Function(Name As String) CDbl(Lines.Select(Function(l) Regex.Match(l, Name & "=([-0-9.]+)")).Last(Function(m) m.Success).Groups(1).Value)
        Return {Last("volume"), Last("frequency")}
    End Function

    Private Shared Function StartNote(ByVal VibeID As String, ByVal Value As Double) As cls_ActiveNote
        MyGameVibeData_Combined._GameVibeData_01._Value = Value
        Dim Note As New cls_ActiveNote With {.Set_VibeID = VibeID, .Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1,
                                             .Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1, .Set_GameActive = True}
        TakeOutput()
        Note.Start_Tune()
        Return Note
    End Function

    <Fact>
    Public Sub A_vibration_ID_saved_in_the_vibe_settings_window_drives_its_note_and_test_tone()
        Main_Window()
        GameTests.SaveSoundCards()
        MyGameHiLow._Vibe1Hi = 1
        MyGameHiLow._Vibe1Low = 0
        MyProfileSettings = New ProfileSettings With {._VolumeVibe_01 = 100}
        Dim Settings As frm_VibeSettings = OnUi(Function() GameVibe.My.MyProject.Forms.frm_VibeSettings)
        OnUi(Sub()
                 ' Typed as the windows show the label; saved to the file its notes read.
                 Settings.cbo_VibrationID.Text = "Collision F/B"
                 Settings.cbo_Location1.SelectedItem = "FR"
                 Settings.cbo_Sound1.SelectedItem = "Saw"
                 Settings.nud_EndVol1.Value = 100
                 Settings.nud_StartFreq1.Value = 10
                 Settings.nud_EndFreq1.Value = 30
                 Settings.btn_SaveVibeID.PerformClick()
                 ' Saw is levelled to half its volume.
                 Settings.cbo_Sound_Main.SelectedItem = "Saw"
                 Settings.nud_MaxVol.Value = 50
                 Settings.btn_SaveMaxVol.PerformClick()
                 Settings.HideForm()
             End Sub)
        Assert.Equal((0.5).ToString, File.ReadAllText(SavePath_GameVibe & "/SoundsMaxVol/Saw_MaxVol.cfg"))

        ' Full scale: 20 + 80 = 100, front cap 50 %, levelled by half; frequency 30, sent doubled.
        Dim Note As cls_ActiveNote = StartNote("Collision F/B", 1)
        Try
            Assert.Equal({25.0, 60.0}, Settled("11111111-1111-1111-1111-111111111111 Saw.wav FR"))
        Finally
            Note.Stop_Tune()
        End Try

        ' The test tone plays card 1's sound at its location, end volume and end frequency.
        OnUi(Sub()
                 Settings.cbo_VibrationID.Text = "-"
                 Settings.cbo_VibrationID.Text = "Collision F/B"
                 Assert.Equal("Saw", Settings.cbo_Sound1.Text)
                 Assert.True(Settings.btn_TestTone.Enabled)
                 Settings.btn_TestTone.PerformClick()
             End Sub)
        Heard.Clear()
        Assert.Equal({50.0, 60.0}, Settled("11111111-1111-1111-1111-111111111111 Saw.wav FR"))
        OnUi(Sub()
                 Settings.StopTesting()
                 ' The window made at the next start lists the saved IDs.
                 Using Restarted As New frm_VibeSettings
                     Restarted.Show()
                     Assert.Equal("-", Restarted.cbo_VibrationID.Items(0))
                     Assert.Contains("Collisions", Restarted.cbo_VibrationID.Items.Cast(Of String))
                 End Using
             End Sub)
        Assert.True(WaitFor(Function() TakeOutput.Contains("Saw.wav FR: stop")))
    End Sub

    ''' <summary>
    ''' Card 1 has minimum 20, front cap 50 and overall cap 80; the ID's volumes run 10 to 90 and its
    ''' frequencies 20 to 60, so a value in the Hi/Low range 0 to 1 maps to 28 to 92 and 40 to 120.
    ''' </summary>
    <Theory>
    <InlineData("All", 0.5, 0, 48.0, 80.0)>
    <InlineData("FL", 0.5, 0, 30.0, 80.0)>
    <InlineData("RR", 2.0, 0, 92.0, 120.0)>
    <InlineData("RR", 0.5, 50, 76.0, 100.0)>
    <InlineData("RR", -0.5, 0, 0.0, 0.0)>
    Public Sub A_value_maps_to_volume_and_frequency_by_the_HiLow_range_card_caps_ranges_and_sensitivity(ByVal Location As String, ByVal Value As Double, ByVal Sensitivity As Integer, ByVal Volume As Double, ByVal Frequency As Double)
        GameTests.SaveSoundCards()
        GameTests.SaveVibeID("Road Hum", Location, "None")
        MyGameHiLow._Vibe1Hi = 1
        MyGameHiLow._Vibe1Low = 0
        MyProfileSettings = New ProfileSettings With {._VolumeVibe_01 = 100, ._ProfileVibe_01 = Sensitivity}
        Dim Note As cls_ActiveNote = StartNote("Road Hum", Value)
        Try
            Assert.Equal({Volume, Frequency}, Settled("11111111-1111-1111-1111-111111111111 Sin.wav " & Location))
        Finally
            Note.Stop_Tune()
        End Try
    End Sub

    <Fact>
    Public Sub A_gear_change_bumps_for_the_bump_duration_only()
        GameTests.SaveSoundCards()
        GameTests.SaveVibeID("Gear Shift", "All", "None")
        MyGameHiLow._Vibe1Hi = 6
        MyGameHiLow._Vibe1Low = 0
        MyProfileSettings = New ProfileSettings With {._VolumeVibe_01 = 50, ._ProfileVibe_01 = 100, ._ShiftBumpMS = 100}
        Dim Note As cls_ActiveNote = StartNote("Gear Shift", 3)
        Try
            ' Gear 3 of 6, unaffected by sensitivity: 60, capped to 48, at profile volume 50; then silence.
            Assert.True(Hears(Heard, "Sin.wav All: volume=24\n(.*\n)*.*Sin.wav All: volume=0\n"), Heard.ToString)
        Finally
            Note.Stop_Tune()
        End Try
    End Sub

    <Fact>
    Public Sub Differences_are_held_for_a_while_and_collisions_averaged()
        Dim Road As New GetDif_25msTimer
        Assert.Equal("5", Road.GetDif("0.5"))
        ' A smaller change within 25 ms keeps the larger one, exponent notation counts as zero.
        Assert.Equal("5", Road.GetDif("0.3"))
        Threading.Thread.Sleep(30)
        Assert.Equal("3", Road.GetDif("1.5E-05"))

        Dim Collision As New GetDif_SwaySurge
        Assert.Equal("5", Collision.GetDif("-3"))
        Threading.Thread.Sleep(60)
        Assert.Equal("5", Collision.GetDif("-3"))
    End Sub

End Class
