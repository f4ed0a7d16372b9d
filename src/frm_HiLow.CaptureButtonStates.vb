' Partial form class that colors nine capture buttons from the flags held in Struct_TuningCenter,
' and saves the profile when the game list is opened. SetButtonsFromStructure only reads the
' structure and writes only button colors, so it can be called again whenever the flags change to
' bring the buttons back in line. Each button's two flags, capture and hi, pick one of three
' shared colors. The drop-down handler passes the shown game name and the profile name from
' frm_GameVibe's profile combo to SaveProfileCheck.
Partial Public Class frm_HiLow
    Inherits System.Windows.Forms.Form

    'Tuning Center Screen - Nov 22 2012
    '-------This section is used to set the color scheme of the buttons in the Tuning center-----------
    '--------------------------------------------------------------------------------------------------

    Private Sub SetButtonsFromStructure()
        'Set Buttons

        'Button 1
        If Struct_TuningCenter._GameVibe1_Capture = True Then
            ' The hi flag is read only when capture is on, so a hi flag left True while capture is
            ' False still gives the off color, never the hi color.
            If Struct_TuningCenter._GameVibe1_Hi = True Then

                ' Example: capture True and hi True give the hi color here, while capture True and
                ' hi False fall to the low color below.
                btn_GameVibe1_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                ' Hover color is set to the same value as the back color so that, for a
                ' flat-styled button, moving the mouse over it does not show a different color
                ' from its state.
                btn_GameVibe1_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                ' Capture on with hi off: the low color marks the button as captured at the low
                ' setting.
                btn_GameVibe1_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe1_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            ' Capture off overrides hi entirely, and hover is reset too so a color left over from
            ' an earlier on state does not show on mouse-over.
            btn_GameVibe1_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe1_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 2
        If Struct_TuningCenter._GameVibe2_Capture = True Then
            ' Button 2 repeats the same three-way choice using its own pair of flags; each block
            ' is independent, so the order of the nine blocks does not matter.
            If Struct_TuningCenter._GameVibe2_Hi = True Then

                btn_GameVibe2_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe2_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                btn_GameVibe2_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe2_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            ' Off branch for button 2, again setting both colors together.
            btn_GameVibe2_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe2_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 3
        If Struct_TuningCenter._GameVibe3_Capture = True Then
            ' Button 3 uses the same rule: capture decides on or off, and hi decides between hi
            ' and low only when on.
            If Struct_TuningCenter._GameVibe3_Hi = True Then

                btn_GameVibe3_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe3_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                btn_GameVibe3_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe3_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            btn_GameVibe3_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe3_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 4
        If Struct_TuningCenter._GameVibe4_Capture = True Then
            ' Button 4 follows the same pattern with its own flags.
            If Struct_TuningCenter._GameVibe4_Hi = True Then

                btn_GameVibe4_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe4_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                btn_GameVibe4_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe4_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            btn_GameVibe4_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe4_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 5
        If Struct_TuningCenter._GameVibe5_Capture = True Then
            ' Button 5 follows the same pattern with its own flags.
            If Struct_TuningCenter._GameVibe5_Hi = True Then

                btn_GameVibe5_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe5_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                btn_GameVibe5_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe5_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            btn_GameVibe5_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe5_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 6
        If Struct_TuningCenter._GameVibe6_Capture = True Then
            ' Button 6 follows the same pattern with its own flags.
            If Struct_TuningCenter._GameVibe6_Hi = True Then

                btn_GameVibe6_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe6_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                btn_GameVibe6_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe6_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            btn_GameVibe6_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe6_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 7
        If Struct_TuningCenter._GameVibe7_Capture = True Then
            ' Button 7 follows the same pattern with its own flags.
            If Struct_TuningCenter._GameVibe7_Hi = True Then

                btn_GameVibe7_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe7_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                btn_GameVibe7_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe7_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            btn_GameVibe7_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe7_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 8
        If Struct_TuningCenter._GameVibe8_Capture = True Then
            ' Button 8 follows the same pattern with its own flags.
            If Struct_TuningCenter._GameVibe8_Hi = True Then

                btn_GameVibe8_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe8_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons

            Else

                btn_GameVibe8_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe8_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            btn_GameVibe8_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe8_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

        'Button 9
        If Struct_TuningCenter._GameVibe9_Capture = True Then
            ' Button 9, the last block; adding a button means adding another block like this one
            ' with its own flag pair and control.
            If Struct_TuningCenter._GameVibe9_Hi = True Then

                btn_GameVibe9_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
                btn_GameVibe9_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Else

                btn_GameVibe9_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
                btn_GameVibe9_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons

            End If
        Else

            ' Off color for button 9, applied to both back and hover colors as in every other
            ' block.
            btn_GameVibe9_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe9_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons

        End If

    End Sub

    ''' <summary>
    ''' DropDown is raised when the list opens, before the user picks a new item, so the combo text
    ''' still names the game whose settings are currently on screen.
    ''' </summary>
    Private Sub cbo_GameSelected_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_GameSelected.DropDown
        'Auto save profile
        If cbo_GameSelected.Text = "-" Then
        Else
            ' Skipped when the text is "-", which the code treats as no game chosen; otherwise the
            ' current game name and the profile name from frm_GameVibe's profile editor combo are
            ' passed so the settings are kept before the selection can change.
            SaveProfileCheck(cbo_GameSelected.Text, frm_GameVibe.cb_SelectedProfile_ProfileEditor.Text)
        End If
    End Sub
End Class
