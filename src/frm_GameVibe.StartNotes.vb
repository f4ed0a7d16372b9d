' Polls nine vibe slots in the shared combined data on a timer. When a slot's label differs from
' the label last seen, the handler sends the new label to tune objects on whichever sound cards
' were enabled at startup and starts them. CombinedCopy keeps one label per slot, so each change
' is acted on once; the handler writes the new label into it before doing anything else. A
' "Chassis" label on a card flagged "3D" drives the four corner tunes, and any other label drives
' the tune numbered like the slot. After routing, the slot's label is shown on frm_HiLow, the slot
' may be unmuted, and tmr_LookForStartup_Off is switched on.
Imports System.Runtime.InteropServices

Imports GameVibe_PluginAPI

Imports System.IO.Ports
Imports Microsoft.DirectX
Imports Microsoft.DirectX.DirectSound

Imports System.Net.Sockets

Imports System.Math


Partial Public Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick checks slots 1 to 9 in that fixed order, and each slot block is independent, so
    ''' several slots can fire in one tick. Only the _Lable field is compared; other fields of the
    ''' slot data never trigger anything here. Because only the state at each tick is compared, a
    ''' label that changes and then changes back between two ticks is never noticed. Nothing in this
    ''' handler stops tmr_LookForStartup_On, so polling continues until other code disables it.
    ''' </summary>
    Private Sub tmr_LookForStartup_Tick(sender As Object, e As EventArgs) Handles tmr_LookForStartup_On.Tick
        '======================================================================================================================================================================
        'Look for Input
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_01._Lable = MyGameVibeData_Combined._GameVibeData_01._Lable Then
            ' Do Nothing
        Else
            ' The cache is written before any tune is started. If an exception is thrown later in
            ' this block, the slot already counts as handled, and the next tick will not retry it
            ' unless the label changes again.
            CombinedCopy._GameVibeData_01._Lable = MyGameVibeData_Combined._GameVibeData_01._Lable


            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' The 3D branch needs both conditions: the label must be exactly "Chassis" and
                ' Is_3DSoundCard1 must be exactly "3D". VB's And evaluates both sides, which is
                ' harmless here because both are plain string comparisons. Example: label
                ' "Chassis" with flag "3D" starts FL, FR, RL and RR on card 1. The same label with
                ' any other flag value goes to Tune1_SoundCard1 with VibeID "Chassis".
                If CombinedCopy._GameVibeData_01._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' All four corner tunes get this slot's input source and card 1. Only their
                    ' VibeID differs, and it is a fixed corner name rather than the incoming
                    ' label. Source, card and ID are all assigned before Start_Tune, the same
                    ' order every tune in this handler follows.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    ' The front-right tune is set up exactly like front-left; only the corner name
                    ' passed as VibeID changes.
                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    ' The rear corners follow the same sequence. Each corner is started
                    ' separately, so the four tunes are started one after another.
                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    ' The corner tunes are shared by every slot on a card. If a later slot in the
                    ' same tick, or in a later tick, also changes to "Chassis", it reassigns these
                    ' same four objects to its own input source.
                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' The non-3D path uses the tune object whose number matches the slot, here
                    ' Tune1 for slot 1.
                    Tune1_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    Tune1_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    ' Here the VibeID is the raw label, so the tune is identified by whatever text
                    ' arrived, including "Chassis" when the card is not flagged "3D".
                    Tune1_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_01._Lable
                    Tune1_SoundCard1.Start_Tune()
                End If
            End If


            ' This is a separate If, not an Else of the card 1 block. When both cards were enabled
            ' at startup, the same label change is routed to both cards. The card 2 tunes are
            ' tagged Card_2 and use Is_3DSoundCard2 as their own 3D flag.
            If Startup_UsingSC2 = True Then
                ' The 3D flag is checked per card. With card 1 flagged "3D" and card 2 not, a
                ' "Chassis" label starts the four corner tunes on card 1 and only Tune1_SoundCard2
                ' on card 2.
                If CombinedCopy._GameVibeData_01._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    ' The input source is still Input_1, because the source follows the slot, not
                    ' the card; only the card value switches to Card_2.
                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()

                Else
                    ' Tune1_SoundCard2 mirrors Tune1_SoundCard1 on card 2 and receives the same
                    ' raw label as its VibeID.
                    Tune1_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_1
                    Tune1_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune1_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_01._Lable

                    Tune1_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' Unmuting happens only if the slot's on-screen label text is exactly "GameVibe1". For
            ' any other text, the volume, button and mute flag are left as they are, and only the
            ' frm_HiLow display and the timer below change.
            If Me.lbl_GameVibe1.Text = "GameVibe1" Then
                Unmute_Vibe = True
            End If

            ' frm_HiLow's input label is updated on every change, whether or not the vibe is
            ' unmuted. It reads the live MyGameVibeData_Combined value rather than CombinedCopy.
            frm_HiLow.lbl_Vibe1_Input.Text = MyGameVibeData_Combined._GameVibeData_01._Lable
            If Unmute_Vibe = True Then
                ' The volume is forced to the fixed value 100 rather than to any earlier setting.
                sb_Volume_GameVibe1.Value = 100
                ' The button's on/off state is kept as the text "On" in its Tag, with a matching
                ' speaker image. MyProfileSettings._MutedVibe_01 is cleared so the profile agrees
                ' with the button.
                btn_GameVive1_OnOff.Tag = "On"
                btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_01 = False
            End If
            ' Every changed slot sets this, and setting it again in a later slot of the same tick
            ' has the same effect. Nothing in this handler turns it off.
            tmr_LookForStartup_Off.Enabled = True

        End If


        '======================================================================================================================================================================
        'Vibe 2
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_02._Lable = MyGameVibeData_Combined._GameVibeData_02._Lable Then
            ' Do Nothing
        Else
            ' Slot 2 repeats the slot 1 steps against _GameVibeData_02, with Input_2 as the source
            ' and Tune2 as the non-3D tune.
            CombinedCopy._GameVibeData_02._Lable = MyGameVibeData_Combined._GameVibeData_02._Lable

            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' Worked case: slot 2 changes to "Chassis", card 1 is enabled and flagged "3D",
                ' and card 2 is disabled. The four corner tunes on card 1 are set to Input_2 and
                ' started, and no Tune2 object is touched.
                If CombinedCopy._GameVibeData_02._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' If slot 1 also changed to "Chassis" in this same tick, its block has already
                    ' set these corner tunes to Input_1. This assignment replaces that with
                    ' Input_2 before Start_Tune is called again.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' Tune2_SoundCard1 is used only when the label is not "Chassis" or card 1 is
                    ' not flagged "3D".
                    Tune2_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    Tune2_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune2_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_02._Lable
                    Tune2_SoundCard1.Start_Tune()
                End If
            End If


            ' As with slot 1, card 2 is handled whether or not card 1 was, so a change can start
            ' tunes on both cards.
            If Startup_UsingSC2 = True Then
                ' The card 2 test uses Is_3DSoundCard2, so the same slot label can take the corner
                ' path on one card and the single-tune path on the other.
                If CombinedCopy._GameVibeData_02._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' The card 2 single tune for slot 2 receives the slot 2 label as its VibeID.
                    Tune2_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_2
                    Tune2_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune2_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_02._Lable
                    Tune2_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' The expected text carries the slot number, so the check for slot 2 is "GameVibe2". A
            ' slot whose label shows anything else stays at its current mute state.
            If Me.lbl_GameVibe2.Text = "GameVibe2" Then
                Unmute_Vibe = True
            End If
            ' frm_HiLow shows one input label per slot; this updates the slot 2 label.
            frm_HiLow.lbl_Vibe2_Input.Text = MyGameVibeData_Combined._GameVibeData_02._Lable
            If Unmute_Vibe = True Then
                ' Unmuting slot 2 touches only slot 2's volume bar, button and profile flag; other
                ' slots keep their settings.
                sb_Volume_GameVibe2.Value = 100
                btn_GameVive2_OnOff.Tag = "On"
                btn_GameVive2_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_02 = False
            End If
            ' Any changed slot enables the same single timer, so one change out of nine is enough
            ' to switch it on.
            tmr_LookForStartup_Off.Enabled = True

        End If


        '======================================================================================================================================================================
        'Vibe 3
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_03._Lable = MyGameVibeData_Combined._GameVibeData_03._Lable Then
            ' Do Nothing
        Else
            ' Slot 3 follows the same pattern with _GameVibeData_03, Input_3 and Tune3.
            CombinedCopy._GameVibeData_03._Lable = MyGameVibeData_Combined._GameVibeData_03._Lable

            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' Example: the slot 3 label goes from "Wheel" to "Chassis" while card 1 is flagged
                ' "2D". The test fails, so Tune3_SoundCard1 gets VibeID "Chassis" and the corner
                ' tunes are left alone.
                If CombinedCopy._GameVibeData_03._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' Input_3 tells the corner tunes which slot's data they answer to. The card
                    ' stays Card_1 for all tunes in this card 1 block.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' The slot-to-tune mapping is fixed: slot N always uses TuneN_SoundCard1 or
                    ' TuneN_SoundCard2 with Input_N.
                    Tune3_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    Tune3_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune3_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_03._Lable
                    Tune3_SoundCard1.Start_Tune()
                End If
            End If


            ' Card 2 handling for slot 3 depends only on Startup_UsingSC2, not on what happened
            ' for card 1.
            If Startup_UsingSC2 = True Then
                If CombinedCopy._GameVibeData_03._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' The card 2 single tune for slot 3 is set up like its card 1 twin, but with
                    ' Card_2.
                    Tune3_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_3
                    Tune3_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune3_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_03._Lable
                    Tune3_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' The text must match exactly, including case and the trailing digit, for the usual VB
            ' string comparison to succeed.
            If Me.lbl_GameVibe3.Text = "GameVibe3" Then
                Unmute_Vibe = True
            End If
            ' This update runs even when Unmute_Vibe is False, so the display can show a new input
            ' while the vibe stays muted.
            frm_HiLow.lbl_Vibe3_Input.Text = MyGameVibeData_Combined._GameVibeData_03._Lable
            If Unmute_Vibe = True Then
                ' The volume, Tag, image and profile flag are always set together, so the control
                ' and the profile do not disagree after a change.
                sb_Volume_GameVibe3.Value = 100
                btn_GameVive3_OnOff.Tag = "On"
                btn_GameVive3_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_03 = False
            End If
            ' The timer is switched on after the slot's routing and mute handling, at the end of
            ' each changed slot's block.
            tmr_LookForStartup_Off.Enabled = True

        End If

        '======================================================================================================================================================================
        'Vibe 4
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_04._Lable = MyGameVibeData_Combined._GameVibeData_04._Lable Then
            ' Do Nothing
        Else
            ' Slot 4 works like the earlier slots, using _GameVibeData_04, Input_4 and Tune4.
            CombinedCopy._GameVibeData_04._Lable = MyGameVibeData_Combined._GameVibeData_04._Lable

            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' As in every slot, a lowercase "chassis" or an extra space fails this exact
                ' comparison and takes the single-tune path.
                If CombinedCopy._GameVibeData_04._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' If several slots change to "Chassis" in one tick, each reassigns the four
                    ' shared corner tunes in slot order. The input left on them at the end of the
                    ' tick comes from the highest-numbered slot that changed.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' The single tune for slot 4 on card 1 gets Input_4 and the raw label.
                    Tune4_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    Tune4_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune4_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_04._Lable
                    Tune4_SoundCard1.Start_Tune()
                End If
            End If


            ' When neither card was enabled at startup, both card blocks are skipped. The cache,
            ' display, mute state and timer below are still updated.
            If Startup_UsingSC2 = True Then
                If CombinedCopy._GameVibeData_04._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' Tune4_SoundCard2 is used when card 2 is enabled and the chassis-3D test
                    ' fails for card 2.
                    Tune4_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_4
                    Tune4_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune4_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_04._Lable
                    Tune4_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' Unmuting slot 4 depends on its own on-screen label alone; the mute state of other
            ' slots has no effect.
            If Me.lbl_GameVibe4.Text = "GameVibe4" Then
                Unmute_Vibe = True
            End If
            ' The slot 4 input label on frm_HiLow is updated from the live combined data.
            frm_HiLow.lbl_Vibe4_Input.Text = MyGameVibeData_Combined._GameVibeData_04._Lable
            If Unmute_Vibe = True Then
                ' Any volume the user set before is replaced by 100 when this slot is unmuted.
                sb_Volume_GameVibe4.Value = 100
                btn_GameVive4_OnOff.Tag = "On"
                btn_GameVive4_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_04 = False
            End If
            ' This repeats the timer enable for slot 4 changes.
            tmr_LookForStartup_Off.Enabled = True

        End If

        '======================================================================================================================================================================
        'Vibe 5
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_05._Lable = MyGameVibeData_Combined._GameVibeData_05._Lable Then
            ' Do Nothing
        Else
            ' Slot 5 repeats the pattern with _GameVibeData_05, Input_5 and Tune5.
            CombinedCopy._GameVibeData_05._Lable = MyGameVibeData_Combined._GameVibeData_05._Lable

            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' The chassis test for slot 5 on card 1, with the same two exact-match conditions
                ' as the other slots.
                If CombinedCopy._GameVibeData_05._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' The corner tunes are set to Input_5, replacing whatever input an earlier
                    ' "Chassis" slot gave them.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' Tune5_SoundCard1 gets the slot 5 label when the corner path is not taken.
                    Tune5_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    Tune5_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune5_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_05._Lable
                    Tune5_SoundCard1.Start_Tune()
                End If
            End If


            ' Card 2 for slot 5 is handled only if it was enabled at startup.
            If Startup_UsingSC2 = True Then
                If CombinedCopy._GameVibeData_05._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' The card 2 single tune for slot 5 uses Card_2 and the slot 5 label.
                    Tune5_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_5
                    Tune5_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune5_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_05._Lable
                    Tune5_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' Only the exact text "GameVibe5" allows slot 5 to be unmuted.
            If Me.lbl_GameVibe5.Text = "GameVibe5" Then
                Unmute_Vibe = True
            End If
            ' The slot 5 display label is refreshed on every change.
            frm_HiLow.lbl_Vibe5_Input.Text = MyGameVibeData_Combined._GameVibeData_05._Lable
            If Unmute_Vibe = True Then
                ' Unmuting slot 5 sets its volume to 100, marks its button "On" and clears its
                ' profile mute flag.
                sb_Volume_GameVibe5.Value = 100
                btn_GameVive5_OnOff.Tag = "On"
                btn_GameVive5_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_05 = False
            End If
            ' This is the same timer enable used by every slot.
            tmr_LookForStartup_Off.Enabled = True
        End If

        '======================================================================================================================================================================
        'Vibe 6
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_06._Lable = MyGameVibeData_Combined._GameVibeData_06._Lable Then
            ' Do Nothing
        Else
            ' Slot 6 uses _GameVibeData_06, Input_6 and Tune6, with the cache written first as in
            ' the other slots.
            CombinedCopy._GameVibeData_06._Lable = MyGameVibeData_Combined._GameVibeData_06._Lable
            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' The card 1 chassis-3D test for slot 6.
                If CombinedCopy._GameVibeData_06._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' Input_6 is assigned to the four shared corner tunes on card 1.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' Tune6_SoundCard1 takes the non-3D or non-chassis case for slot 6.
                    Tune6_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    Tune6_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune6_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_06._Lable
                    Tune6_SoundCard1.Start_Tune()
                End If
            End If


            ' Card 2 routing for slot 6 is independent of card 1.
            If Startup_UsingSC2 = True Then
                ' The card 2 chassis test reads Is_3DSoundCard2, not the card 1 flag.
                If CombinedCopy._GameVibeData_06._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' Tune6_SoundCard2 gets the slot 6 label as its VibeID.
                    Tune6_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_6
                    Tune6_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune6_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_06._Lable
                    Tune6_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' Unmuting slot 6 requires the exact text "GameVibe6".
            If Me.lbl_GameVibe6.Text = "GameVibe6" Then
                Unmute_Vibe = True
            End If
            ' The slot 6 input label on frm_HiLow is updated whether or not the slot is unmuted.
            frm_HiLow.lbl_Vibe6_Input.Text = MyGameVibeData_Combined._GameVibeData_06._Lable
            If Unmute_Vibe = True Then
                ' Unmuting slot 6 forces its volume to 100.
                sb_Volume_GameVibe6.Value = 100
                btn_GameVive6_OnOff.Tag = "On"
                btn_GameVive6_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_06 = False
            End If
            ' Slot 6 changes also switch on tmr_LookForStartup_Off.
            tmr_LookForStartup_Off.Enabled = True

        End If

        '======================================================================================================================================================================
        'Vibe 7
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_07._Lable = MyGameVibeData_Combined._GameVibeData_07._Lable Then
            ' Do Nothing
        Else
            ' Slot 7 uses _GameVibeData_07, Input_7 and Tune7.
            CombinedCopy._GameVibeData_07._Lable = MyGameVibeData_Combined._GameVibeData_07._Lable

            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' Example with both cards enabled and both flagged "3D": slot 7 changing to
                ' "Chassis" starts eight corner tunes in all, four on each card, every one set to
                ' Input_7.
                If CombinedCopy._GameVibeData_07._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' Tune7_SoundCard1 gets the slot 7 label when the corner path is skipped on
                    ' card 1.
                    Tune7_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    Tune7_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune7_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_07._Lable
                    Tune7_SoundCard1.Start_Tune()
                End If
            End If


            ' Card 2 for slot 7 runs after card 1 has been fully set up.
            If Startup_UsingSC2 = True Then
                If CombinedCopy._GameVibeData_07._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' Tune7_SoundCard2 is the card 2 single tune for slot 7.
                    Tune7_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_7
                    Tune7_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune7_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_07._Lable
                    Tune7_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' Unmuting slot 7 requires the exact text "GameVibe7".
            If Me.lbl_GameVibe7.Text = "GameVibe7" Then
                Unmute_Vibe = True
            End If
            ' The slot 7 display label is refreshed from MyGameVibeData_Combined.
            frm_HiLow.lbl_Vibe7_Input.Text = MyGameVibeData_Combined._GameVibeData_07._Lable
            If Unmute_Vibe = True Then
                ' The volume is set to 100 only when the slot's label text matched.
                sb_Volume_GameVibe7.Value = 100
                btn_GameVive7_OnOff.Tag = "On"
                btn_GameVive7_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_07 = False
            End If
            ' Slot 7 changes also switch on tmr_LookForStartup_Off.
            tmr_LookForStartup_Off.Enabled = True

        End If


        '======================================================================================================================================================================
        'Vibe 8
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_08._Lable = MyGameVibeData_Combined._GameVibeData_08._Lable Then
            ' Do Nothing
        Else
            ' Slot 8 uses _GameVibeData_08, Input_8 and Tune8.
            CombinedCopy._GameVibeData_08._Lable = MyGameVibeData_Combined._GameVibeData_08._Lable


            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' The card 1 chassis-3D test for slot 8.
                If CombinedCopy._GameVibeData_08._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' Input_8 goes to the shared corner tunes; only slot 9 is processed after this
                    ' in the tick.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' Tune8_SoundCard1 gets the slot 8 label.
                    Tune8_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    Tune8_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune8_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_08._Lable
                    Tune8_SoundCard1.Start_Tune()
                End If

            End If


            ' Card 2 for slot 8 is handled only when Startup_UsingSC2 is True.
            If Startup_UsingSC2 = True Then
                If CombinedCopy._GameVibeData_08._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' Tune8_SoundCard2 gets Card_2 and the slot 8 label.
                    Tune8_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_8
                    Tune8_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune8_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_08._Lable

                    Tune8_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' Unmuting slot 8 requires the exact text "GameVibe8".
            If Me.lbl_GameVibe8.Text = "GameVibe8" Then
                Unmute_Vibe = True
            End If

            ' The slot 8 input label on frm_HiLow is updated.
            frm_HiLow.lbl_Vibe8_Input.Text = MyGameVibeData_Combined._GameVibeData_08._Lable
            If Unmute_Vibe = True Then
                ' Unmuting slot 8 sets its volume, button Tag, image and profile flag together.
                sb_Volume_GameVibe8.Value = 100
                btn_GameVive8_OnOff.Tag = "On"
                btn_GameVive8_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_08 = False
            End If
            ' Slot 8 changes also switch on tmr_LookForStartup_Off.
            tmr_LookForStartup_Off.Enabled = True

        End If

        '======================================================================================================================================================================
        'Vibe 9
        '======================================================================================================================================================================
        If CombinedCopy._GameVibeData_09._Lable = MyGameVibeData_Combined._GameVibeData_09._Lable Then
            ' Do Nothing
        Else
            ' Slot 9 is the last slot checked in each tick, using _GameVibeData_09, Input_9 and
            ' Tune9.
            CombinedCopy._GameVibeData_09._Lable = MyGameVibeData_Combined._GameVibeData_09._Lable


            '========================================================================================================
            ' A NEW SIGNAL HAS BEEN RECEIVED, WORK OUT WHAT INPUT/INPUT CARD THE SIGNAL WAS RECEIVED ON 
            ' Enable the answering VIBE
            '========================================================================================================
            If Startup_UsingSC1 = True Then
                ' Because slot 9 runs last, a "Chassis" change here leaves the corner tunes on
                ' Input_9 at the end of the tick, even if lower slots set them earlier in the same
                ' tick.
                If CombinedCopy._GameVibeData_09._Lable = "Chassis" And Is_3DSoundCard1 = "3D" Then

                    ' Input_9 is the last input source the corner tunes can receive in a tick.
                    TuneFL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneFL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFL_SoundCard1.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard1.Start_Tune()

                    TuneFR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneFR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneFR_SoundCard1.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard1.Start_Tune()

                    TuneRL_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneRL_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRL_SoundCard1.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard1.Start_Tune()

                    TuneRR_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneRR_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1
                    TuneRR_SoundCard1.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard1.Start_Tune()
                Else
                    ' Tune9_SoundCard1 gets the slot 9 label when the corner path is not taken.
                    Tune9_SoundCard1.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    Tune9_SoundCard1.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_1

                    Tune9_SoundCard1.Set_VibeID = CombinedCopy._GameVibeData_09._Lable
                    Tune9_SoundCard1.Start_Tune()
                End If
            End If


            ' Card 2 for slot 9 follows the same independent check as the other slots.
            If Startup_UsingSC2 = True Then
                If CombinedCopy._GameVibeData_09._Lable = "Chassis" And Is_3DSoundCard2 = "3D" Then

                    TuneFL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneFL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFL_SoundCard2.Set_VibeID = "Chassis FL"
                    TuneFL_SoundCard2.Start_Tune()

                    TuneFR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneFR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneFR_SoundCard2.Set_VibeID = "Chassis FR"
                    TuneFR_SoundCard2.Start_Tune()

                    TuneRL_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneRL_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRL_SoundCard2.Set_VibeID = "Chassis RL"
                    TuneRL_SoundCard2.Start_Tune()

                    TuneRR_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    TuneRR_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    TuneRR_SoundCard2.Set_VibeID = "Chassis RR"
                    TuneRR_SoundCard2.Start_Tune()
                Else
                    ' Tune9_SoundCard2 is the final single tune that can be configured in this
                    ' handler.
                    Tune9_SoundCard2.Set_NoteInputSource = cls_ActiveNote.InputSource.Input_9
                    Tune9_SoundCard2.Set_NoteInputCard = cls_ActiveNote.InputCard.Card_2
                    Tune9_SoundCard2.Set_VibeID = CombinedCopy._GameVibeData_09._Lable

                    Tune9_SoundCard2.Start_Tune()
                End If
            End If


            '***********************************************************************************************
            'Mute Control (only turn on if this vibe is already on and we have had a signal change
            '***********************************************************************************************
            Dim Unmute_Vibe As Boolean = False
            ' Unmuting slot 9 requires the exact text "GameVibe9".
            If Me.lbl_GameVibe9.Text = "GameVibe9" Then
                Unmute_Vibe = True
            End If

            ' The slot 9 input label on frm_HiLow is refreshed on each change.
            frm_HiLow.lbl_Vibe9_Input.Text = MyGameVibeData_Combined._GameVibeData_09._Lable
            If Unmute_Vibe = True Then
                ' Unmuting slot 9 sets its volume to 100 and marks it unmuted in the profile.
                sb_Volume_GameVibe9.Value = 100
                btn_GameVive9_OnOff.Tag = "On"
                btn_GameVive9_OnOff.BackgroundImage = My.Resources.Speaker_Small_On
                MyProfileSettings._MutedVibe_09 = False
            End If

            ' Slot 9 ends the pass. If any slot changed during this tick, tmr_LookForStartup_Off
            ' is now enabled; if none changed, this tick had no effect.
            tmr_LookForStartup_Off.Enabled = True
        End If

    End Sub


End Class
