' These handlers let the user record a high and a low limit for each of nine vibe channels of the
' selected game, then save them as that game's profile. The capture button toggles the shared
' CaptureHiLow flag and enables or disables the eighteen limit boxes. While the flag is set, each
' input TextChanged handler compares its channel's live value in MyGameVibeData_Combined against a
' limit box and raises that box when the value is larger. Struct_TuningCenter's per-channel
' Capture and Hi flags decide whether a channel takes part and whether it feeds its Hi or Low box,
' and the clear handler obeys the same flags. Saving writes the boxes to a per-game file and
' reloads it, while stopping capture reloads the stored profile and so drops unsaved values.
Partial Public Class frm_HiLow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets only the one box each capturing channel feeds, so a channel flagged Hi keeps its Low
    ''' value and a channel flagged Low keeps its Hi value; channels whose Capture flag is off are
    ''' untouched. The integer 0 becomes the text "0", which the input handlers then parse as the
    ''' starting limit.
    ''' </summary>
    Private Sub btn_ClearHiLowLimits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearHiLowLimits.Click
        btn_Focus.Focus()
        '   Vibe1
        If Struct_TuningCenter._GameVibe1_Capture Then
            If Struct_TuningCenter._GameVibe1_Hi Then
                txt_Hi_Vibe1_GameLimits.Text = 0
            Else
                txt_Low_Vibe1_GameLimits.Text = 0
            End If
        End If
        '   Vibe2
        If Struct_TuningCenter._GameVibe2_Capture Then
            If Struct_TuningCenter._GameVibe2_Hi Then
                txt_Hi_Vibe2_GameLimits.Text = 0
            Else
                txt_Low_Vibe2_GameLimits.Text = 0
            End If
        End If
        '   Vibe3
        If Struct_TuningCenter._GameVibe3_Capture Then
            If Struct_TuningCenter._GameVibe3_Hi Then
                txt_Hi_Vibe3_GameLimits.Text = 0
            Else
                txt_Low_Vibe3_GameLimits.Text = 0
            End If
        End If
        '   Vibe4
        If Struct_TuningCenter._GameVibe4_Capture Then
            If Struct_TuningCenter._GameVibe4_Hi Then
                txt_Hi_Vibe4_GameLimits.Text = 0
            Else
                txt_Low_Vibe4_GameLimits.Text = 0
            End If
        End If
        '   Vibe5
        If Struct_TuningCenter._GameVibe5_Capture Then
            If Struct_TuningCenter._GameVibe5_Hi Then
                txt_Hi_Vibe5_GameLimits.Text = 0
            Else
                txt_Low_Vibe5_GameLimits.Text = 0
            End If
        End If
        '   Vibe6
        If Struct_TuningCenter._GameVibe6_Capture Then
            If Struct_TuningCenter._GameVibe6_Hi Then
                txt_Hi_Vibe6_GameLimits.Text = 0
            Else
                txt_Low_Vibe6_GameLimits.Text = 0
            End If
        End If
        '   Vibe7
        If Struct_TuningCenter._GameVibe7_Capture Then
            If Struct_TuningCenter._GameVibe7_Hi Then
                txt_Hi_Vibe7_GameLimits.Text = 0
            Else
                txt_Low_Vibe7_GameLimits.Text = 0
            End If
        End If
        '   Vibe8
        If Struct_TuningCenter._GameVibe8_Capture Then
            If Struct_TuningCenter._GameVibe8_Hi Then
                txt_Hi_Vibe8_GameLimits.Text = 0
            Else
                txt_Low_Vibe8_GameLimits.Text = 0
            End If
        End If
        '   Vibe9
        If Struct_TuningCenter._GameVibe9_Capture Then
            If Struct_TuningCenter._GameVibe9_Hi Then
                txt_Hi_Vibe9_GameLimits.Text = 0
            Else
                txt_Low_Vibe9_GameLimits.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggles capture mode on the shared CaptureHiLow flag; the button caption, the Save and Clear
    ''' buttons and all limit boxes follow that flag, so limits can only be edited, cleared or saved
    ''' while capture runs.
    ''' </summary>
    Private Sub btn_CaptureHiLowLimits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CaptureHiLowLimits.Click
        btn_Focus.Focus()
        '   Start CaptureHiLow
        If CaptureHiLow = False Then
            '   Enable Hi Low TextBoxes
            txt_Hi_Vibe1_GameLimits.Enabled = True
            txt_Low_Vibe1_GameLimits.Enabled = True
            txt_Hi_Vibe2_GameLimits.Enabled = True
            txt_Low_Vibe2_GameLimits.Enabled = True
            txt_Hi_Vibe3_GameLimits.Enabled = True
            txt_Low_Vibe3_GameLimits.Enabled = True
            txt_Hi_Vibe4_GameLimits.Enabled = True
            txt_Low_Vibe4_GameLimits.Enabled = True
            txt_Hi_Vibe5_GameLimits.Enabled = True
            txt_Low_Vibe5_GameLimits.Enabled = True
            txt_Hi_Vibe6_GameLimits.Enabled = True
            txt_Low_Vibe6_GameLimits.Enabled = True
            txt_Hi_Vibe7_GameLimits.Enabled = True
            txt_Low_Vibe7_GameLimits.Enabled = True
            txt_Hi_Vibe8_GameLimits.Enabled = True
            txt_Low_Vibe8_GameLimits.Enabled = True
            txt_Hi_Vibe9_GameLimits.Enabled = True
            txt_Low_Vibe9_GameLimits.Enabled = True
            ' Set after the boxes are enabled; the input handlers test this flag on every change,
            ' so capture continues from whatever values the boxes already hold.
            CaptureHiLow = True
            btn_CaptureHiLowLimits.Text = "Stop Capture"
            btn_SaveNewLimits.Enabled = True
            btn_ClearHiLowLimits.Enabled = True
        Else
            '   Stop CaptureHiLow
            CaptureHiLow = False
            ' Stop branch: after disabling the boxes it reloads the stored profile for the
            ' selected game, with spaces removed from its name as on save, replacing captured
            ' values that were not saved; it needs an item selected in cbo_GameSelected, otherwise
            ' SelectedItem.ToString throws.
            btn_CaptureHiLowLimits.Text = "Capture Hi Low"
            btn_SaveNewLimits.Enabled = False
            btn_ClearHiLowLimits.Enabled = False
            '   Disable Hi Low TextBoxes
            txt_Hi_Vibe1_GameLimits.Enabled = False
            txt_Low_Vibe1_GameLimits.Enabled = False
            txt_Hi_Vibe2_GameLimits.Enabled = False
            txt_Low_Vibe2_GameLimits.Enabled = False
            txt_Hi_Vibe3_GameLimits.Enabled = False
            txt_Low_Vibe3_GameLimits.Enabled = False
            txt_Hi_Vibe4_GameLimits.Enabled = False
            txt_Low_Vibe4_GameLimits.Enabled = False
            txt_Hi_Vibe5_GameLimits.Enabled = False
            txt_Low_Vibe5_GameLimits.Enabled = False
            txt_Hi_Vibe6_GameLimits.Enabled = False
            txt_Low_Vibe6_GameLimits.Enabled = False
            txt_Hi_Vibe7_GameLimits.Enabled = False
            txt_Low_Vibe7_GameLimits.Enabled = False
            txt_Hi_Vibe8_GameLimits.Enabled = False
            txt_Low_Vibe8_GameLimits.Enabled = False
            txt_Hi_Vibe9_GameLimits.Enabled = False
            txt_Low_Vibe9_GameLimits.Enabled = False
            '   Load Orig HiLow
            Load_HiLow(cbo_GameSelected.SelectedItem.ToString.Replace(" ", ""))
        End If
    End Sub

    ''' <summary>
    ''' Builds a GameHiLow from the eighteen boxes and writes it, serialized under the name
    ''' "GameHiLow", as a single line of SavePath_GameVibe\HiLowProfiles\&lt;GameName&gt;_HiLow.cfg.
    ''' </summary>
    Private Sub btn_SaveNewLimits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveNewLimits.Click
        btn_Focus.Focus()
        '   Save New Limits to HiLowProfile
        Dim _Temp As GameHiLow

        ' Stripping spaces keeps the file name in step with the name Load_HiLow receives: "Game
        ' Two" becomes "GameTwo" and the file GameTwo_HiLow.cfg.
        _Temp._GameName = Replace(cbo_GameSelected.SelectedItem.ToString, " ", "")

        _Temp._Vibe1Hi = txt_Hi_Vibe1_GameLimits.Text
        _Temp._Vibe1Low = txt_Low_Vibe1_GameLimits.Text
        _Temp._Vibe2Hi = txt_Hi_Vibe2_GameLimits.Text
        _Temp._Vibe2Low = txt_Low_Vibe2_GameLimits.Text
        _Temp._Vibe3Hi = txt_Hi_Vibe3_GameLimits.Text
        _Temp._Vibe3Low = txt_Low_Vibe3_GameLimits.Text
        _Temp._Vibe4Hi = txt_Hi_Vibe4_GameLimits.Text
        _Temp._Vibe4Low = txt_Low_Vibe4_GameLimits.Text
        _Temp._Vibe5Hi = txt_Hi_Vibe5_GameLimits.Text
        _Temp._Vibe5Low = txt_Low_Vibe5_GameLimits.Text
        _Temp._Vibe6Hi = txt_Hi_Vibe6_GameLimits.Text
        _Temp._Vibe6Low = txt_Low_Vibe6_GameLimits.Text
        _Temp._Vibe7Hi = txt_Hi_Vibe7_GameLimits.Text
        _Temp._Vibe7Low = txt_Low_Vibe7_GameLimits.Text
        _Temp._Vibe8Hi = txt_Hi_Vibe8_GameLimits.Text
        _Temp._Vibe8Low = txt_Low_Vibe8_GameLimits.Text
        _Temp._Vibe9Hi = txt_Hi_Vibe9_GameLimits.Text
        _Temp._Vibe9Low = txt_Low_Vibe9_GameLimits.Text

        Dim _File As String = SavePath_GameVibe & "\HiLowProfiles\" & _Temp._GameName & "_HiLow.cfg"
        ' A StreamWriter opened on a path creates the file or overwrites an existing one, so each
        ' save replaces the whole profile; the HiLowProfiles folder must already exist or this
        ' throws.
        Dim _FileWriter As New IO.StreamWriter(_File)
        _FileWriter.WriteLine(SerializeString("GameHiLow", _Temp))
        _FileWriter.Close()

        ' Reloading right after the write makes the form show the limits as read back from the
        ' file.
        Load_HiLow(_Temp._GameName)
    End Sub

    ''' <summary>
    ''' Runs on every change of the channel 1 input box but reads the live value from
    ''' MyGameVibeData_Combined, not the box text. With capture on and channel 1 flagged, the
    ''' selected limit box is replaced when the live value is greater: box "3.5" with value 4.2
    ''' becomes "4.2", while value 2.0 leaves "3.5".
    ''' </summary>
    Private Sub txt_Vibe1_Input_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Vibe1_Input.TextChanged
        ' Empty or non-numeric limit text makes CDbl throw; the empty Catch drops that change and
        ' the box stays as it is until a later change succeeds. CDbl parses using the current
        ' culture.
        Try
            If CaptureHiLow And Struct_TuningCenter._GameVibe1_Capture Then
                '   Update Vibe1
                If Struct_TuningCenter._GameVibe1_Hi Then
                    If MyGameVibeData_Combined._GameVibeData_01._Value > CDbl(txt_Hi_Vibe1_GameLimits.Text) Then
                        txt_Hi_Vibe1_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_01._Value.ToString
                    End If
                Else
                    ' The Low box is updated by the same greater-than test as the Hi box.
                    If MyGameVibeData_Combined._GameVibeData_01._Value > CDbl(txt_Low_Vibe1_GameLimits.Text) Then
                        txt_Low_Vibe1_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_01._Value.ToString
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the channel 1 handler, using _GameVibeData_02, the channel 2 limit boxes and
    ''' the _GameVibe2 flags.
    ''' </summary>
    Private Sub txt_Vibe2_Input_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Vibe2_Input.TextChanged
        Try
            If CaptureHiLow And Struct_TuningCenter._GameVibe2_Capture Then
                '   Update Vibe2
                If Struct_TuningCenter._GameVibe2_Hi Then
                    If MyGameVibeData_Combined._GameVibeData_02._Value > CDbl(txt_Hi_Vibe2_GameLimits.Text) Then
                        txt_Hi_Vibe2_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_02._Value.ToString
                    End If
                Else
                    If MyGameVibeData_Combined._GameVibeData_02._Value > CDbl(txt_Low_Vibe2_GameLimits.Text) Then
                        txt_Low_Vibe2_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_02._Value.ToString
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
