''' <summary>The file rules the settings jobs rest on: serialisation, profiles and the saved address.</summary>
Public Class RulesTests

    <Fact>
    Public Sub Settings_serialise_by_key_and_unreadable_card_or_ID_settings_give_defaults()
        Dim Labels As New GameLabels With {._Vibe_01 = "Road Detail"}
        ' A GameLabels value written with SerializeString under its key comes back with the same
        ' field when read under that key.
        Assert.Equal("Road Detail", CType(DeSerializeString(SerializeString("GameLabels", Labels), "GameLabels"), GameLabels)._Vibe_01)
        ' Saved ID settings load under their old key too.
        Dim IDs As String = SerializeString("VibeIDs_Settings", New VibIDSettings With {._Location1 = "FL"})
        Assert.Equal("FL", CType(DeSerializeString(IDs, "VibeIDSettings"), VibIDSettings)._Location1)

        ' A key neither function knows gives an empty string when writing and Nothing when
        ' reading, even for text another key can read.
        Assert.Equal("", SerializeString("Unknown", Labels))
        Assert.Null(DeSerializeString(IDs, "Unknown"))
        ' Unreadable sound-card or ID settings come back as objects with default fields, here
        ' Guid.Empty and Nothing, while unreadable Hi/Low limits throw instead.
        Assert.Equal(Guid.Empty, CType(DeSerializeString("not xml", "SoundCard_Settings"), SoundCard_Settings).SoundCard_GUID)
        Assert.Null(CType(DeSerializeString("<!DOCTYPE x><VibIDSettings/>", "VibeIDs_Settings"), VibIDSettings)._Location1)
        Assert.ThrowsAny(Of Exception)(Sub() DeSerializeString("not xml", "GameHiLow"))
    End Sub

    <Fact>
    Public Sub A_game_gets_a_Default_profile_and_a_missing_last_used_profile_falls_back_to_it()
        Dim main As frm_GameVibe = Main_Window()
        Dim LastUsed As String = SavePath_GameVibe & "/GameProfiles/LastUsed/GameA_LastUsedPro.cfg"
        OnUi(Sub()
                 main.cbo_GameNameList.SelectedItem = "Game A"
                 Assert.True(File.Exists(SavePath_GameVibe & "/GameProfiles/Profiles/GameA/GameA_Default.pro"))
                 ' The last-used file names a profile that has no file, so GameProfileChanged
                 ' falls back to Default.
                 File.WriteAllText(LastUsed, "Gone")
                 GameProfileChanged("Game A")
                 Assert.Equal("Default", main.cb_SelectedProfile_ProfileEditor.Text)
                 ' Choosing "-" between games makes the next choice of Game A a real change, so
                 ' its profile loads again.
                 main.cbo_GameNameList.SelectedItem = "-"
                 ' So does a last-used file that is missing while the Default profile exists.
                 File.Delete(LastUsed)
                 main.cbo_GameNameList.SelectedItem = "Game A"
                 Assert.Equal("Default", main.cb_SelectedProfile_ProfileEditor.Text)
                 main.cbo_GameNameList.SelectedItem = "-"
             End Sub)
        ' Only gear shift, flaps and landing gear take no sensitivity.
        Assert.Equal({False, False, True}, {Uses_Profiling("GEAR SHIFT"), Uses_Profiling("Landing Gear"), Uses_Profiling("Flaps Extra")})
    End Sub

    <Fact>
    Public Sub An_unreadable_saved_game_manager_address_is_deleted()
        Dim Saved As String = SavePath_GameVibe & "/GameManager_SavedIp.cfg"
        Main_Window()
        File.WriteAllText(Saved, "300.1.2.3")
        OnUi(Sub() GameVibe.My.MyProject.Forms.frm_IPSettings.LoadManagersIP())
        Assert.False(File.Exists(Saved))
        File.WriteAllText(Saved, "127.0.0.2")
    End Sub

End Class
