' Keeps per-game vibe profiles as serialized files under SavePath_GameVibe\GameProfiles and moves
' them between disk, the shared MyProfileSettings value and the controls on frm_GameVibe. Each
' game gets a Profiles\<game without spaces> folder of "<game>_<profile>.pro" files and a
' LastUsed\<game>_LastUsedPro.cfg file naming the profile last shown. GameProfileChanged drives a
' game switch in order: it ensures the folders and a Default profile exist, records the outgoing
' game's last profile, refills the profile list, picks a profile, then deserializes it into
' MyProfileSettings and pushes that onto the controls. Edits are written back only through
' SaveProfileCheck, gated by CheckSaveProfile_WereEditsMade, which GameProfileChanged clears at
' its end. Separately, .Prolink files under Linked\ map another profile name to a GameVibe profile
' name.
Imports System.IO

Module Mod_ProfileManagement

    ''' <summary>
    ''' Set elsewhere when a control changes; SaveProfileCheck writes only while this is True and
    ''' clears it after saving.
    ''' </summary>
    Public CheckSaveProfile_WereEditsMade As Boolean = False
    ''' <summary>
    ''' Game list text of the game whose profiles are currently loaded, spaces kept. It stays empty
    ''' until the first GameProfileChanged, so that first call skips recording a last-used profile
    ''' for a previous game.
    ''' </summary>
    Dim OldGameName As String = ""

    Public Sub LoadProfileNames(ByVal GameName As String)

        Dim MyArray() As String
        ' Spaces are stripped from the game name to form the folder, matching the paths
        ' SaveProfile and GameProfileChanged build. Directory.GetFiles throws if the folder is
        ' missing, so it must be created first, as GameProfileChanged does before calling here.
        MyArray = Directory.GetFiles(SavePath_GameVibe & "\GameProfiles\" & "Profiles\" & Replace(GameName, " ", ""), "*.pro")

        frm_GameVibe.cb_SelectedProfile_ProfileEditor.Items.Clear()

        For Each F In MyArray
            ' Turns a path into the display name. For game "My Game", "...\MyGame\MyGame_Race.pro"
            ' becomes "MyGame_Race", then "Race". Replace removes every occurrence of the prefix,
            ' not only the leading one.
            F = System.IO.Path.GetFileNameWithoutExtension(F).Replace(GameName.Replace(" ", "") & "_", "")
            frm_GameVibe.cb_SelectedProfile_ProfileEditor.Items.Add(F)
        Next

    End Sub

    ''' <summary>
    ''' Called before switching away from a profile, so unchanged profiles are not rewritten. The
    ''' flag is cleared only after a save actually runs.
    ''' </summary>
    Public Sub SaveProfileCheck(ByVal GameName As String, ByVal ProfileName As String)
        If CheckSaveProfile_WereEditsMade = True Then
            SaveProfile(GameName, ProfileName)
            CheckSaveProfile_WereEditsMade = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the shared MyProfileSettings, not a passed-in value, so callers must have copied the
    ''' control state into it first. Spaces are stripped from the game name but not from
    ''' ProfileName. This matches what LoadProfileNames lists and LoadProfileToStructure reads.
    ''' </summary>
    Public Sub SaveProfile(ByVal GameName As String, ByVal ProfileName As String)

        Dim FolderPath As String
        Dim PathName As String

        FolderPath = SavePath_GameVibe & "\GameProfiles\" & "Profiles\" & Replace(GameName, " ", "")
        PathName = FolderPath & "\" & Replace(GameName, " ", "") & "_" & ProfileName & ".pro"

        If Not Directory.Exists(FolderPath) Then Directory.CreateDirectory(FolderPath)

        ' Append is False, so an existing profile of the same name is overwritten in full.
        Dim Writer As System.IO.StreamWriter = New System.IO.StreamWriter(PathName, False)
        Writer.WriteLine(SerializeString("ProfileSettings", MyProfileSettings))
        Writer.Close()

    End Sub

    ''' <summary>
    ''' Replaces MyProfileSettings with the profile read from disk. If the file does not exist,
    ''' MyProfileSettings is left holding whatever profile was loaded before.
    ''' </summary>
    Private Sub LoadProfileToStructure(ByVal GameName As String, ByVal ProfileName As String)

        Dim FolderPath As String
        Dim PathName As String
        Dim FileContents As String
        Dim VibeSettings_In As Object

        ' Stripping here makes the later Replace calls no-ops, but the resulting path still
        ' matches SaveProfile's.
        GameName = GameName.Replace(" ", "")

        FolderPath = SavePath_GameVibe & "\GameProfiles\" & "Profiles\" & Replace(GameName, " ", "")
        PathName = FolderPath & "\" & Replace(GameName, " ", "") & "_" & ProfileName & ".pro"

        If File.Exists(PathName) Then
            Dim Sr As StreamReader = New StreamReader(PathName)
            FileContents = Sr.ReadToEnd()
            Sr.Close()
            ' The "ProfileSettings" tag passed here matches the one SerializeString receives in
            ' SaveProfile and GameProfileChanged.
            VibeSettings_In = DeSerializeString(FileContents, "ProfileSettings")
            MyProfileSettings = CType(VibeSettings_In, ProfileSettings)
        End If

    End Sub

    ''' <summary>
    ''' Reads the module-level MyProfileSettings, not MyData, so LoadProfileToStructure must run
    ''' first, as in GameProfileChanged. The writes back into MyProfileSettings inside each branch
    ''' keep the value it already had.
    ''' </summary>
    Public Sub LoadStructureToControls(ByVal MyData As ProfileSettings)
        If MyProfileSettings._MutedVibe_01 = False Then
            ' The Tag text mirrors the mute flag inverted: not muted gives "On" with the
            ' speaker-on image, muted gives "Off".
            frm_GameVibe.btn_GameVive1_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_01 = False
        Else
            frm_GameVibe.btn_GameVive1_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_01 = True
        End If

        If MyProfileSettings._MutedVibe_02 = False Then
            frm_GameVibe.btn_GameVive2_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive2_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_02 = False
        Else
            frm_GameVibe.btn_GameVive2_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive2_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_02 = True
        End If

        If MyProfileSettings._MutedVibe_03 = False Then
            frm_GameVibe.btn_GameVive3_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive3_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_03 = False
        Else
            frm_GameVibe.btn_GameVive3_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive3_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_03 = True
        End If

        If MyProfileSettings._MutedVibe_04 = False Then
            frm_GameVibe.btn_GameVive4_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive4_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_04 = False
        Else
            frm_GameVibe.btn_GameVive4_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive4_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_04 = True
        End If

        If MyProfileSettings._MutedVibe_05 = False Then
            frm_GameVibe.btn_GameVive5_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive5_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_05 = False
        Else
            frm_GameVibe.btn_GameVive5_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive5_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_05 = True
        End If

        If MyProfileSettings._MutedVibe_06 = False Then
            frm_GameVibe.btn_GameVive6_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive6_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_06 = False
        Else
            frm_GameVibe.btn_GameVive6_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive6_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_06 = True
        End If

        If MyProfileSettings._MutedVibe_07 = False Then
            frm_GameVibe.btn_GameVive7_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive7_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_07 = False
        Else
            frm_GameVibe.btn_GameVive7_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive7_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_07 = True
        End If

        If MyProfileSettings._MutedVibe_08 = False Then
            frm_GameVibe.btn_GameVive8_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive8_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_08 = False
        Else
            frm_GameVibe.btn_GameVive8_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive8_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_08 = True
        End If

        If MyProfileSettings._MutedVibe_09 = False Then
            frm_GameVibe.btn_GameVive9_OnOff.Tag = "On"
            frm_GameVibe.btn_GameVive9_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
            MyProfileSettings._MutedVibe_09 = False
        Else
            frm_GameVibe.btn_GameVive9_OnOff.Tag = "Off"
            frm_GameVibe.btn_GameVive9_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_09 = True
        End If

        '--------------------------------------------------------------------------------------------------------------

        frm_GameVibe.sb_Volume_GameVibe1.Value = MyProfileSettings._VolumeVibe_01
        frm_GameVibe.sb_Volume_GameVibe2.Value = MyProfileSettings._VolumeVibe_02
        frm_GameVibe.sb_Volume_GameVibe3.Value = MyProfileSettings._VolumeVibe_03
        frm_GameVibe.sb_Volume_GameVibe4.Value = MyProfileSettings._VolumeVibe_04
        frm_GameVibe.sb_Volume_GameVibe5.Value = MyProfileSettings._VolumeVibe_05
        frm_GameVibe.sb_Volume_GameVibe6.Value = MyProfileSettings._VolumeVibe_06
        frm_GameVibe.sb_Volume_GameVibe7.Value = MyProfileSettings._VolumeVibe_07
        frm_GameVibe.sb_Volume_GameVibe8.Value = MyProfileSettings._VolumeVibe_08
        frm_GameVibe.sb_Volume_GameVibe9.Value = MyProfileSettings._VolumeVibe_09

        '--------------------------------------------------------------------------------------------------------------

        frm_GameVibe.sb_Profile_GameVibe1.Value = MyProfileSettings._ProfileVibe_01
        frm_GameVibe.sb_Profile_GameVibe2.Value = MyProfileSettings._ProfileVibe_02
        frm_GameVibe.sb_Profile_GameVibe3.Value = MyProfileSettings._ProfileVibe_03
        frm_GameVibe.sb_Profile_GameVibe4.Value = MyProfileSettings._ProfileVibe_04
        frm_GameVibe.sb_Profile_GameVibe5.Value = MyProfileSettings._ProfileVibe_05
        frm_GameVibe.sb_Profile_GameVibe6.Value = MyProfileSettings._ProfileVibe_06
        frm_GameVibe.sb_Profile_GameVibe7.Value = MyProfileSettings._ProfileVibe_07
        frm_GameVibe.sb_Profile_GameVibe8.Value = MyProfileSettings._ProfileVibe_08
        frm_GameVibe.sb_Profile_GameVibe9.Value = MyProfileSettings._ProfileVibe_09

        '--------------------------------------------------------------------------------------------------------------

        If MyProfileSettings._Collision_LR = False Then
            ' A False collision flag shows the Dir_Off image and True shows Dir_On; only the image
            ' records the state on these controls.
            frm_GameVibe.pic_button_LR.Image = My.Resources.Dir_Off
        Else
            frm_GameVibe.pic_button_LR.Image = My.Resources.Dir_On
        End If

        If MyProfileSettings._Collision_FB = False Then
            frm_GameVibe.pic_button_FB.Image = My.Resources.Dir_Off
        Else
            frm_GameVibe.pic_button_FB.Image = My.Resources.Dir_On
        End If

        frm_GameVibe.sb_BumpDuration.Value = MyProfileSettings._ShiftBumpMS

    End Sub

    ''' <summary>
    ''' Runs on a game switch and leaves the editor showing that game's remembered profile, or
    ''' Default, with the edits flag cleared. Steps run in order: ensure folders and Default exist,
    ''' save the outgoing game's choice, refill the list, then select and load.
    ''' </summary>
    Public Sub GameProfileChanged(ByVal GameName As String)

        GameName = Replace(GameName, " ", "")
        Dim F_Path As String
        Dim F_Path_LastPro As String
        Dim ProfileFile As String
        F_Path = SavePath_GameVibe & "\GameProfiles\Profiles\" & GameName 'BUILD DIR PATH TO SAVE PROFILES
        F_Path_LastPro = SavePath_GameVibe & "\GameProfiles\LastUsed\" 'BUILD DIR PATH TO SAVE Last Used Profile

        If Not Directory.Exists(F_Path) Then Directory.CreateDirectory(F_Path) 'IF NO FOLDER THEN MAKE IT
        If Not Directory.Exists(F_Path_LastPro) Then Directory.CreateDirectory(F_Path_LastPro) 'IF NO FOLDER THEN MAKE IT

        ' Every game gets a Default profile file. The fallback at the end of this method selects
        ' Default and relies on this file existing.
        ProfileFile = F_Path & "\" & GameName & "_Default.pro" 'SET PROFILE FILE FOR REST OF PROCESS

        ' Only the first visit to a game, or a deleted Default file, reaches here. An existing
        ' Default is never overwritten with these values.
        If Not File.Exists(ProfileFile) Then 'IF PROFILST DONT EXIST MAKE IT WITH DEFAULT SETTINGS

            Dim DefGameVibeSettings As ProfileSettings

            DefGameVibeSettings._MutedVibe_01 = False
            DefGameVibeSettings._MutedVibe_02 = False
            DefGameVibeSettings._MutedVibe_03 = False
            DefGameVibeSettings._MutedVibe_04 = False
            DefGameVibeSettings._MutedVibe_05 = False
            DefGameVibeSettings._MutedVibe_06 = False
            DefGameVibeSettings._MutedVibe_07 = False
            DefGameVibeSettings._MutedVibe_08 = False
            DefGameVibeSettings._MutedVibe_09 = False

            ' New profiles start with every volume at 100, every profile value at 0, nothing
            ' muted, both collision directions off, and a 100 shift bump.
            DefGameVibeSettings._VolumeVibe_01 = 100
            DefGameVibeSettings._VolumeVibe_02 = 100
            DefGameVibeSettings._VolumeVibe_03 = 100
            DefGameVibeSettings._VolumeVibe_04 = 100
            DefGameVibeSettings._VolumeVibe_05 = 100
            DefGameVibeSettings._VolumeVibe_06 = 100
            DefGameVibeSettings._VolumeVibe_07 = 100
            DefGameVibeSettings._VolumeVibe_08 = 100
            DefGameVibeSettings._VolumeVibe_09 = 100

            DefGameVibeSettings._ProfileVibe_01 = 0
            DefGameVibeSettings._ProfileVibe_02 = 0
            DefGameVibeSettings._ProfileVibe_03 = 0
            DefGameVibeSettings._ProfileVibe_04 = 0
            DefGameVibeSettings._ProfileVibe_05 = 0
            DefGameVibeSettings._ProfileVibe_06 = 0
            DefGameVibeSettings._ProfileVibe_07 = 0
            DefGameVibeSettings._ProfileVibe_08 = 0
            DefGameVibeSettings._ProfileVibe_09 = 0

            DefGameVibeSettings._Collision_FB = False
            DefGameVibeSettings._Collision_LR = False

            DefGameVibeSettings._ShiftBumpMS = 100

            Dim Writer As StreamWriter = New StreamWriter(ProfileFile)
            Writer.WriteLine(SerializeString("ProfileSettings", DefGameVibeSettings))
            Writer.Close()

            ' ProfileFile is reused here for the last-used file and is set back to it at the read
            ' below.
            ProfileFile = F_Path_LastPro & GameName & "_LastUsedPro.cfg" 'SET PATH TO LAST PRO FILE
            Dim LastPro As StreamWriter = New StreamWriter(ProfileFile)
            LastPro.WriteLine("Default")
            LastPro.Close()

        End If

        ' Saves the combo box text under the previous game's name, before LoadProfileNames
        ' replaces the list with the new game's profiles. A "-" in the combo box skips the write.
        If OldGameName <> "" And frm_GameVibe.cb_SelectedProfile_ProfileEditor.Text <> "-" Then 'TO AVOID INITALIZE CRASH
            ProfileFile = F_Path_LastPro & Replace(OldGameName, " ", "") & "_LastUsedPro.cfg" 'SET PATH TO LAST PRO FILE
            Dim SaveNewCbsp As StreamWriter = New StreamWriter(ProfileFile)
            SaveNewCbsp.WriteLine(frm_GameVibe.cb_SelectedProfile_ProfileEditor.Text)
            SaveNewCbsp.Close()
        End If

        ' Uses the game list text, not the GameName parameter, so the list shown is for whatever
        ' game the combo box currently names.
        LoadProfileNames(frm_GameVibe.cbo_GameNameList.Text.ToString())

        ProfileFile = F_Path_LastPro & GameName & "_LastUsedPro.cfg" 'SET PATH TO LAST PRO FILE
        ' The last-used file is written only together with the Default profile above, so it can be
        ' missing for a game whose Default already existed.
        Dim ProName As String = ""
        If File.Exists(ProfileFile) Then
            Dim ReadLastPro As StreamReader = New StreamReader(ProfileFile)
            ProName = ReadLastPro.ReadLine()
            ReadLastPro.Close()
        End If

        Dim HasPro As Boolean = False
        ' Confirms the remembered profile still has a file, by matching it against the names just
        ' listed from disk.
        For I = 0 To frm_GameVibe.cb_SelectedProfile_ProfileEditor.Items.Count - 1
            If ProName = frm_GameVibe.cb_SelectedProfile_ProfileEditor.Items(I).ToString Then
                HasPro = True
                Exit For
            End If
        Next

        ' ReadLine gives Nothing for an empty file, and VB treats Nothing as equal to "". So an
        ' empty or missing file, a blank line, or a profile no longer on disk all fall back to Default.
        If HasPro = True And ProName <> "" Then
            frm_GameVibe.cb_SelectedProfile_ProfileEditor.SelectedItem = ProName
        Else
            frm_GameVibe.cb_SelectedProfile_ProfileEditor.SelectedItem = "Default"
        End If

        ' Recorded only now, after the outgoing game's choice was saved above. The next call will
        ' then save this game's selection.
        OldGameName = frm_GameVibe.cbo_GameNameList.Text

        ' The profile is read from disk and applied to the controls in that order.
        ' LoadStructureToControls takes its values from MyProfileSettings, which
        ' LoadProfileToStructure has just filled.
        LoadProfileToStructure(frm_GameVibe.cbo_GameNameList.SelectedItem.ToString(), frm_GameVibe.cb_SelectedProfile_ProfileEditor.SelectedItem.ToString())
        LoadStructureToControls(MyProfileSettings)

        ' Default can be copied but not renamed or deleted, which keeps the file the fallback
        ' above depends on.
        If frm_GameVibe.cb_SelectedProfile_ProfileEditor.Text = "Default" Then
            frm_GameVibe.btn_Copy_ProfileEditor.Enabled = True
            frm_GameVibe.btn_Rename_ProfileEditor.Enabled = False
            frm_GameVibe.btn_Delete_ProfileEditor.Enabled = False
        Else
            frm_GameVibe.btn_Copy_ProfileEditor.Enabled = True
            frm_GameVibe.btn_Rename_ProfileEditor.Enabled = True
            frm_GameVibe.btn_Delete_ProfileEditor.Enabled = True

        End If

        ' Cleared last, so loading a profile never counts as an edit, and SaveProfileCheck will
        ' not write it back until a later change sets the flag again.
        CheckSaveProfile_WereEditsMade = False

    End Sub

    ''' <summary>
    ''' Records which GameVibe profile goes with GM_Profile for this game, one file per GM_Profile
    ''' holding just the name. Saving again overwrites it. Spaces are stripped from the game name
    ''' only, not from GM_Profile.
    ''' </summary>
    Public Sub SaveGM_Link(ByVal GameName As String, ByVal GM_Profile As String, ByVal GV_ProfileName As String)

        Dim FolderPath As String
        Dim PathName As String

        FolderPath = SavePath_GameVibe & "\GameProfiles\" & "Linked\" & Replace(GameName, " ", "")
        PathName = FolderPath & "\" & GM_Profile & ".Prolink"

        If Not Directory.Exists(FolderPath) Then Directory.CreateDirectory(FolderPath)

        Dim Writer As System.IO.StreamWriter = New System.IO.StreamWriter(PathName)
        Writer.WriteLine(GV_ProfileName)
        Writer.Close()

    End Sub

    ''' <summary>
    ''' Returns "Default" when no link file exists. An empty link file makes ReadLine give Nothing,
    ''' so Nothing is returned instead of Default.
    ''' </summary>
    Public Function GetGM_Link(ByVal GameName As String, ByVal GM_Profile As String) As String

        Dim GetGV_Profile As String = "Default"


        Dim FolderPath As String
        Dim PathName As String

        FolderPath = SavePath_GameVibe & "\GameProfiles\" & "Linked\" & Replace(GameName, " ", "")
        PathName = FolderPath & "\" & GM_Profile & ".Prolink"

        ' Reading a link also creates the game's Linked folder if it is absent.
        If Not Directory.Exists(FolderPath) Then Directory.CreateDirectory(FolderPath)

        If File.Exists(PathName) Then
            Dim Sr As StreamReader = New StreamReader(PathName)
            GetGV_Profile = Sr.ReadLine()
            Sr.Close()
        End If

        Return GetGV_Profile

    End Function

    ''' <summary>
    ''' Matching is case-insensitive, so "Landing Gear" lowers to "landing gear" and returns False.
    ''' Only the three listed ids return False; any other id returns True. A Nothing id throws on
    ''' ToLower.
    ''' </summary>
    Public Function Uses_Profiling(ByVal VibeID As String) As Boolean

        Select Case VibeID.ToLower
            Case "gear shift"
                Return False
            Case "flaps"
                Return False
            Case "landing gear"
                Return False
            Case Else
                Return True
        End Select

    End Function

End Module
