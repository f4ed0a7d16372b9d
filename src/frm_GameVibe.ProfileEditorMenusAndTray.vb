' Edits the selected game's profile from the main window, shows the secondary windows from the top
' menu and tray icon, lets the borderless form be dragged, and merges incoming vibe values into
' the combined output. Slider and toggle handlers write into MyProfileSettings and set
' CheckSaveProfile_WereEditsMade only when a game is selected, and for vibe sliders only when the
' slot is usable; otherwise they snap the control back to a neutral value. AddToFinalOutput
' converts one value string according to its vibe type and stores it in MyGameVibeData_Combined,
' either by slot number or by wheel corner. For collision types it also scales the raw input by
' the slot's profile percentage and compares it with the slot's Hi/Low low value to set a
' direction flag. Secondary windows are shown by setting Opacity to 1 and toggling TopMost, and
' some of them disable this form while they are open.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports GameVibe_PluginAPI
Imports System.IO

Partial Public Class frm_GameVibe
    ''' <summary>
    ''' Slots 3 to 9 share this pattern; each copy differs only in the slot number, the label it
    ''' tests and the _ProfileVibe_0N field it writes.
    ''' </summary>
    Private Sub sb_Profile_GameVibe3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe3.ValueChanged
        ' A slot is editable only when its label holds a real vibe name: not the "---------"
        ' placeholder, not its default caption, and accepted by Uses_Profiling. VB's And does not
        ' short-circuit, so Uses_Profiling is called even when the label is a placeholder.
        If lbl_GameVibe3.Text <> "---------" And lbl_GameVibe3.Text <> "GameVibe3" And Uses_Profiling(lbl_GameVibe3.Text) Then
            txt_Profile_GameVibe3.Text = sb_Profile_GameVibe3.Value.ToString()
            MyProfileSettings._ProfileVibe_03 = sb_Profile_GameVibe3.Value
            ' Called after the setting is stored, with the slot number identifying which slider
            ' moved.
            SetSameSliders_Profile(sb_Profile_GameVibe3.Value, 3)
            ' Marks the profile as edited; the editor handlers in this file set this flag only on
            ' their accepted branch.
            CheckSaveProfile_WereEditsMade = True
        Else
            ' Snaps an unusable slot back to 0. Assigning Value raises ValueChanged again only if
            ' the value actually changed, and that nested call lands in this same branch with 0
            ' already set, so it stops after one extra pass.
            sb_Profile_GameVibe3.Value = 0
            txt_Profile_GameVibe3.Text = "0"
        End If
    End Sub
    Private Sub sb_Profile_GameVibe4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe4.ValueChanged
        If lbl_GameVibe4.Text <> "---------" And lbl_GameVibe4.Text <> "GameVibe4" And Uses_Profiling(lbl_GameVibe4.Text) Then
            txt_Profile_GameVibe4.Text = sb_Profile_GameVibe4.Value.ToString()
            MyProfileSettings._ProfileVibe_04 = sb_Profile_GameVibe4.Value
            SetSameSliders_Profile(sb_Profile_GameVibe4.Value, 4)
            CheckSaveProfile_WereEditsMade = True
        Else
            sb_Profile_GameVibe4.Value = 0
            txt_Profile_GameVibe4.Text = "0"
        End If
    End Sub
    Private Sub sb_Profile_GameVibe5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe5.ValueChanged
        If lbl_GameVibe5.Text <> "---------" And lbl_GameVibe5.Text <> "GameVibe5" And Uses_Profiling(lbl_GameVibe5.Text) Then
            txt_Profile_GameVibe5.Text = sb_Profile_GameVibe5.Value.ToString()
            MyProfileSettings._ProfileVibe_05 = sb_Profile_GameVibe5.Value
            SetSameSliders_Profile(sb_Profile_GameVibe5.Value, 5)
            CheckSaveProfile_WereEditsMade = True
        Else
            sb_Profile_GameVibe5.Value = 0
            txt_Profile_GameVibe5.Text = "0"
        End If
    End Sub
    Private Sub sb_Profile_GameVibe6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe6.ValueChanged
        If lbl_GameVibe6.Text <> "---------" And lbl_GameVibe6.Text <> "GameVibe6" And Uses_Profiling(lbl_GameVibe6.Text) Then
            txt_Profile_GameVibe6.Text = sb_Profile_GameVibe6.Value.ToString()
            MyProfileSettings._ProfileVibe_06 = sb_Profile_GameVibe6.Value
            SetSameSliders_Profile(sb_Profile_GameVibe6.Value, 6)
            CheckSaveProfile_WereEditsMade = True
        Else
            sb_Profile_GameVibe6.Value = 0
            txt_Profile_GameVibe6.Text = "0"
        End If
    End Sub
    Private Sub sb_Profile_GameVibe7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe7.ValueChanged
        If lbl_GameVibe7.Text <> "---------" And lbl_GameVibe7.Text <> "GameVibe7" And Uses_Profiling(lbl_GameVibe7.Text) Then
            txt_Profile_GameVibe7.Text = sb_Profile_GameVibe7.Value.ToString()
            MyProfileSettings._ProfileVibe_07 = sb_Profile_GameVibe7.Value
            SetSameSliders_Profile(sb_Profile_GameVibe7.Value, 7)
            CheckSaveProfile_WereEditsMade = True
        Else
            sb_Profile_GameVibe7.Value = 0
            txt_Profile_GameVibe7.Text = "0"
        End If
    End Sub
    Private Sub sb_Profile_GameVibe8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe8.ValueChanged
        If lbl_GameVibe8.Text <> "---------" And lbl_GameVibe8.Text <> "GameVibe8" And Uses_Profiling(lbl_GameVibe8.Text) Then
            txt_Profile_GameVibe8.Text = sb_Profile_GameVibe8.Value.ToString()
            MyProfileSettings._ProfileVibe_08 = sb_Profile_GameVibe8.Value
            SetSameSliders_Profile(sb_Profile_GameVibe8.Value, 8)
            CheckSaveProfile_WereEditsMade = True
        Else
            sb_Profile_GameVibe8.Value = 0
            txt_Profile_GameVibe8.Text = "0"
        End If
    End Sub
    Private Sub sb_Profile_GameVibe9_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_Profile_GameVibe9.ValueChanged
        If lbl_GameVibe9.Text <> "---------" And lbl_GameVibe9.Text <> "GameVibe9" And Uses_Profiling(lbl_GameVibe9.Text) Then
            txt_Profile_GameVibe9.Text = sb_Profile_GameVibe9.Value.ToString()
            MyProfileSettings._ProfileVibe_09 = sb_Profile_GameVibe9.Value
            SetSameSliders_Profile(sb_Profile_GameVibe9.Value, 9)
            CheckSaveProfile_WereEditsMade = True
        Else
            sb_Profile_GameVibe9.Value = 0
            txt_Profile_GameVibe9.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Bump duration depends only on a game being selected ("-" in the game list means none), not
    ''' on any vibe slot label.
    ''' </summary>
    Private Sub sb_BumpDuration_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sb_BumpDuration.ValueChanged
        If cbo_GameNameList.Text <> "-" Then
            txt_BumpDuration.Text = sb_BumpDuration.Value.ToString()
            ' The slider value is stored in _ShiftBumpMS as is, with no scaling.
            MyProfileSettings._ShiftBumpMS = sb_BumpDuration.Value
            CheckSaveProfile_WereEditsMade = True
        Else
            ' With no game selected the slider returns to 100, not to 0 as the vibe slots do; the
            ' resulting ValueChanged lands here again and stops.
            sb_BumpDuration.Value = 100
            txt_BumpDuration.Text = "100"
        End If
    End Sub
    ''' <summary>
    ''' Flips _Collision_LR, which AddToFinalOutput uses to decide whether a strong positive sway
    ''' sets Sway_Dir to True or to False. The picture swaps between Dir_On and Dir_Off to show the
    ''' current state.
    ''' </summary>
    Private Sub pic_button_LR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_button_LR.Click
        If cbo_GameNameList.Text <> "-" Then
            If MyProfileSettings._Collision_LR = True Then
                MyProfileSettings._Collision_LR = False
                pic_button_LR.Image = My.Resources.Dir_Off
            Else
                MyProfileSettings._Collision_LR = True
                pic_button_LR.Image = My.Resources.Dir_On
            End If
            ' Moves focus away so the clicked picture box does not keep it.
            btn_Focus.Focus()
            CheckSaveProfile_WereEditsMade = True
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for _Collision_FB, which decides how the sign of surge input maps onto
    ''' Surge_Dir.
    ''' </summary>
    Private Sub pic_button_FB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_button_FB.Click
        If cbo_GameNameList.Text <> "-" Then
            If MyProfileSettings._Collision_FB = True Then
                MyProfileSettings._Collision_FB = False
                pic_button_FB.Image = My.Resources.Dir_Off
            Else
                MyProfileSettings._Collision_FB = True
                pic_button_FB.Image = My.Resources.Dir_On
            End If
            btn_Focus.Focus()
            CheckSaveProfile_WereEditsMade = True
        End If
    End Sub
#Region "Form Drag Management"
    ''' <summary>
    ''' Any button press on the form's own surface starts a drag, because the button is not checked.
    ''' </summary>
    Private Sub frm_GameVibe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        frm_drag = True                                     'Sets drag to true.
        frm_mousey = Windows.Forms.Cursor.Position.Y - Me.Top 'Sets frm_mousey to the mouse Y offset from the form top.
    End Sub
    ''' <summary>
    ''' While dragging, the form follows the cursor. While not dragging, each move records the
    ''' cursor's client position in frm_point, so the position from the last move before MouseDown
    ''' becomes the horizontal grab offset.
    ''' </summary>
    Private Sub frm_GameVibe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If frm_drag = True Then                             'If the form is in drag mode..
            Me.Top = System.Windows.Forms.Cursor.Position.Y - frm_mousey  'Moves the form with the mouse while keeping the grab offset.
            ' For example, with the cursor at screen X 500, grabbed 40 pixels into the form and
            ' frm_mousex at 0, Left becomes 460.
            Me.Left = System.Windows.Forms.Cursor.Position.X - frm_mousex - frm_point.X
        Else                                                'Otherwise..
            'Get Mouse Position within the form in client coords.
            frm_point = Me.PointToClient(Control.MousePosition) 'This gets the X and Y position of the mouse on the form in client coords.
        End If
    End Sub
    Private Sub frm_GameVibe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        frm_drag = False                                   'Takes form out of drag mode.
    End Sub
#End Region
#Region "Top Menu"
    ''' <summary>
    ''' Runs when the game list opens, before another game can be picked, so SaveProfileCheck
    ''' receives the game and profile still being edited. With "-" (no game) there is nothing to
    ''' check.
    ''' </summary>
    Private Sub cbo_GameNameList_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_GameNameList.DropDown
        If cbo_GameNameList.Text <> "-" Then
            SaveProfileCheck(cbo_GameNameList.Text, cb_SelectedProfile_ProfileEditor.Text)
        End If
    End Sub
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Closing only makes the window fully transparent. The form stays loaded, and the tray
        ' handlers bring it back by setting Opacity to 1.
        Me.Opacity = 0
        btn_Focus.Focus()
    End Sub
    Private Sub btn_SoundCardSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SoundCardSettings.Click
        'Load or fade into the settings form if not already.
        btn_Focus.Focus()
        ' This form stays disabled while the sound card window is up and is not re-enabled here.
        ' Setting TopMost to True and then False raises the window to the front without leaving it
        ' pinned above others.
        Me.Enabled = False
        frm_SoundCardSettings.Opacity = 1
        frm_SoundCardSettings.TopMost = True
        frm_SoundCardSettings.TopMost = False
        ' Invoked each time the window is opened, after it has been raised.
        frm_SoundCardSettings.CanUseTestTone()
    End Sub
    Private Sub btn_VibeSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VibeSettings.Click
        'Loads GameVibe settings screen
        btn_Focus.Focus()
        ' Same pattern as the sound card window: disable this form, make the settings window
        ' opaque, then raise it.
        Me.Enabled = False
        frm_VibeSettings.Opacity = 1
        frm_VibeSettings.TopMost = True
        frm_VibeSettings.TopMost = False
    End Sub
    Private Sub btn_HiLowSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_HiLowSettings.Click
        'Load or fade into the Hi/Low form.
        btn_Focus.Focus()
        ' Unlike the two settings windows, the Hi/Low window leaves this form enabled, so both can
        ' be used at once.
        frm_HiLow.Opacity = 1
        frm_HiLow.TopMost = True
        frm_HiLow.TopMost = False
        ' The timer is only switched on, and only while a game is running. It is never switched
        ' off here, so opening the window with no game leaves the timer in whatever state it had.
        If GameStarted = True Then
            tmr_PrintToForm.Enabled = True
        End If
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Disposing the tray icon first removes it from the tray at once, instead of leaving it
        ' visible after the process ends.
        NotifyIcon1.Dispose()
        ' A window such as Vibe Creator disables this form while it is open, and a disabled form
        ' does not close.
        Me.Enabled = True
        Me.Close()
    End Sub
    Private Sub HiLowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HiLowToolStripMenuItem.Click
        ' Tray-menu route to the same Hi/Low display as btn_HiLowSettings, without the focus move.
        frm_HiLow.Opacity = 1
        frm_HiLow.TopMost = True
        frm_HiLow.TopMost = False
        If GameStarted = True Then
            tmr_PrintToForm.Enabled = True
        End If
    End Sub
#End Region
#Region "Additional Data"
    ''' <summary>
    ''' Converts one incoming value string according to the vibe type assigned to it, then stores
    ''' the result in MyGameVibeData_Combined: in slot InputNumber when Output3D is empty, otherwise
    ''' in the named corner FL, FR, RL or RR. Input must parse as a number for the collision types
    ''' and for the final store, since CDbl throws on text it cannot convert.
    ''' </summary>
    Private Sub AddToFinalOutput(ByVal Input As String, ByVal OutputVibeType As String, ByVal InputNumber As Integer,
                                Optional ByVal Output3D As String = "")
        'This function allows for additional vibe data to modify the data of the first vibe..
        Dim Temp As String = "0.0"
        ' The type is matched case-insensitively because it is lowered first; Output3D, by
        ' contrast, must match its uppercase codes exactly.
        Select Case OutputVibeType.ToLower 'Check Road Detail!!!! 
            Case "road detail"
                'Does the top vibe have bump detect on/off... inverts the data on each bump.. also can be used to fix the road detail sign if the game has it in reverse.
                Temp = GetDif_Heave.GetDif(Input)
            Case "collision f/b"
                'Does an different surging on/off sensitivity for collision f/b... Thrust Is BackWards Thrust Is ForWards.
                Temp = GetDif_Surge.GetDif(Input)
                ' Besides the converted value, the raw input decides surge direction. It is first
                ' scaled by the slot's profile percentage: input 2.0 with _ProfileVibe at 50 gives
                ' 2.0 + 2.0 x 0.5 = 3.0, and at -100 it gives 0.
                Dim ForceValue As Double = 0, CalculatedInput As Double = CDbl(Input)
                ' ForceValue is the slot's Hi/Low low value and acts as a dead zone on both sides
                ' of zero. An InputNumber outside 1 to 9 leaves ForceValue at 0 and the input
                ' unscaled.
                Select Case InputNumber
                    Case 1
                        ForceValue = MyGameHiLow._Vibe1Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_01 * 0.01))
                    Case 2
                        ForceValue = MyGameHiLow._Vibe2Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_02 * 0.01))
                    Case 3
                        ForceValue = MyGameHiLow._Vibe3Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_03 * 0.01))
                    Case 4
                        ForceValue = MyGameHiLow._Vibe4Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_04 * 0.01))
                    Case 5
                        ForceValue = MyGameHiLow._Vibe5Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_05 * 0.01))
                    Case 6
                        ForceValue = MyGameHiLow._Vibe6Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_06 * 0.01))
                    Case 7
                        ForceValue = MyGameHiLow._Vibe7Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_07 * 0.01))
                    Case 8
                        ForceValue = MyGameHiLow._Vibe8Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_08 * 0.01))
                    Case 9
                        ForceValue = MyGameHiLow._Vibe9Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_09 * 0.01))
                End Select
                ' With a low of 2.5, a scaled 3.0 sets Surge_Dir to _Collision_FB, a scaled -3.0
                ' sets it to the opposite, and anything between them leaves Surge_Dir as it was.
                ' Both bounds are inclusive here, so exactly 2.5 or -2.5 also switches, and with a
                ' low of 0 an input of exactly 0 takes the negative branch.
                If CalculatedInput > 0 Then
                    If CalculatedInput >= ForceValue Then
                        If MyProfileSettings._Collision_FB = True Then
                            MyGameVibeData_Combined.Surge_Dir = True
                        Else
                            MyGameVibeData_Combined.Surge_Dir = False
                        End If
                    End If
                ElseIf CalculatedInput <= ForceValue * -1 Then
                    If MyProfileSettings._Collision_FB = True Then
                        MyGameVibeData_Combined.Surge_Dir = False
                    Else
                        MyGameVibeData_Combined.Surge_Dir = True
                    End If
                End If
            Case "collision l/r"
                'Does an different swaying on/off sensitivity for collision l/r... Thrust Is To The Left Thrust Is To The Right.. 
                Temp = GetDif_Sway.GetDif(Input)
                ' Sway direction is derived like surge direction: the raw input is scaled by the
                ' slot's profile percentage and checked against the slot's low value.
                Dim ForceValue As Double = 0, CalculatedInput As Double = CDbl(Input)
                Select Case InputNumber
                    Case 1
                        ForceValue = MyGameHiLow._Vibe1Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_01 * 0.01))
                    Case 2
                        ForceValue = MyGameHiLow._Vibe2Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_02 * 0.01))
                    Case 3
                        ForceValue = MyGameHiLow._Vibe3Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_03 * 0.01))
                    Case 4
                        ForceValue = MyGameHiLow._Vibe4Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_04 * 0.01))
                    Case 5
                        ForceValue = MyGameHiLow._Vibe5Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_05 * 0.01))
                    Case 6
                        ForceValue = MyGameHiLow._Vibe6Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_06 * 0.01))
                    Case 7
                        ForceValue = MyGameHiLow._Vibe7Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_07 * 0.01))
                    Case 8
                        ForceValue = MyGameHiLow._Vibe8Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_08 * 0.01))
                    Case 9
                        ForceValue = MyGameHiLow._Vibe9Low
                        CalculatedInput = CalculatedInput + (CalculatedInput * (MyProfileSettings._ProfileVibe_09 * 0.01))
                End Select
                If CalculatedInput > 0 Then
                    ' Unlike the surge branch, both bounds are strict: a scaled value exactly
                    ' equal to ForceValue or its negative leaves Sway_Dir unchanged, and an input
                    ' of 0 never changes it.
                    If CalculatedInput > ForceValue Then
                        If MyProfileSettings._Collision_LR = True Then
                            MyGameVibeData_Combined.Sway_Dir = True
                        Else
                            MyGameVibeData_Combined.Sway_Dir = False
                        End If
                    End If
                ElseIf CalculatedInput < ForceValue * -1 Then
                    If MyProfileSettings._Collision_LR = True Then
                        MyGameVibeData_Combined.Sway_Dir = False
                    Else
                        MyGameVibeData_Combined.Sway_Dir = True
                    End If
                End If
            Case "chassis" 'Check Chassis!!!
                'Will use threshold to balance many wheel/chassis vibes together.. like f1/2k2/race13 in conjunction with my profile setup.. version 0.0.2.5.. 
                Select Case Output3D
                    Case "FL"
                        Temp = GetDif_FL.GetDif(Input)
                    Case "FR"
                        Temp = GetDif_FR.GetDif(Input)
                    Case "RL"
                        Temp = GetDif_RL.GetDif(Input)
                    Case "RR"
                        Temp = GetDif_RR.GetDif(Input)
                    Case Else
                        Temp = Input 'No Conversion!
                End Select
            Case "gear shift"
                'Will backwards engage vibe states so when you shift gears it gives the impression that the whole cockpit is shifting!
                Temp = FixGearShift(Input)
            ' Any type not listed above, including an empty one, falls here.
            Case Else
                'This will remove all of the negatives consisently and just remove the minus sign on the rest of the values.
                Temp = NoNegatives(Input)
        End Select
        ' An empty Output3D selects the numbered slot, so chassis input given without a corner is
        ' stored by slot number like any other type.
        If Output3D = "" Then
            Select Case InputNumber
                Case 1
                    MyGameVibeData_Combined._GameVibeData_01._Value = CDbl(Temp)
                Case 2
                    MyGameVibeData_Combined._GameVibeData_02._Value = CDbl(Temp)
                Case 3
                    MyGameVibeData_Combined._GameVibeData_03._Value = CDbl(Temp)
                Case 4
                    MyGameVibeData_Combined._GameVibeData_04._Value = CDbl(Temp)
                Case 5
                    MyGameVibeData_Combined._GameVibeData_05._Value = CDbl(Temp)
                Case 6
                    MyGameVibeData_Combined._GameVibeData_06._Value = CDbl(Temp)
                Case 7
                    MyGameVibeData_Combined._GameVibeData_07._Value = CDbl(Temp)
                Case 8
                    MyGameVibeData_Combined._GameVibeData_08._Value = CDbl(Temp)
                Case 9
                    MyGameVibeData_Combined._GameVibeData_09._Value = CDbl(Temp)
            End Select
        Else
            ' A non-empty Output3D that is not one of the four codes matches nothing, and the
            ' converted value is dropped; the same happens above for an InputNumber outside 1 to
            ' 9.
            Select Case Output3D
                Case "FL"
                    MyGameVibeData_Combined._FL_Value = CDbl(Temp)
                Case "FR"
                    MyGameVibeData_Combined._FR_Value = CDbl(Temp)
                Case "RL"
                    MyGameVibeData_Combined._RL_Value = CDbl(Temp)
                Case "RR"
                    MyGameVibeData_Combined._RR_Value = CDbl(Temp)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Makes a value non-negative as text. Any string containing "E", such as exponent notation for
    ''' a very small or large number, becomes "0.0", and every other string just loses its minus
    ''' signs, so "-0.75" becomes "0.75". The check is case-sensitive, so a lowercase "e" is not
    ''' caught.
    ''' </summary>
    Private Function NoNegatives(ByVal Input As String) As String
        If Input.Contains("E") = True Then
            Input = "0.0"
        End If
        Return Input.Replace("-", "")
    End Function
#End Region
#Region "Notify Tray Icon"
    ''' <summary>
    ''' A left click raises the first open window in a fixed order: vibe settings, then sound card
    ''' settings, then IP settings, and the main form only if none of those is open. The first two
    ''' count as open when their Opacity is 1, IP settings when Visible is True. Other mouse buttons
    ''' do nothing here.
    ''' </summary>
    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        If e.Button = MouseButtons.Left Then
            If frm_VibeSettings.Opacity = 1 Then
                frm_VibeSettings.TopMost = True
                frm_VibeSettings.TopMost = False
            ElseIf frm_SoundCardSettings.Opacity = 1 Then
                frm_SoundCardSettings.TopMost = True
                frm_SoundCardSettings.TopMost = False
            ElseIf frm_IPSettings.Visible = True Then
                frm_IPSettings.TopMost = True
                frm_IPSettings.TopMost = False
            Else
                ' Opacity 1 undoes the hiding done by btn_Close.
                Me.Opacity = 1
                Me.TopMost = True
                Me.TopMost = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always restores and raises the main form, whichever other windows are open.
    ''' </summary>
    Private Sub GameVibeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameVibeToolStripMenuItem.Click
        Me.Opacity = 1
        Me.TopMost = True
        Me.TopMost = False
    End Sub
#End Region
#Region "Form Mouse Over Text Updates"
    Private Sub txt_BumbSensitivity_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        btn_Focus.Focus()
    End Sub
    ''' <summary>
    ''' Each value box passes focus to btn_Focus as soon as it is clicked, so a click never leaves a
    ''' caret in the box; the values change through their sliders.
    ''' </summary>
    Private Sub txt_Volume_GameVibe1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe1.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe2.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe3_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe3.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe4_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe4.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe5_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe5.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe6_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe6.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe7_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe7.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe8_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe8.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Volume_GameVibe9_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Volume_GameVibe9.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe1.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe2.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe3_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe3.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe4_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe4.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe5_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe5.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe6_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe6.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe7_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe7.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe8_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe8.MouseClick
        btn_Focus.Focus()
    End Sub
    Private Sub txt_Profile_GameVibe9_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txt_Profile_GameVibe9.MouseClick
        btn_Focus.Focus()
    End Sub
#End Region
#Region "Profile Editor"
    ''' <summary>
    ''' Deletes the selected profile file for the current game and resets that game's last-used
    ''' record to "Default". Spaces are removed from the game name in both paths, so game "My Game"
    ''' with profile "Fast" maps to SavePath_GameVibe\GameProfiles\Profiles\MyGame\MyGame_Fast.pro.
    ''' </summary>
    Private Sub btn_Delete_ProfileEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete_ProfileEditor.Click
        ' First set the selected profile up.
        Dim SelectedGameName As String = Replace(cbo_GameNameList.Text, " ", "")
        ' Set the path.
        Dim ProfilePath As String = SavePath_GameVibe + "\GameProfiles\Profiles\" + SelectedGameName + "\" + SelectedGameName + "_" + cb_SelectedProfile_ProfileEditor.Text + ".pro"
        ' For the same game this is GameProfiles\LastUsed\MyGame_LastUsedPro.cfg.
        Dim LastUsed As String = SavePath_GameVibe + "\GameProfiles\LastUsed\" + SelectedGameName + "_LastUsedPro.cfg"
        ' Ask if they are sure..
        If MessageBox.Show("Are you sure you want to delete the selected profile?", _
                       "Important Question", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' When the profile file is missing, nothing else happens: the last-used file, the
            ' selection and the sliders stay as they are, and no message is shown.
            If File.Exists(ProfilePath) Then
                ' Delete the profile.
                File.Delete(ProfilePath)
                ' Write the reset information.
                Dim TextWriter As New IO.StreamWriter(LastUsed)
                ' A StreamWriter opened on a path replaces its existing content, so the file ends
                ' up holding only "Default".
                TextWriter.WriteLine("Default") ' With the main format.
                ' Closing the writer flushes the file before the selection and GameProfileChanged
                ' react, so the last-used record already reads "Default" when they run.
                TextWriter.Close()
                ' Reset the selected profile back to the default one.
                cb_SelectedProfile_ProfileEditor.SelectedItem = "Default"
                ' Last update the sliders to reflect the change in all the programs data. 
                GameProfileChanged(SelectedGameName)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Disables this form and opens the shared name-input form. Action records that the entered
    ''' name is for a rename, and the labels are filled in after Show, while the form is already on
    ''' screen.
    ''' </summary>
    Private Sub btn_Rename_ProfileEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Rename_ProfileEditor.Click
        ' Name input form setup.
        Me.Enabled = False
        frm_NameInput.Show()
        frm_NameInput.lbl_MainLabel.Text = "Enter a New Name for the Profile"
        frm_NameInput.lbl_Title.Text = "Rename Profile"
        frm_NameInput.Action = "Rename"

    End Sub
    ''' <summary>
    ''' Uses the same form as rename; only the label texts and the Action value "Copy" differ.
    ''' </summary>
    Private Sub btn_Copy_ProfileEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Copy_ProfileEditor.Click
        ' Name input form setup.
        Me.Enabled = False
        frm_NameInput.Show()
        frm_NameInput.lbl_MainLabel.Text = "Enter a Name for the New Profile"
        frm_NameInput.lbl_Title.Text = "Copy Profile"
        frm_NameInput.Action = "Copy"
    End Sub
#End Region
#Region "Menu Side Select Options"
    ''' <summary>
    ''' The two side buttons work as a pair of tabs whose state is their BackColor, with ControlDark
    ''' marking the unselected one. Clicking the selected (ControlLight) button does nothing, and
    ''' clicking the other one swaps both buttons' colours and the panels' visibility.
    ''' </summary>
    Private Sub btn_SoundSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SoundSettings.Click
        ' Setup the form UI objects.
        btn_Focus.Focus()
        If btn_SoundSettings.BackColor = SystemColors.ControlDark Then
            lbl_Editor.Text = "Volume Settings"
            ' The volume view hides both profile panels; nothing else is shown or hidden here.
            pnl_ProfileEditor.Visible = False
            pnl_ProfileSettings.Visible = False
            btn_SoundSettings.BackColor = SystemColors.ControlLight
            ' The mouse-over and mouse-down colours match the back colour, so the flat button
            ' keeps one shade while hovered or pressed.
            btn_SoundSettings.FlatAppearance.MouseOverBackColor = SystemColors.ControlLight
            btn_SoundSettings.FlatAppearance.MouseDownBackColor = SystemColors.ControlLight
            btn_ProfileEditor.BackColor = SystemColors.ControlDark
            btn_ProfileEditor.FlatAppearance.MouseOverBackColor = SystemColors.ControlDark
            btn_ProfileEditor.FlatAppearance.MouseDownBackColor = SystemColors.ControlDark
        End If
    End Sub
    Private Sub btn_ProfileEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ProfileEditor.Click
        ' Setup the form UI objects.
        btn_Focus.Focus()
        ' Mirror of btn_SoundSettings_Click: shows both profile panels and makes this button the
        ' light one.
        If btn_ProfileEditor.BackColor = SystemColors.ControlDark Then
            lbl_Editor.Text = "Profile Editor"
            pnl_ProfileEditor.Visible = True
            pnl_ProfileSettings.Visible = True
            btn_SoundSettings.BackColor = SystemColors.ControlDark
            btn_SoundSettings.FlatAppearance.MouseOverBackColor = SystemColors.ControlDark
            btn_SoundSettings.FlatAppearance.MouseDownBackColor = SystemColors.ControlDark
            btn_ProfileEditor.BackColor = SystemColors.ControlLight
            btn_ProfileEditor.FlatAppearance.MouseOverBackColor = SystemColors.ControlLight
            btn_ProfileEditor.FlatAppearance.MouseDownBackColor = SystemColors.ControlLight
        End If
    End Sub
#End Region
End Class
