' Keeps nine numbered channels' settings in step between the form's controls and the shared
' MyProfileSettings structure. Choosing a game does one of two things: the "-" placeholder resets
' the structure to defaults, and any other entry loads that game's labels and profile, then mutes
' each channel whose label is still "---------" or its default "GameVibeN" text. The volume
' sliders, profile sliders and mute buttons read the same labels to decide whether to accept a
' change. An accepted change writes the matching _VolumeVibe_0N, _ProfileVibe_0N or _MutedVibe_0N
' field and sets CheckSaveProfile_WereEditsMade. Volume and profile values are also passed on with
' their channel number. A committed game choice is copied by index to frm_HiLow, and the IP
' settings button opens frm_IPSettings while this form is disabled.
Partial Public Class frm_GameVibe
    Inherits System.Windows.Forms.Form

#Region "Form Events"
    ''' <summary>
    ''' Runs on every index change, including changes made from code. SelectedItem.ToString assumes
    ''' an item is selected, so a SelectedIndex of -1 would throw here. "-" means no game: the
    ''' profile list shrinks to a single "-" and the settings structure is rebuilt from defaults.
    ''' Any other entry loads the labels, then the game's profile, and then forces mute on channels
    ''' that have no real label.
    ''' </summary>
    Private Sub cbo_GameNameList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_GameNameList.SelectedIndexChanged
        'load Profiles based on Game Selected
        If cbo_GameNameList.SelectedItem.ToString = "-" Then
            ' After the clear, the profile list holds only the "-" entry, so there is nothing to
            ' copy, rename or delete, and the three buttons are disabled to match.
            cb_SelectedProfile_ProfileEditor.Items.Clear()
            cb_SelectedProfile_ProfileEditor.Items.Add("-")
            cb_SelectedProfile_ProfileEditor.SelectedItem = "-"
            btn_Copy_ProfileEditor.Enabled = False
            btn_Rename_ProfileEditor.Enabled = False
            btn_Delete_ProfileEditor.Enabled = False

            ' StopOutput runs before the defaults are written, so when GameStarted is True it is
            ' called while MyProfileSettings still holds the previous values.
            If GameStarted = True Then
                Call StopOutput()
            End If

            ' Labels are loaded for "-" too, because the slider and mute handlers below judge each
            ' channel only by its label text.
            LoadGameLabels(cbo_GameNameList.Text)
            ' Each of the nine channels is unmuted and its volume and profile set to 0, so channel
            ' 4, for example, ends with muted False, volume 0 and profile 0. All fields are
            ' written before the structure is pushed to the controls.
            MyProfileSettings._MutedVibe_01 = False
            MyProfileSettings._MutedVibe_02 = False
            MyProfileSettings._MutedVibe_03 = False
            MyProfileSettings._MutedVibe_04 = False
            MyProfileSettings._MutedVibe_05 = False
            MyProfileSettings._MutedVibe_06 = False
            MyProfileSettings._MutedVibe_07 = False
            MyProfileSettings._MutedVibe_08 = False
            MyProfileSettings._MutedVibe_09 = False
            MyProfileSettings._VolumeVibe_01 = 0
            MyProfileSettings._VolumeVibe_02 = 0
            MyProfileSettings._VolumeVibe_03 = 0
            MyProfileSettings._VolumeVibe_04 = 0
            MyProfileSettings._VolumeVibe_05 = 0
            MyProfileSettings._VolumeVibe_06 = 0
            MyProfileSettings._VolumeVibe_07 = 0
            MyProfileSettings._VolumeVibe_08 = 0
            MyProfileSettings._VolumeVibe_09 = 0
            MyProfileSettings._ProfileVibe_01 = 0
            MyProfileSettings._ProfileVibe_02 = 0
            MyProfileSettings._ProfileVibe_03 = 0
            MyProfileSettings._ProfileVibe_04 = 0
            MyProfileSettings._ProfileVibe_05 = 0
            MyProfileSettings._ProfileVibe_06 = 0
            MyProfileSettings._ProfileVibe_07 = 0
            MyProfileSettings._ProfileVibe_08 = 0
            MyProfileSettings._ProfileVibe_09 = 0
            ' Both collision flags go to False. _ShiftBumpMS is the one field reset to a non-zero
            ' default, 100.
            MyProfileSettings._Collision_FB = False
            MyProfileSettings._Collision_LR = False
            MyProfileSettings._ShiftBumpMS = 100
            ' If this sets slider values, their ValueChanged handlers see the label text loaded
            ' above when deciding whether to keep the values or snap them to 0.
            LoadStructureToControls(MyProfileSettings)
        Else

            ' The order matters. Labels must be loaded before the checks below read lbl_GameVibe1
            ' through lbl_GameVibe9. GameProfileChanged runs before those checks, so the forced
            ' mutes below take effect after whatever it sets.
            Call LoadGameLabels(cbo_GameNameList.Text)
            GameProfileChanged(cbo_GameNameList.SelectedItem.ToString)

            ' A label of "---------" or the default "GameVibe1" marks channel 1 as unused for this
            ' game. It is shown as off and marked muted whatever the loaded profile said. This
            ' does not set CheckSaveProfile_WereEditsMade, so the forced mute is not counted as an
            ' edit.
            If Me.lbl_GameVibe1.Text = "---------" Or Me.lbl_GameVibe1.Text = "GameVibe1" Then
                Me.btn_GameVive1_OnOff.Tag = "Off"
                Me.btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_01 = True
            End If
            ' The same test is repeated for channels 2 to 9. Channels with real labels keep the
            ' state GameProfileChanged left them in.
            If Me.lbl_GameVibe2.Text = "---------" Or Me.lbl_GameVibe2.Text = "GameVibe2" Then
                Me.btn_GameVive2_OnOff.Tag = "Off"
                Me.btn_GameVive2_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_02 = True
            End If
            If Me.lbl_GameVibe3.Text = "---------" Or Me.lbl_GameVibe3.Text = "GameVibe3" Then
                Me.btn_GameVive3_OnOff.Tag = "Off"
                Me.btn_GameVive3_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_03 = True
            End If
            If Me.lbl_GameVibe4.Text = "---------" Or Me.lbl_GameVibe4.Text = "GameVibe4" Then
                Me.btn_GameVive4_OnOff.Tag = "Off"
                Me.btn_GameVive4_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_04 = True
            End If
            If Me.lbl_GameVibe5.Text = "---------" Or Me.lbl_GameVibe5.Text = "GameVibe5" Then
                Me.btn_GameVive5_OnOff.Tag = "Off"
                Me.btn_GameVive5_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_05 = True
            End If
            If Me.lbl_GameVibe6.Text = "---------" Or Me.lbl_GameVibe6.Text = "GameVibe6" Then
                Me.btn_GameVive6_OnOff.Tag = "Off"
                Me.btn_GameVive6_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_06 = True
            End If
            If Me.lbl_GameVibe7.Text = "---------" Or Me.lbl_GameVibe7.Text = "GameVibe7" Then
                Me.btn_GameVive7_OnOff.Tag = "Off"
                Me.btn_GameVive7_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_07 = True
            End If
            If Me.lbl_GameVibe8.Text = "---------" Or Me.lbl_GameVibe8.Text = "GameVibe8" Then
                Me.btn_GameVive8_OnOff.Tag = "Off"
                Me.btn_GameVive8_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_08 = True
            End If
            If Me.lbl_GameVibe9.Text = "---------" Or Me.lbl_GameVibe9.Text = "GameVibe9" Then
                Me.btn_GameVive9_OnOff.Tag = "Off"
                Me.btn_GameVive9_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_09 = True
            End If

        End If

    End Sub 'cbo_GameNameList_SelectedIndexChanged()

    ''' <summary>
    ''' SelectionChangeCommitted is raised by a user's pick, not by code setting SelectedIndex, so
    ''' only user choices are mirrored into frm_HiLow. The match is by position, so both lists need
    ''' the games in the same order. The inequality check skips a redundant assignment that would
    ''' otherwise raise that list's own change events.
    ''' </summary>
    Private Sub cbo_GameNameList_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_GameNameList.SelectionChangeCommitted

        If frm_HiLow.cbo_GameSelected.SelectedIndex <> cbo_GameNameList.SelectedIndex Then
            frm_HiLow.cbo_GameSelected.SelectedIndex = cbo_GameNameList.SelectedIndex
        End If

    End Sub 'cbo_GameNameList_SelectionChangeCommitted()

    ''' <summary>
    ''' Focus moves to btn_Focus first, and then this form is disabled. frm_IPSettings opens
    ''' modelessly with Show, so this handler returns at once, and nothing here re-enables the form.
    ''' </summary>
    Private Sub btn_IpSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_IpSettings.Click

        btn_Focus.Focus()
        Me.Enabled = False
        frm_IPSettings.Show()
        ' Setting TopMost to True and then back to False brings the settings window in front
        ' without leaving it pinned on top.
        frm_IPSettings.TopMost = True
        frm_IPSettings.TopMost = False

    End Sub 'btn_IpSettings_Click()

    ''' <summary>
    ''' Channel 1's volume is kept only when its label names a real channel. For example, with a
    ''' real label and the slider moved to 45, the text box shows "45", _VolumeVibe_01 becomes 45,
    ''' SetSameSliders_Volume receives 45 and 1, and the edits flag is set.
    ''' </summary>
    Private Sub sb_Volume_GameVibe1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe1.ValueChanged

        If Not Me.lbl_GameVibe1.Text = "---------" And Not Me.lbl_GameVibe1.Text = "GameVibe1" Then
            Me.txt_Volume_GameVibe1.Text = sb_Volume_GameVibe1.Value.ToString
            MyProfileSettings._VolumeVibe_01 = Me.sb_Volume_GameVibe1.Value
            ' The second argument is the channel number and must match this slider's channel, 1
            ' here, so the value reaches the right channel.
            SetSameSliders_Volume(Me.sb_Volume_GameVibe1.Value, 1)
            CheckSaveProfile_WereEditsMade = True
        Else
            ' Snapping back to 0 keeps unused channels at zero. If this assignment raises
            ' ValueChanged again, the nested call takes this same branch with the value already 0,
            ' so the chain ends there.
            Me.sb_Volume_GameVibe1.Value = 0
            Me.txt_Volume_GameVibe1.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe1_ValueChanged()

    ''' <summary>
    ''' Same rule as channel 1, writing _VolumeVibe_02 and passing channel 2.
    ''' </summary>
    Private Sub sb_Volume_GameVibe2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe2.ValueChanged

        If Not Me.lbl_GameVibe2.Text = "---------" And Not Me.lbl_GameVibe2.Text = "GameVibe2" Then
            Me.txt_Volume_GameVibe2.Text = sb_Volume_GameVibe2.Value.ToString
            MyProfileSettings._VolumeVibe_02 = Me.sb_Volume_GameVibe2.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe2.Value, 2)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe2.Value = 0
            Me.txt_Volume_GameVibe2.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe2_ValueChanged()

    ''' <summary>
    ''' Same rule for channel 3: only a real label on lbl_GameVibe3 lets the value through to
    ''' _VolumeVibe_03.
    ''' </summary>
    Private Sub sb_Volume_GameVibe3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe3.ValueChanged

        If Not Me.lbl_GameVibe3.Text = "---------" And Not Me.lbl_GameVibe3.Text = "GameVibe3" Then
            Me.txt_Volume_GameVibe3.Text = sb_Volume_GameVibe3.Value.ToString
            MyProfileSettings._VolumeVibe_03 = Me.sb_Volume_GameVibe3.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe3.Value, 3)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe3.Value = 0
            Me.txt_Volume_GameVibe3.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe3_ValueChanged()

    ''' <summary>
    ''' Channel 4 follows the same pattern, with 4 passed to SetSameSliders_Volume.
    ''' </summary>
    Private Sub sb_Volume_GameVibe4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe4.ValueChanged

        If Not Me.lbl_GameVibe4.Text = "---------" And Not Me.lbl_GameVibe4.Text = "GameVibe4" Then
            Me.txt_Volume_GameVibe4.Text = sb_Volume_GameVibe4.Value.ToString
            MyProfileSettings._VolumeVibe_04 = Me.sb_Volume_GameVibe4.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe4.Value, 4)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe4.Value = 0
            Me.txt_Volume_GameVibe4.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe4_ValueChanged()

    ''' <summary>
    ''' Channel 5 follows the same pattern, writing _VolumeVibe_05 and passing 5.
    ''' </summary>
    Private Sub sb_Volume_GameVibe5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe5.ValueChanged

        If Not Me.lbl_GameVibe5.Text = "---------" And Not Me.lbl_GameVibe5.Text = "GameVibe5" Then
            Me.txt_Volume_GameVibe5.Text = sb_Volume_GameVibe5.Value.ToString
            MyProfileSettings._VolumeVibe_05 = Me.sb_Volume_GameVibe5.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe5.Value, 5)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe5.Value = 0
            Me.txt_Volume_GameVibe5.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe5_ValueChanged()

    ''' <summary>
    ''' Channel 6 follows the same pattern, writing _VolumeVibe_06 and passing 6.
    ''' </summary>
    Private Sub sb_Volume_GameVibe6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe6.ValueChanged

        If Not Me.lbl_GameVibe6.Text = "---------" And Not Me.lbl_GameVibe6.Text = "GameVibe6" Then
            Me.txt_Volume_GameVibe6.Text = sb_Volume_GameVibe6.Value.ToString
            MyProfileSettings._VolumeVibe_06 = Me.sb_Volume_GameVibe6.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe6.Value, 6)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe6.Value = 0
            Me.txt_Volume_GameVibe6.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe6_ValueChanged()

    ''' <summary>
    ''' Channel 7 follows the same pattern, writing _VolumeVibe_07 and passing 7.
    ''' </summary>
    Private Sub sb_Volume_GameVibe7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe7.ValueChanged

        If Not Me.lbl_GameVibe7.Text = "---------" And Not Me.lbl_GameVibe7.Text = "GameVibe7" Then
            Me.txt_Volume_GameVibe7.Text = sb_Volume_GameVibe7.Value.ToString
            MyProfileSettings._VolumeVibe_07 = Me.sb_Volume_GameVibe7.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe7.Value, 7)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe7.Value = 0
            Me.txt_Volume_GameVibe7.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe7_ValueChanged()

    ''' <summary>
    ''' Channel 8 follows the same pattern, writing _VolumeVibe_08 and passing 8.
    ''' </summary>
    Private Sub sb_Volume_GameVibe8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe8.ValueChanged

        If Not Me.lbl_GameVibe8.Text = "---------" And Not Me.lbl_GameVibe8.Text = "GameVibe8" Then
            Me.txt_Volume_GameVibe8.Text = sb_Volume_GameVibe8.Value.ToString
            MyProfileSettings._VolumeVibe_08 = Me.sb_Volume_GameVibe8.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe8.Value, 8)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe8.Value = 0
            Me.txt_Volume_GameVibe8.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe8_ValueChanged()

    ''' <summary>
    ''' Channel 9 follows the same pattern, writing _VolumeVibe_09 and passing 9.
    ''' </summary>
    Private Sub sb_Volume_GameVibe9_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Volume_GameVibe9.ValueChanged

        If Not Me.lbl_GameVibe9.Text = "---------" And Not Me.lbl_GameVibe9.Text = "GameVibe9" Then
            Me.txt_Volume_GameVibe9.Text = sb_Volume_GameVibe9.Value.ToString
            MyProfileSettings._VolumeVibe_09 = Me.sb_Volume_GameVibe9.Value
            SetSameSliders_Volume(Me.sb_Volume_GameVibe9.Value, 9)
            CheckSaveProfile_WereEditsMade = True
        Else
            Me.sb_Volume_GameVibe9.Value = 0
            Me.txt_Volume_GameVibe9.Text = "0"
        End If

    End Sub 'sb_Volume_GameVibe9_ValueChanged()

    ''' <summary>
    ''' Toggles channel 1's mute only when a game other than "-" is chosen and the channel has a
    ''' real label. Otherwise the click does nothing and no edit is recorded.
    ''' </summary>
    Private Sub btn_GameVive1_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive1_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe1.Text = "---------" And Not Me.lbl_GameVibe1.Text = "GameVibe1" Then
            ' Tag holds the button state and must not be Nothing, because Tag.ToString is called.
            ' Only "On" switches the channel to off. Any other value, "Off" included, switches it
            ' to on. _MutedVibe_01 is True exactly when Tag is "Off".
            If Me.btn_GameVive1_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive1_OnOff.Tag = "Off"
                Me.btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_01 = True
            Else
                Me.btn_GameVive1_OnOff.Tag = "On"
                Me.btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_01 = False
            End If
            ' The edits flag is set after either direction of the toggle.
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive1_OnOff_Click()

    ''' <summary>
    ''' Channel 2 uses the same guard and toggle, driving _MutedVibe_02.
    ''' </summary>
    Private Sub btn_GameVive2_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive2_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe2.Text = "---------" And Not Me.lbl_GameVibe2.Text = "GameVibe2" Then
            If Me.btn_GameVive2_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive2_OnOff.Tag = "Off"
                Me.btn_GameVive2_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_02 = True
            Else
                Me.btn_GameVive2_OnOff.Tag = "On"
                Me.btn_GameVive2_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_02 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive2_OnOff_Click()

    ''' <summary>
    ''' Channel 3 uses the same guard and toggle, driving _MutedVibe_03 from btn_GameVive3_OnOff's
    ''' Tag.
    ''' </summary>
    Private Sub btn_GameVive3_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive3_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe3.Text = "---------" And Not Me.lbl_GameVibe3.Text = "GameVibe3" Then
            If Me.btn_GameVive3_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive3_OnOff.Tag = "Off"
                Me.btn_GameVive3_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_03 = True
            Else
                Me.btn_GameVive3_OnOff.Tag = "On"
                Me.btn_GameVive3_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_03 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive3_OnOff_Click()

    ''' <summary>
    ''' Channel 4 uses the same guard and toggle, driving _MutedVibe_04.
    ''' </summary>
    Private Sub btn_GameVive4_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive4_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe4.Text = "---------" And Not Me.lbl_GameVibe4.Text = "GameVibe4" Then
            If Me.btn_GameVive4_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive4_OnOff.Tag = "Off"
                Me.btn_GameVive4_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_04 = True
            Else
                Me.btn_GameVive4_OnOff.Tag = "On"
                Me.btn_GameVive4_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_04 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive4_OnOff_Click()

    ''' <summary>
    ''' Channel 5 uses the same guard and toggle, driving _MutedVibe_05.
    ''' </summary>
    Private Sub btn_GameVive5_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive5_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe5.Text = "---------" And Not Me.lbl_GameVibe5.Text = "GameVibe5" Then
            If Me.btn_GameVive5_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive5_OnOff.Tag = "Off"
                Me.btn_GameVive5_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_05 = True
            Else
                Me.btn_GameVive5_OnOff.Tag = "On"
                Me.btn_GameVive5_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_05 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive5_OnOff_Click()

    ''' <summary>
    ''' Channel 6 uses the same guard and toggle, driving _MutedVibe_06.
    ''' </summary>
    Private Sub btn_GameVive6_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive6_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe6.Text = "---------" And Not Me.lbl_GameVibe6.Text = "GameVibe6" Then
            If Me.btn_GameVive6_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive6_OnOff.Tag = "Off"
                Me.btn_GameVive6_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_06 = True
            Else
                Me.btn_GameVive6_OnOff.Tag = "On"
                Me.btn_GameVive6_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_06 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive6_OnOff_Click()

    ''' <summary>
    ''' Channel 7 uses the same guard and toggle, driving _MutedVibe_07.
    ''' </summary>
    Private Sub btn_GameVive7_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive7_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe7.Text = "---------" And Not Me.lbl_GameVibe7.Text = "GameVibe7" Then
            If Me.btn_GameVive7_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive7_OnOff.Tag = "Off"
                Me.btn_GameVive7_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_07 = True
            Else
                Me.btn_GameVive7_OnOff.Tag = "On"
                Me.btn_GameVive7_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_07 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive7_OnOff_Click()

    ''' <summary>
    ''' Channel 8 uses the same guard and toggle, driving _MutedVibe_08.
    ''' </summary>
    Private Sub btn_GameVive8_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive8_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe8.Text = "---------" And Not Me.lbl_GameVibe8.Text = "GameVibe8" Then
            If Me.btn_GameVive8_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive8_OnOff.Tag = "Off"
                Me.btn_GameVive8_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_08 = True
            Else
                Me.btn_GameVive8_OnOff.Tag = "On"
                Me.btn_GameVive8_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_08 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive8_OnOff_Click()

    ''' <summary>
    ''' Channel 9 uses the same guard and toggle, driving _MutedVibe_09.
    ''' </summary>
    Private Sub btn_GameVive9_OnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_GameVive9_OnOff.Click

        If Not Me.cbo_GameNameList.Text = "-" And Not Me.lbl_GameVibe9.Text = "---------" And Not Me.lbl_GameVibe9.Text = "GameVibe9" Then
            If Me.btn_GameVive9_OnOff.Tag.ToString = "On" Then
                Me.btn_GameVive9_OnOff.Tag = "Off"
                Me.btn_GameVive9_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
                MyProfileSettings._MutedVibe_09 = True
            Else
                Me.btn_GameVive9_OnOff.Tag = "On"
                Me.btn_GameVive9_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_09 = False
            End If
            CheckSaveProfile_WereEditsMade = True
        End If

    End Sub 'btn_GameVive9_OnOff_Click()

#End Region

#Region "Form Control Changes"

    ''' <summary>
    ''' Profile sliders add a third condition: Uses_Profiling must return True for the label text.
    ''' The conditions are joined with And rather than AndAlso, so Uses_Profiling is called even
    ''' when the label is "---------" or "GameVibe1".
    ''' </summary>
    Private Sub sb_Profile_GameVibe1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe1.ValueChanged

        If Not Me.lbl_GameVibe1.Text = "---------" And Not Me.lbl_GameVibe1.Text = "GameVibe1" And Uses_Profiling(Me.lbl_GameVibe1.Text) Then
            Me.txt_Profile_GameVibe1.Text = sb_Profile_GameVibe1.Value.ToString
            MyProfileSettings._ProfileVibe_01 = Me.sb_Profile_GameVibe1.Value
            ' The value and channel 1 go to SetSameSliders_Profile, just as the volume sliders
            ' pass theirs to SetSameSliders_Volume.
            SetSameSliders_Profile(Me.sb_Profile_GameVibe1.Value, 1)
            CheckSaveProfile_WereEditsMade = True
        Else
            ' A rejected value snaps back to 0 as with the volume sliders. This includes a real
            ' label for which Uses_Profiling returns False.
            Me.sb_Profile_GameVibe1.Value = 0
            Me.txt_Profile_GameVibe1.Text = "0"
        End If

    End Sub 'sb_Profile_GameVibe1_ValueChanged()

    ''' <summary>
    ''' Channel 2's profile slider uses the same three-part test, writing _ProfileVibe_02 and
    ''' passing 2. Only channels 1 and 2 have profile handlers in this class part.
    ''' </summary>
    Private Sub sb_Profile_GameVibe2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe2.ValueChanged

        If Not Me.lbl_GameVibe2.Text = "---------" And Not Me.lbl_GameVibe2.Text = "GameVibe2" And Uses_Profiling(Me.lbl_GameVibe2.Text) Then
            Me.txt_Profile_GameVibe2.Text = sb_Profile_GameVibe2.Value.ToString
            MyProfileSettings._ProfileVibe_02 = Me.sb_Profile_GameVibe2.Value
            SetSameSliders_Profile(Me.sb_Profile_GameVibe2.Value, 2)
            CheckSaveProfile_WereEditsMade = True
        Else
            ' Unused or non-profiling channel 2 is held at 0, and a repeated ValueChanged with the
            ' value already 0 takes this branch again without further change.
            Me.sb_Profile_GameVibe2.Value = 0
            Me.txt_Profile_GameVibe2.Text = "0"
        End If

    End Sub 'sb_Profile_GameVibe2_ValueChanged()

#End Region

End Class 'frm_GameVibe
