' Two handlers drive muting for the form's sample players and game-vibe channels. The stop/go
' button is a master mute: its Tag string records the current state, and each click flips it,
' swaps the speaker image and sets Set_Mute on all 26 players (nine numbered tunes and four corner
' tunes, each on two sound cards). The startup-off timer handles channels still carrying their
' default label: it stops both startup timers, then for each such channel it blanks the label,
' shows its small button as off and records the mute in the profile. It then saves the current
' game's labels.
Imports System
Imports System.Xml.XPath
Imports System.Security.Cryptography
Imports Microsoft.DirectX.DirectSound
Imports System.Threading

Partial Public Class frm_GameVibe
    Inherits System.Windows.Forms.Form

#Region " Form Variables "

    'ACCUDRIVE SAMPLE PLAYERS

    'TILT SAMPLE PLAYERS

#End Region

#Region " Form Events "

    ''' <summary>
    ''' The Tag string is the only record of master mute state. It must already hold a value before
    ''' the first click, because ToString is called on it directly.
    ''' </summary>
    Private Sub btn_StopGo_Click(sender As System.Object, e As System.EventArgs) Handles btn_StopGo.Click

        ' Only the exact text "On" counts as sounding. Any other Tag value is treated as muted, so
        ' a click from that state unmutes.
        If btn_StopGo.Tag.ToString = "On" Then
            btn_StopGo.Tag = "Off"
            btn_StopGo.BackgroundImage = My.Resources.Speaker_Off

            ' Each tune has one player per sound card, and both must be muted so neither card
            ' keeps playing. A player added to the form also needs a line here and in the unmute
            ' branch.
            Tune1_SoundCard1.Set_Mute = True
            Tune1_SoundCard2.Set_Mute = True
            Tune2_SoundCard1.Set_Mute = True
            Tune2_SoundCard2.Set_Mute = True
            Tune3_SoundCard1.Set_Mute = True
            Tune3_SoundCard2.Set_Mute = True
            Tune4_SoundCard1.Set_Mute = True
            Tune4_SoundCard2.Set_Mute = True
            Tune5_SoundCard1.Set_Mute = True
            Tune5_SoundCard2.Set_Mute = True
            Tune6_SoundCard1.Set_Mute = True
            Tune6_SoundCard2.Set_Mute = True
            Tune7_SoundCard1.Set_Mute = True
            Tune7_SoundCard2.Set_Mute = True
            Tune8_SoundCard1.Set_Mute = True
            Tune8_SoundCard2.Set_Mute = True
            Tune9_SoundCard1.Set_Mute = True
            Tune9_SoundCard2.Set_Mute = True

            ' The four corner players follow the same pattern as the numbered tunes.
            TuneFL_SoundCard1.Set_Mute = True
            TuneFL_SoundCard2.Set_Mute = True
            TuneFR_SoundCard1.Set_Mute = True
            TuneFR_SoundCard2.Set_Mute = True
            TuneRL_SoundCard1.Set_Mute = True
            TuneRL_SoundCard2.Set_Mute = True
            TuneRR_SoundCard1.Set_Mute = True
            TuneRR_SoundCard2.Set_Mute = True
        Else
            ' This branch mirrors the mute branch line for line, so both branches must list the
            ' same players.
            btn_StopGo.Tag = "On"
            btn_StopGo.BackgroundImage = My.Resources.Speaker_On

            Tune1_SoundCard1.Set_Mute = False
            Tune1_SoundCard2.Set_Mute = False
            Tune2_SoundCard1.Set_Mute = False
            Tune2_SoundCard2.Set_Mute = False
            Tune3_SoundCard1.Set_Mute = False
            Tune3_SoundCard2.Set_Mute = False
            Tune4_SoundCard1.Set_Mute = False
            Tune4_SoundCard2.Set_Mute = False
            Tune5_SoundCard1.Set_Mute = False
            Tune5_SoundCard2.Set_Mute = False
            Tune6_SoundCard1.Set_Mute = False
            Tune6_SoundCard2.Set_Mute = False
            Tune7_SoundCard1.Set_Mute = False
            Tune7_SoundCard2.Set_Mute = False
            Tune8_SoundCard1.Set_Mute = False
            Tune8_SoundCard2.Set_Mute = False
            Tune9_SoundCard1.Set_Mute = False
            Tune9_SoundCard2.Set_Mute = False

            TuneFL_SoundCard1.Set_Mute = False
            TuneFL_SoundCard2.Set_Mute = False
            TuneFR_SoundCard1.Set_Mute = False
            TuneFR_SoundCard2.Set_Mute = False
            TuneRL_SoundCard1.Set_Mute = False
            TuneRL_SoundCard2.Set_Mute = False
            TuneRR_SoundCard1.Set_Mute = False
            TuneRR_SoundCard2.Set_Mute = False
        End If
    End Sub

    ''' <summary>
    ''' Handles the startup-off timer tick. The work is done only once per timer start, because the
    ''' handler stops its own timer first.
    ''' </summary>
    Private Sub tmr_LookForStartup_Off_Tick(sender As System.Object, e As System.EventArgs) Handles tmr_LookForStartup_Off.Tick
        ' The on timer is stopped as well, so that neither startup timer fires again after this
        ' point.
        tmr_LookForStartup_Off.Stop()
        tmr_LookForStartup_On.Stop()

        ' A label still equal to its default text, for example "GameVibe1", is taken as unnamed.
        ' Its text becomes dashes, so a later tick no longer matches it. Channels the user has
        ' renamed are left unchanged.
        If lbl_GameVibe1.Text = "GameVibe1" Then
            lbl_GameVibe1.Text = "---------"

            btn_GameVive1_OnOff.Tag = "Off"
            btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_01 = True
        End If

        If lbl_GameVibe2.Text = "GameVibe2" Then
            lbl_GameVibe2.Text = "---------"

            btn_GameVive2_OnOff.Tag = "Off"
            btn_GameVive2_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_02 = True
        End If

        If lbl_GameVibe3.Text = "GameVibe3" Then
            lbl_GameVibe3.Text = "---------"

            btn_GameVive3_OnOff.Tag = "Off"
            btn_GameVive3_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_03 = True
        End If

        If lbl_GameVibe4.Text = "GameVibe4" Then
            lbl_GameVibe4.Text = "---------"

            btn_GameVive4_OnOff.Tag = "Off"
            btn_GameVive4_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_04 = True
        End If

        If lbl_GameVibe5.Text = "GameVibe5" Then
            lbl_GameVibe5.Text = "---------"

            btn_GameVive5_OnOff.Tag = "Off"
            btn_GameVive5_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_05 = True
        End If

        If lbl_GameVibe6.Text = "GameVibe6" Then
            lbl_GameVibe6.Text = "---------"

            btn_GameVive6_OnOff.Tag = "Off"
            btn_GameVive6_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_06 = True
        End If

        If lbl_GameVibe7.Text = "GameVibe7" Then
            lbl_GameVibe7.Text = "---------"

            btn_GameVive7_OnOff.Tag = "Off"
            btn_GameVive7_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_07 = True
        End If

        If lbl_GameVibe8.Text = "GameVibe8" Then
            lbl_GameVibe8.Text = "---------"

            btn_GameVive8_OnOff.Tag = "Off"
            btn_GameVive8_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_08 = True
        End If

        If lbl_GameVibe9.Text = "GameVibe9" Then
            lbl_GameVibe9.Text = "---------"

            btn_GameVive9_OnOff.Tag = "Off"
            btn_GameVive9_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_09 = True
        End If

        ' Labels are saved under the game selected in the combo box. This runs on every tick, even
        ' when no label changed.
        SaveGameLabels(cbo_GameNameList.Text) 'Save the Labels after each Edit
    End Sub

#End Region

End Class
