' Tracks per-channel Hi and Low limit boxes for a chosen game, driven by live readings and by user
' edits. Choosing a game stops any capture, zeroes and locks every limit and input box, then loads
' that game's limits through Load_HiLow and enables capture unless the placeholder "-" is chosen;
' a committed choice is also copied by index to frm_GameVibe's game list. While the shared
' CaptureHiLow flag and a channel's capture flag in Struct_TuningCenter are both set, each change
' to that channel's input box copies the current reading from MyGameVibeData_Combined into its Hi
' or Low box when the reading is larger. The Hi box handlers reject stray keys, repair bad text,
' and call SetSaveButton, which allows saving only while the clear button is enabled and all
' eighteen limit boxes hold complete numbers.
Partial Public Class frm_HiLow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The input box's text is only the trigger: the value recorded comes from
    ''' MyGameVibeData_Combined, not from txt_Vibe3_Input.Text. Any exception from the comparison or
    ''' assignment is dropped by the empty Catch, so the limit box keeps its previous text.
    ''' </summary>
    Private Sub txt_Vibe3_Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Vibe3_Input.TextChanged
        Try
            ' CaptureHiLow is the form-wide switch, and choosing a game clears it. That keeps the
            ' input resets in cbo_GameSelected_SelectedIndexChanged from being recorded as
            ' readings.
            If CaptureHiLow = True Then
                ' Each channel can be captured or skipped independently through its own flag in
                ' Struct_TuningCenter.
                If Struct_TuningCenter._GameVibe3_Capture = True Then
                    ' The channel's Hi flag decides which of its two boxes this reading goes to;
                    ' only one box is updated per change.
                    If Struct_TuningCenter._GameVibe3_Hi = True Then
                        ' Raise-only update: with the box at "3" and a reading of 4, the box
                        ' becomes "4"; a later reading of 2 leaves it at "4".
                        If MyGameVibeData_Combined._GameVibeData_03._Value > txt_Hi_Vibe3_GameLimits.Text Then
                            ' Writing the box raises txt_Hi_Vibe3_GameLimits_TextChanged, which
                            ' re-validates the text and re-evaluates the save button.
                            txt_Hi_Vibe3_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_03._Value.ToString
                        End If
                    Else

                        ' When the Hi flag is False, the same larger-than test and copy are
                        ' applied to the channel's Low box instead.
                        If MyGameVibeData_Combined._GameVibeData_03._Value > txt_Low_Vibe3_GameLimits.Text Then
                            txt_Low_Vibe3_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_03._Value.ToString
                        End If

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same capture rule as channel 3, using reading _GameVibeData_04 and channel 4's capture flag,
    ''' Hi flag and boxes.
    ''' </summary>
    Private Sub txt_Vibe4_Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Vibe4_Input.TextChanged
        Try
            If CaptureHiLow = True Then
                If Struct_TuningCenter._GameVibe4_Capture = True Then
                    If Struct_TuningCenter._GameVibe4_Hi = True Then
                        ' Writing the Hi box here also runs txt_Hi_Vibe4_GameLimits_TextChanged
                        ' and so re-checks the save button.
                        If MyGameVibeData_Combined._GameVibeData_04._Value > txt_Hi_Vibe4_GameLimits.Text Then
                            txt_Hi_Vibe4_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_04._Value.ToString
                        End If
                    Else

                        If MyGameVibeData_Combined._GameVibeData_04._Value > txt_Low_Vibe4_GameLimits.Text Then
                            txt_Low_Vibe4_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_04._Value.ToString
                        End If

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same capture rule for channel 5, reading _GameVibeData_05 and updating
    ''' txt_Hi_Vibe5_GameLimits or txt_Low_Vibe5_GameLimits.
    ''' </summary>
    Private Sub txt_Vibe5_Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Vibe5_Input.TextChanged
        Try
            If CaptureHiLow = True Then
                If Struct_TuningCenter._GameVibe5_Capture = True Then
                    If Struct_TuningCenter._GameVibe5_Hi = True Then
                        If MyGameVibeData_Combined._GameVibeData_05._Value > txt_Hi_Vibe5_GameLimits.Text Then
                            txt_Hi_Vibe5_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_05._Value.ToString
                        End If
                    Else

                        If MyGameVibeData_Combined._GameVibeData_05._Value > txt_Low_Vibe5_GameLimits.Text Then
                            txt_Low_Vibe5_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_05._Value.ToString
                        End If

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same capture rule for channel 6, with _GameVibeData_06 and the channel 6 flags.
    ''' </summary>
    Private Sub txt_Vibe6_Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Vibe6_Input.TextChanged
        Try
            If CaptureHiLow = True Then
                If Struct_TuningCenter._GameVibe6_Capture = True Then
                    If Struct_TuningCenter._GameVibe6_Hi = True Then
                        If MyGameVibeData_Combined._GameVibeData_06._Value > txt_Hi_Vibe6_GameLimits.Text Then
                            txt_Hi_Vibe6_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_06._Value.ToString
                        End If
                    Else

                        If MyGameVibeData_Combined._GameVibeData_06._Value > txt_Low_Vibe6_GameLimits.Text Then
                            txt_Low_Vibe6_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_06._Value.ToString
                        End If

                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same capture rule for channel 7, with _GameVibeData_07 and the channel 7 flags.
    ''' </summary>
    Private Sub txt_Vibe7_Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Vibe7_Input.TextChanged
        Try
            If CaptureHiLow = True Then
                If Struct_TuningCenter._GameVibe7_Capture = True Then
                    If Struct_TuningCenter._GameVibe7_Hi = True Then
                        If MyGameVibeData_Combined._GameVibeData_07._Value > txt_Hi_Vibe7_GameLimits.Text Then
                            txt_Hi_Vibe7_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_07._Value.ToString
                        End If
                    Else

                        If MyGameVibeData_Combined._GameVibeData_07._Value > txt_Low_Vibe7_GameLimits.Text Then
                            txt_Low_Vibe7_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_07._Value.ToString
                        End If

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same capture rule for channel 8, with _GameVibeData_08 and the channel 8 flags.
    ''' </summary>
    Private Sub txt_Vibe8_Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Vibe8_Input.TextChanged
        Try
            If CaptureHiLow = True Then
                If Struct_TuningCenter._GameVibe8_Capture = True Then
                    If Struct_TuningCenter._GameVibe8_Hi = True Then
                        If MyGameVibeData_Combined._GameVibeData_08._Value > txt_Hi_Vibe8_GameLimits.Text Then
                            txt_Hi_Vibe8_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_08._Value.ToString
                        End If
                    Else

                        If MyGameVibeData_Combined._GameVibeData_08._Value > txt_Low_Vibe8_GameLimits.Text Then
                            txt_Low_Vibe8_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_08._Value.ToString
                        End If

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same capture rule for channel 9, with _GameVibeData_09 and the channel 9 flags; exceptions
    ''' are dropped the same way.
    ''' </summary>
    Private Sub txt_Vibe9_Input_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Vibe9_Input.TextChanged
        Try
            If CaptureHiLow = True Then
                If Struct_TuningCenter._GameVibe9_Capture = True Then
                    If Struct_TuningCenter._GameVibe9_Hi = True Then
                        If MyGameVibeData_Combined._GameVibeData_09._Value > txt_Hi_Vibe9_GameLimits.Text Then
                            txt_Hi_Vibe9_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_09._Value.ToString
                        End If
                    Else

                        If MyGameVibeData_Combined._GameVibeData_09._Value > txt_Low_Vibe9_GameLimits.Text Then
                            txt_Low_Vibe9_GameLimits.Text = MyGameVibeData_Combined._GameVibeData_09._Value.ToString
                        End If

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the whole form to a locked, zeroed state before loading the newly chosen game, so
    ''' nothing from the previous game survives into the next one.
    ''' </summary>
    Private Sub cbo_GameSelected_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_GameSelected.SelectedIndexChanged
        btn_SaveNewLimits.Enabled = False
        btn_CaptureHiLowLimits.Enabled = False

        ' Capture is stopped before any input box is reset, so the "0" written to each input box
        ' below is ignored by the channel handlers rather than captured.
        CaptureHiLow = False
        btn_CaptureHiLowLimits.Text = "Capture Hi Low"
        ' The clear button is disabled before the limit boxes are zeroed. Each zeroing then runs a
        ' Hi box TextChanged handler whose SetSaveButton call sees the disabled clear button and
        ' keeps saving off.
        btn_ClearHiLowLimits.Enabled = False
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

        ' All eighteen limits start from "0" so the Hi and Low boxes always hold numeric text
        ' before Load_HiLow fills them.
        txt_Hi_Vibe1_GameLimits.Text = "0"
        txt_Low_Vibe1_GameLimits.Text = "0"
        txt_Hi_Vibe2_GameLimits.Text = "0"
        txt_Low_Vibe2_GameLimits.Text = "0"
        txt_Hi_Vibe3_GameLimits.Text = "0"
        txt_Low_Vibe3_GameLimits.Text = "0"
        txt_Hi_Vibe4_GameLimits.Text = "0"
        txt_Low_Vibe4_GameLimits.Text = "0"
        txt_Hi_Vibe5_GameLimits.Text = "0"
        txt_Low_Vibe5_GameLimits.Text = "0"
        txt_Hi_Vibe6_GameLimits.Text = "0"
        txt_Low_Vibe6_GameLimits.Text = "0"
        txt_Hi_Vibe7_GameLimits.Text = "0"
        txt_Low_Vibe7_GameLimits.Text = "0"
        txt_Hi_Vibe8_GameLimits.Text = "0"
        txt_Low_Vibe8_GameLimits.Text = "0"
        txt_Hi_Vibe9_GameLimits.Text = "0"
        txt_Low_Vibe9_GameLimits.Text = "0"

        ' Each of these assignments fires the input TextChanged handlers, which return at once
        ' because CaptureHiLow is already False.
        txt_Vibe1_Input.Text = "0"
        txt_Vibe2_Input.Text = "0"
        txt_Vibe3_Input.Text = "0"
        txt_Vibe4_Input.Text = "0"
        txt_Vibe5_Input.Text = "0"
        txt_Vibe6_Input.Text = "0"
        txt_Vibe7_Input.Text = "0"
        txt_Vibe8_Input.Text = "0"
        txt_Vibe9_Input.Text = "0"

        ' "-" is the list's placeholder entry: everything stays zeroed and disabled, and the
        ' capture button remains off.
        If cbo_GameSelected.SelectedItem.ToString = "-" Then
            Exit Sub
        End If

        ' The game name shown in the list is the key passed to Load_HiLow.
        Call Load_HiLow(cbo_GameSelected.SelectedItem.ToString)
        ' Capture is enabled only after the limits have loaded, so a capture cannot start on a
        ' game whose stored limits are not yet shown.
        btn_CaptureHiLowLimits.Enabled = True
    End Sub
    ''' <summary>
    ''' Keeps frm_GameVibe's game list on the same entry whenever the selection is committed here.
    ''' Only the index is copied, so both lists must hold the games in the same order.
    ''' </summary>
    Private Sub cbo_GameSelected_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_GameSelected.SelectionChangeCommitted
        ' The copy is skipped when both lists already point at the same index.
        If frm_GameVibe.cbo_GameNameList.SelectedIndex <> cbo_GameSelected.SelectedIndex Then
            frm_GameVibe.cbo_GameNameList.SelectedIndex = cbo_GameSelected.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' Recomputes whether btn_SaveNewLimits may be used. Each of the eighteen limit boxes must pass
    ''' and any single failure clears Can_Activate, so all boxes are checked before the button is
    ''' set.
    ''' </summary>
    Private Sub SetSaveButton()
        Dim Can_Activate As Boolean = True

        ' While the clear button is disabled, for instance right after a game change, saving is
        ' forced off regardless of what the boxes contain.
        If btn_ClearHiLowLimits.Enabled = False Then
            btn_SaveNewLimits.Enabled = False
            Exit Sub
        End If

        ' IsNumeric accepts "2." as a number, so a second test rejects a trailing dot: "2.5"
        ' passes, while "2." and "" both block saving.
        If IsNumeric(txt_Hi_Vibe1_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                ' The Substring call is reached only for numeric text, which is never empty. The
                ' surrounding Try discards any exception, leaving Can_Activate unchanged.
                If txt_Hi_Vibe1_GameLimits.Text.Substring(txt_Hi_Vibe1_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try

        End If
        If IsNumeric(txt_Low_Vibe1_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Low_Vibe1_GameLimits.Text.Substring(txt_Low_Vibe1_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try

        End If

        If IsNumeric(txt_Hi_Vibe2_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Hi_Vibe2_GameLimits.Text.Substring(txt_Hi_Vibe2_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If
        If IsNumeric(txt_Low_Vibe2_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Low_Vibe2_GameLimits.Text.Substring(txt_Low_Vibe2_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If
        If IsNumeric(txt_Hi_Vibe3_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Hi_Vibe3_GameLimits.Text.Substring(txt_Hi_Vibe3_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If
        If IsNumeric(txt_Low_Vibe3_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Low_Vibe3_GameLimits.Text.Substring(txt_Low_Vibe3_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If

        If IsNumeric(txt_Hi_Vibe4_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Hi_Vibe4_GameLimits.Text.Substring(txt_Hi_Vibe4_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If
        If IsNumeric(txt_Low_Vibe4_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Low_Vibe4_GameLimits.Text.Substring(txt_Low_Vibe4_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If

        If IsNumeric(txt_Hi_Vibe5_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Hi_Vibe5_GameLimits.Text.Substring(txt_Hi_Vibe5_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If
        If IsNumeric(txt_Low_Vibe5_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Low_Vibe5_GameLimits.Text.Substring(txt_Low_Vibe5_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If

        If IsNumeric(txt_Hi_Vibe6_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Hi_Vibe6_GameLimits.Text.Substring(txt_Hi_Vibe6_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If
        If IsNumeric(txt_Low_Vibe6_GameLimits.Text) = False Then
            Can_Activate = False
        Else
            Try
                If txt_Low_Vibe6_GameLimits.Text.Substring(txt_Low_Vibe6_GameLimits.Text.Length - 1, 1) = "." Then
                    Can_Activate = False
                End If
            Catch ex As Exception

            End Try
        End If

        ' Channels 7 to 9 apply the same two tests in a loop, using EndsWith instead of Substring,
        ' which also works on empty text.
        For Each Limit As TextBox In {txt_Hi_Vibe7_GameLimits, txt_Low_Vibe7_GameLimits, txt_Hi_Vibe8_GameLimits, txt_Low_Vibe8_GameLimits, txt_Hi_Vibe9_GameLimits, txt_Low_Vibe9_GameLimits}
            If IsNumeric(Limit.Text) = False OrElse Limit.Text.EndsWith(".") Then
                Can_Activate = False
            End If
        Next

        ' The button ends up enabled only when every box passed both tests.
        If Can_Activate = True Then
            btn_SaveNewLimits.Enabled = True
        Else
            btn_SaveNewLimits.Enabled = False
        End If

    End Sub
    'Tricks : Only allow number,"." and delete
    Private Function IsRejectedKey_Low(ByVal MyChar As Char) As Boolean
        ' True means reject the key. Handlers assign it to e.Handled,
        ' which drops the character before it reaches the box. This version also lets a minus sign
        ' through.
        If Char.IsDigit(MyChar) = True Or MyChar = "." Or MyChar = Convert.ToChar(Keys.Back) Or MyChar = "-" Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Key filter for Hi boxes: like IsRejectedKey_Low but without the minus sign, so only digits,
    ''' "." and Backspace get through. A repeated dot is not stopped here; the TextChanged handler
    ''' deals with it.
    ''' </summary>
    Private Function IsRejectedKey_Hi(ByVal MyChar As Char) As Boolean
        If Char.IsDigit(MyChar) = True Or MyChar = "." Or MyChar = Convert.ToChar(Keys.Back) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Setting e.Handled to True discards the character, so rejected keys never reach the box.
    ''' </summary>
    Private Sub txt_Hi_Vibe1_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe1_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Repairs the Hi box text after every change, then re-evaluates saving. Each repair assigns
    ''' Text and re-enters this handler once, and the nested call stops because "0." and "0" pass
    ''' every check.
    ''' </summary>
    Private Sub txt_Hi_Vibe1_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe1_GameLimits.TextChanged
        ' A lone "." is expanded to "0." so the box holds numeric text while the user keeps typing
        ' decimals.
        If txt_Hi_Vibe1_GameLimits.Text = "." Then
            txt_Hi_Vibe1_GameLimits.Text = "0."
            ' Assigning Text moves the caret to the start, so it is put back at the end to let
            ' typing continue naturally.
            txt_Hi_Vibe1_GameLimits.Select(txt_Hi_Vibe1_GameLimits.Text.Length, 0)
        End If

        ' Text that is not a number resets to "0". For example, typing another dot into "1.2"
        ' gives "1.2.", which IsNumeric rejects. An empty box is left empty, and SetSaveButton
        ' then keeps saving off.
        If IsNumeric(txt_Hi_Vibe1_GameLimits.Text) = False And txt_Hi_Vibe1_GameLimits.Text <> "" Then
            txt_Hi_Vibe1_GameLimits.Text = "0"
            txt_Hi_Vibe1_GameLimits.Select(txt_Hi_Vibe1_GameLimits.Text.Length, 0)
        End If

        If txt_Hi_Vibe1_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe1_GameLimits.Text) Then
            ' The text itself is kept, so "2.7" stays as typed.
            If CDbl(txt_Hi_Vibe1_GameLimits.Text) < 0 Then
                ' The key filter blocks "-", so a negative value can only come from text that did
                ' not pass through it. Such values are clamped to "0".
                txt_Hi_Vibe1_GameLimits.Text = "0"
                txt_Hi_Vibe1_GameLimits.Select(txt_Hi_Vibe1_GameLimits.Text.Length, 0)
            End If
        End If
        ' Called after every repair, so the save button always reflects the text the box finally
        ' holds.
        Call SetSaveButton()
    End Sub

    ''' <summary>
    ''' Channel 2's Hi box uses the same Hi key filter, so minus signs are refused.
    ''' </summary>
    Private Sub txt_Hi_Vibe2_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe2_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same repair sequence as channel 1: a lone dot becomes "0.", non-numeric text becomes "0",
    ''' negative values become "0", then the save button is re-checked.
    ''' </summary>
    Private Sub txt_Hi_Vibe2_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe2_GameLimits.TextChanged
        If txt_Hi_Vibe2_GameLimits.Text = "." Then
            txt_Hi_Vibe2_GameLimits.Text = "0."
            txt_Hi_Vibe2_GameLimits.Select(txt_Hi_Vibe2_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Hi_Vibe2_GameLimits.Text) = False And txt_Hi_Vibe2_GameLimits.Text <> "" Then
            txt_Hi_Vibe2_GameLimits.Text = "0"
            txt_Hi_Vibe2_GameLimits.Select(txt_Hi_Vibe2_GameLimits.Text.Length, 0)
        End If

        If txt_Hi_Vibe2_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe2_GameLimits.Text) Then
            If CDbl(txt_Hi_Vibe2_GameLimits.Text) < 0 Then
                txt_Hi_Vibe2_GameLimits.Text = "0"
                txt_Hi_Vibe2_GameLimits.Select(txt_Hi_Vibe2_GameLimits.Text.Length, 0)
            End If
        End If
        Call SetSaveButton()
    End Sub

    ''' <summary>
    ''' Channel 3's Hi box is also written by the capture handler, and those writes go through the
    ''' TextChanged repairs below as well.
    ''' </summary>
    Private Sub txt_Hi_Vibe3_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe3_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same repair sequence as channel 1; each replacement re-enters this handler once before
    ''' SetSaveButton runs.
    ''' </summary>
    Private Sub txt_Hi_Vibe3_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe3_GameLimits.TextChanged
        If txt_Hi_Vibe3_GameLimits.Text = "." Then
            txt_Hi_Vibe3_GameLimits.Text = "0."
            txt_Hi_Vibe3_GameLimits.Select(txt_Hi_Vibe3_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Hi_Vibe3_GameLimits.Text) = False And txt_Hi_Vibe3_GameLimits.Text <> "" Then
            txt_Hi_Vibe3_GameLimits.Text = "0"
            txt_Hi_Vibe3_GameLimits.Select(txt_Hi_Vibe3_GameLimits.Text.Length, 0)
        End If

        If txt_Hi_Vibe3_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe3_GameLimits.Text) Then
            If CDbl(txt_Hi_Vibe3_GameLimits.Text) < 0 Then
                txt_Hi_Vibe3_GameLimits.Text = "0"
                txt_Hi_Vibe3_GameLimits.Select(txt_Hi_Vibe3_GameLimits.Text.Length, 0)
            End If
        End If
        Call SetSaveButton()
    End Sub

    ''' <summary>
    ''' Same Hi key filter for channel 4.
    ''' </summary>
    Private Sub txt_Hi_Vibe4_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe4_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same repair sequence for channel 4; an empty box stays empty and keeps saving disabled.
    ''' </summary>
    Private Sub txt_Hi_Vibe4_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe4_GameLimits.TextChanged
        If txt_Hi_Vibe4_GameLimits.Text = "." Then
            txt_Hi_Vibe4_GameLimits.Text = "0."
            txt_Hi_Vibe4_GameLimits.Select(txt_Hi_Vibe4_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Hi_Vibe4_GameLimits.Text) = False And txt_Hi_Vibe4_GameLimits.Text <> "" Then
            txt_Hi_Vibe4_GameLimits.Text = "0"
            txt_Hi_Vibe4_GameLimits.Select(txt_Hi_Vibe4_GameLimits.Text.Length, 0)
        End If

        If txt_Hi_Vibe4_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe4_GameLimits.Text) Then
            If CDbl(txt_Hi_Vibe4_GameLimits.Text) < 0 Then
                txt_Hi_Vibe4_GameLimits.Text = "0"
                txt_Hi_Vibe4_GameLimits.Select(txt_Hi_Vibe4_GameLimits.Text.Length, 0)
            End If
        End If
        Call SetSaveButton()
    End Sub

    ''' <summary>
    ''' Same Hi key filter for channel 5.
    ''' </summary>
    Private Sub txt_Hi_Vibe5_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe5_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same repair sequence for channel 5, ending with the save button check that all limit boxes
    ''' share.
    ''' </summary>
    Private Sub txt_Hi_Vibe5_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe5_GameLimits.TextChanged
        If txt_Hi_Vibe5_GameLimits.Text = "." Then
            txt_Hi_Vibe5_GameLimits.Text = "0."
            txt_Hi_Vibe5_GameLimits.Select(txt_Hi_Vibe5_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Hi_Vibe5_GameLimits.Text) = False And txt_Hi_Vibe5_GameLimits.Text <> "" Then
            txt_Hi_Vibe5_GameLimits.Text = "0"
            txt_Hi_Vibe5_GameLimits.Select(txt_Hi_Vibe5_GameLimits.Text.Length, 0)
        End If

        If txt_Hi_Vibe5_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe5_GameLimits.Text) Then
            If CDbl(txt_Hi_Vibe5_GameLimits.Text) < 0 Then
                txt_Hi_Vibe5_GameLimits.Text = "0"
                txt_Hi_Vibe5_GameLimits.Select(txt_Hi_Vibe5_GameLimits.Text.Length, 0)
            End If
        End If
        Call SetSaveButton()
    End Sub

End Class
