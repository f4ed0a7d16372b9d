' Keeps the upper and lower game-limit text boxes holding usable numbers, and lets the form be
' dragged and put away. Each limit box filters keystrokes through IsRejectedKey_Hi or
' IsRejectedKey_Low. On every text change it then rewrites partial or bad input in a fixed order
' and calls SetSaveButton. Upper limits are held at 0 or above; lower limits are held at -1 or
' above, with a leading minus allowed. The mouse handlers share frm_drag, frm_mousey, frm_point
' and frm_mousex to move the form with the cursor, and both the closing event and the close button
' stop frm_GameVibe's print timer and call Save_HiLow_Buttons.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math
Imports GameVibe_PluginAPI
Imports System.Runtime.Serialization.Formatters.Binary



Partial Public Class frm_HiLow
    Inherits System.Windows.Forms.Form

#Region "Hi Vibe Game Limits"

    ''' <summary>
    ''' A key is dropped when IsRejectedKey_Hi returns True, because setting e.Handled keeps the
    ''' character out of the box.
    ''' </summary>
    Private Sub txt_Hi_Vibe6_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe6_GameLimits.KeyPress
        ' IsRejectedKey_Hi is shared by the Vibe6 to Vibe9 upper-limit boxes, so changing which
        ' keys it accepts changes all four at once. Text pasted or set from code does not go
        ' through this filter, which is why TextChanged still validates.
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Normalizes the upper limit in three ordered steps, each of which may rewrite Text. Assigning
    ''' a different Text raises TextChanged again, so a rewrite re-enters this handler, which then
    ''' sees the corrected value and finds nothing more to change.
    ''' </summary>
    Private Sub txt_Hi_Vibe6_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe6_GameLimits.TextChanged

        ' Handled before the numeric check so the typed point survives: "." becomes "0.", and a
        ' following "5" gives "0.5".
        If txt_Hi_Vibe6_GameLimits.Text = "." Then
            txt_Hi_Vibe6_GameLimits.Text = "0."
            ' Assigning Text moves the caret to the start; putting it at the end lets the next
            ' keystroke append instead of inserting before the new text.
            txt_Hi_Vibe6_GameLimits.Select(txt_Hi_Vibe6_GameLimits.Text.Length, 0)
        End If

        ' Empty text is left alone so the box can be cleared; any other text that does not parse,
        ' such as a pasted "1.2.3", is replaced by "0".
        If IsNumeric(txt_Hi_Vibe6_GameLimits.Text) = False And txt_Hi_Vibe6_GameLimits.Text <> "" Then
            txt_Hi_Vibe6_GameLimits.Text = "0"
            txt_Hi_Vibe6_GameLimits.Select(txt_Hi_Vibe6_GameLimits.Text.Length, 0)
        End If
        ' And does not short-circuit, so both tests are evaluated, but CDbl sits inside the If and
        ' only ever converts text that IsNumeric accepted.
        If txt_Hi_Vibe6_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe6_GameLimits.Text) = True Then
            ' A number below zero is replaced by "0".
            If CDbl(txt_Hi_Vibe6_GameLimits.Text) < 0 Then
                txt_Hi_Vibe6_GameLimits.Text = "0"
                txt_Hi_Vibe6_GameLimits.Select(txt_Hi_Vibe6_GameLimits.Text.Length, 0)
            End If
        End If

        ' Refreshed after every edit, including one that leaves the box empty, so the save button
        ' follows the current text.
        SetSaveButton()

    End Sub
    Private Sub txt_Hi_Vibe7_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe7_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe6 upper limit: "." becomes "0.", non-numeric text becomes "0", and
    ''' a number below zero becomes "0".
    ''' </summary>
    Private Sub txt_Hi_Vibe7_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe7_GameLimits.TextChanged

        If txt_Hi_Vibe7_GameLimits.Text = "." Then
            txt_Hi_Vibe7_GameLimits.Text = "0."
            txt_Hi_Vibe7_GameLimits.Select(txt_Hi_Vibe7_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Hi_Vibe7_GameLimits.Text) = False And txt_Hi_Vibe7_GameLimits.Text <> "" Then
            txt_Hi_Vibe7_GameLimits.Text = "0"
            txt_Hi_Vibe7_GameLimits.Select(txt_Hi_Vibe7_GameLimits.Text.Length, 0)
        End If
        ' A pasted "-2" parses as -2 and becomes "0", so once this step has run the upper limit
        ' never holds a negative value.
        If txt_Hi_Vibe7_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe7_GameLimits.Text) = True Then
            If CDbl(txt_Hi_Vibe7_GameLimits.Text) < 0 Then
                txt_Hi_Vibe7_GameLimits.Text = "0"
                txt_Hi_Vibe7_GameLimits.Select(txt_Hi_Vibe7_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
    Private Sub txt_Hi_Vibe8_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe8_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Identical to the Vibe6 and Vibe7 upper-limit handlers apart from the box it edits, so a
    ''' change to the rules has to be made in all four.
    ''' </summary>
    Private Sub txt_Hi_Vibe8_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe8_GameLimits.TextChanged

        If txt_Hi_Vibe8_GameLimits.Text = "." Then
            txt_Hi_Vibe8_GameLimits.Text = "0."
            txt_Hi_Vibe8_GameLimits.Select(txt_Hi_Vibe8_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Hi_Vibe8_GameLimits.Text) = False And txt_Hi_Vibe8_GameLimits.Text <> "" Then
            txt_Hi_Vibe8_GameLimits.Text = "0"
            txt_Hi_Vibe8_GameLimits.Select(txt_Hi_Vibe8_GameLimits.Text.Length, 0)
        End If
        If txt_Hi_Vibe8_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe8_GameLimits.Text) = True Then
            If CDbl(txt_Hi_Vibe8_GameLimits.Text) < 0 Then
                txt_Hi_Vibe8_GameLimits.Text = "0"
                txt_Hi_Vibe8_GameLimits.Select(txt_Hi_Vibe8_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
    Private Sub txt_Hi_Vibe9_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Hi_Vibe9_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Hi(e.KeyChar)
    End Sub
    Private Sub txt_Hi_Vibe9_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Hi_Vibe9_GameLimits.TextChanged

        If txt_Hi_Vibe9_GameLimits.Text = "." Then
            txt_Hi_Vibe9_GameLimits.Text = "0."
            txt_Hi_Vibe9_GameLimits.Select(txt_Hi_Vibe9_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Hi_Vibe9_GameLimits.Text) = False And txt_Hi_Vibe9_GameLimits.Text <> "" Then
            txt_Hi_Vibe9_GameLimits.Text = "0"
            txt_Hi_Vibe9_GameLimits.Select(txt_Hi_Vibe9_GameLimits.Text.Length, 0)
        End If
        ' Zero itself is kept, since "0" and "0.0" are not below 0.
        If txt_Hi_Vibe9_GameLimits.Text <> "" And IsNumeric(txt_Hi_Vibe9_GameLimits.Text) = True Then
            If CDbl(txt_Hi_Vibe9_GameLimits.Text) < 0 Then
                txt_Hi_Vibe9_GameLimits.Text = "0"
                txt_Hi_Vibe9_GameLimits.Select(txt_Hi_Vibe9_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
#End Region

#Region "Low Vibe Game Limits"
    ''' <summary>
    ''' A key is dropped when IsRejectedKey_Low returns True.
    ''' </summary>
    Private Sub txt_Low_Vibe1_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe1_GameLimits.KeyPress
        ' Uses IsRejectedKey_Low rather than the upper-limit filter; the TextChanged steps below
        ' treat "-" as valid partial input, which the upper-limit handlers never do.
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Normalizes the lower limit in four ordered steps: "." becomes "0.", unparseable text becomes
    ''' "0", a misplaced minus cuts the text back to "-", and a value below -1 becomes "-1". The
    ''' range kept is -1 and up; for example "-0.25" stays and "-7" becomes "-1".
    ''' </summary>
    Private Sub txt_Low_Vibe1_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe1_GameLimits.TextChanged

        If txt_Low_Vibe1_GameLimits.Text = "." Then
            txt_Low_Vibe1_GameLimits.Text = "0."
            txt_Low_Vibe1_GameLimits.Select(txt_Low_Vibe1_GameLimits.Text.Length, 0)
        End If

        ' A lone "-" is exempt from the reset because it is the first keystroke of any negative
        ' entry such as "-0.5"; without the exemption, typing a minus would immediately turn into
        ' "0".
        If IsNumeric(txt_Low_Vibe1_GameLimits.Text) = False And txt_Low_Vibe1_GameLimits.Text <> "" And txt_Low_Vibe1_GameLimits.Text <> "-" Then
            txt_Low_Vibe1_GameLimits.Text = "0"
            txt_Low_Vibe1_GameLimits.Select(txt_Low_Vibe1_GameLimits.Text.Length, 0)
        End If
        ' Apart from the lone sign, only text that passed the check above reaches here with a "-".
        ' If that "-" is not the first character, the whole text is replaced by "-", so a sign can
        ' only lead.
        If txt_Low_Vibe1_GameLimits.Text <> "-" And txt_Low_Vibe1_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe1_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe1_GameLimits.Text = "-"
                txt_Low_Vibe1_GameLimits.Select(txt_Low_Vibe1_GameLimits.Text.Length, 0)
            End If
        End If

        If txt_Low_Vibe1_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe1_GameLimits.Text) = True Then
            ' Compares the string with -1 through VB's implicit conversion to a number, with the
            ' same result as the CDbl in the other lower-limit handlers: "-2" gives -2, which is
            ' below -1 and becomes "-1".
            If txt_Low_Vibe1_GameLimits.Text < -1 Then
                txt_Low_Vibe1_GameLimits.Text = "-1"
                txt_Low_Vibe1_GameLimits.Select(txt_Low_Vibe1_GameLimits.Text.Length, 0)
            End If
        End If

        ' Reached even when the text is the lone "-", so the save button is refreshed for partial
        ' entries too.
        SetSaveButton()

    End Sub
    Private Sub txt_Low_Vibe2_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe2_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe1 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe2_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe2_GameLimits.TextChanged

        If txt_Low_Vibe2_GameLimits.Text = "." Then
            txt_Low_Vibe2_GameLimits.Text = "0."
            txt_Low_Vibe2_GameLimits.Select(txt_Low_Vibe2_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Low_Vibe2_GameLimits.Text) = False And txt_Low_Vibe2_GameLimits.Text <> "" And txt_Low_Vibe2_GameLimits.Text <> "-" Then
            txt_Low_Vibe2_GameLimits.Text = "0"
            txt_Low_Vibe2_GameLimits.Select(txt_Low_Vibe2_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe2_GameLimits.Text <> "-" And txt_Low_Vibe2_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe2_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe2_GameLimits.Text = "-"
                txt_Low_Vibe2_GameLimits.Select(txt_Low_Vibe2_GameLimits.Text.Length, 0)
            End If
        End If

        If txt_Low_Vibe2_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe2_GameLimits.Text) = True Then
            ' Fractions count as they are: "-1.4" is below -1 and is reset to "-1".
            If CDbl(txt_Low_Vibe2_GameLimits.Text) < -1 Then
                txt_Low_Vibe2_GameLimits.Text = "-1"
                txt_Low_Vibe2_GameLimits.Select(txt_Low_Vibe2_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
    Private Sub txt_Low_Vibe3_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe3_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe2 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe3_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe3_GameLimits.TextChanged

        If txt_Low_Vibe3_GameLimits.Text = "." Then
            txt_Low_Vibe3_GameLimits.Text = "0."
            txt_Low_Vibe3_GameLimits.Select(txt_Low_Vibe3_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Low_Vibe3_GameLimits.Text) = False And txt_Low_Vibe3_GameLimits.Text <> "" And txt_Low_Vibe3_GameLimits.Text <> "-" Then
            txt_Low_Vibe3_GameLimits.Text = "0"
            txt_Low_Vibe3_GameLimits.Select(txt_Low_Vibe3_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe3_GameLimits.Text <> "-" And txt_Low_Vibe3_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe3_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe3_GameLimits.Text = "-"
                txt_Low_Vibe3_GameLimits.Select(txt_Low_Vibe3_GameLimits.Text.Length, 0)
            End If
        End If

        ' -1 itself is kept because the test is strictly below -1; "-1.0" also stays as typed.
        If txt_Low_Vibe3_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe3_GameLimits.Text) = True Then
            If CDbl(txt_Low_Vibe3_GameLimits.Text) < -1 Then
                txt_Low_Vibe3_GameLimits.Text = "-1"
                txt_Low_Vibe3_GameLimits.Select(txt_Low_Vibe3_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
    Private Sub txt_Low_Vibe4_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe4_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe2 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe4_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe4_GameLimits.TextChanged

        ' After "." becomes "0.", the handler runs again for "0."; the later steps leave it as is,
        ' since it contains no minus and is not below -1.
        If txt_Low_Vibe4_GameLimits.Text = "." Then
            txt_Low_Vibe4_GameLimits.Text = "0."
            txt_Low_Vibe4_GameLimits.Select(txt_Low_Vibe4_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Low_Vibe4_GameLimits.Text) = False And txt_Low_Vibe4_GameLimits.Text <> "" And txt_Low_Vibe4_GameLimits.Text <> "-" Then
            txt_Low_Vibe4_GameLimits.Text = "0"
            txt_Low_Vibe4_GameLimits.Select(txt_Low_Vibe4_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe4_GameLimits.Text <> "-" And txt_Low_Vibe4_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe4_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe4_GameLimits.Text = "-"
                txt_Low_Vibe4_GameLimits.Select(txt_Low_Vibe4_GameLimits.Text.Length, 0)
            End If
        End If

        If txt_Low_Vibe4_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe4_GameLimits.Text) = True Then
            If CDbl(txt_Low_Vibe4_GameLimits.Text) < -1 Then
                txt_Low_Vibe4_GameLimits.Text = "-1"
                txt_Low_Vibe4_GameLimits.Select(txt_Low_Vibe4_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
    Private Sub txt_Low_Vibe5_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe5_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe2 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe5_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe5_GameLimits.TextChanged

        If txt_Low_Vibe5_GameLimits.Text = "." Then
            txt_Low_Vibe5_GameLimits.Text = "0."
            txt_Low_Vibe5_GameLimits.Select(txt_Low_Vibe5_GameLimits.Text.Length, 0)
        End If

        ' The "0" written here is inside the allowed range, so the minus and -1 checks that follow
        ' leave it unchanged.
        If IsNumeric(txt_Low_Vibe5_GameLimits.Text) = False And txt_Low_Vibe5_GameLimits.Text <> "" And txt_Low_Vibe5_GameLimits.Text <> "-" Then
            txt_Low_Vibe5_GameLimits.Text = "0"
            txt_Low_Vibe5_GameLimits.Select(txt_Low_Vibe5_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe5_GameLimits.Text <> "-" And txt_Low_Vibe5_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe5_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe5_GameLimits.Text = "-"
                txt_Low_Vibe5_GameLimits.Select(txt_Low_Vibe5_GameLimits.Text.Length, 0)
            End If
        End If

        If txt_Low_Vibe5_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe5_GameLimits.Text) = True Then
            If CDbl(txt_Low_Vibe5_GameLimits.Text) < -1 Then
                txt_Low_Vibe5_GameLimits.Text = "-1"
                txt_Low_Vibe5_GameLimits.Select(txt_Low_Vibe5_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub

    Private Sub txt_Low_Vibe6_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe6_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe2 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe6_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe6_GameLimits.TextChanged

        If txt_Low_Vibe6_GameLimits.Text = "." Then
            txt_Low_Vibe6_GameLimits.Text = "0."
            txt_Low_Vibe6_GameLimits.Select(txt_Low_Vibe6_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Low_Vibe6_GameLimits.Text) = False And txt_Low_Vibe6_GameLimits.Text <> "" And txt_Low_Vibe6_GameLimits.Text <> "-" Then
            txt_Low_Vibe6_GameLimits.Text = "0"
            txt_Low_Vibe6_GameLimits.Select(txt_Low_Vibe6_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe6_GameLimits.Text <> "-" And txt_Low_Vibe6_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe6_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe6_GameLimits.Text = "-"
                txt_Low_Vibe6_GameLimits.Select(txt_Low_Vibe6_GameLimits.Text.Length, 0)
            End If
        End If

        ' Positive values have no ceiling here; only the floor of -1 is applied, so "250" stays as
        ' typed.
        If txt_Low_Vibe6_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe6_GameLimits.Text) = True Then
            If CDbl(txt_Low_Vibe6_GameLimits.Text) < -1 Then
                txt_Low_Vibe6_GameLimits.Text = "-1"
                txt_Low_Vibe6_GameLimits.Select(txt_Low_Vibe6_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
    Private Sub txt_Low_Vibe7_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe7_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe2 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe7_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe7_GameLimits.TextChanged

        If txt_Low_Vibe7_GameLimits.Text = "." Then
            txt_Low_Vibe7_GameLimits.Text = "0."
            txt_Low_Vibe7_GameLimits.Select(txt_Low_Vibe7_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Low_Vibe7_GameLimits.Text) = False And txt_Low_Vibe7_GameLimits.Text <> "" And txt_Low_Vibe7_GameLimits.Text <> "-" Then
            txt_Low_Vibe7_GameLimits.Text = "0"
            txt_Low_Vibe7_GameLimits.Select(txt_Low_Vibe7_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe7_GameLimits.Text <> "-" And txt_Low_Vibe7_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe7_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe7_GameLimits.Text = "-"
                txt_Low_Vibe7_GameLimits.Select(txt_Low_Vibe7_GameLimits.Text.Length, 0)
            End If
        End If

        If txt_Low_Vibe7_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe7_GameLimits.Text) = True Then
            If CDbl(txt_Low_Vibe7_GameLimits.Text) < -1 Then
                txt_Low_Vibe7_GameLimits.Text = "-1"
                txt_Low_Vibe7_GameLimits.Select(txt_Low_Vibe7_GameLimits.Text.Length, 0)
            End If
        End If

        ' As in every limit handler, SetSaveButton runs last so it sees the text after all
        ' corrections.
        SetSaveButton()

    End Sub
    Private Sub txt_Low_Vibe8_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe8_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe2 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe8_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe8_GameLimits.TextChanged

        If txt_Low_Vibe8_GameLimits.Text = "." Then
            txt_Low_Vibe8_GameLimits.Text = "0."
            txt_Low_Vibe8_GameLimits.Select(txt_Low_Vibe8_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Low_Vibe8_GameLimits.Text) = False And txt_Low_Vibe8_GameLimits.Text <> "" And txt_Low_Vibe8_GameLimits.Text <> "-" Then
            txt_Low_Vibe8_GameLimits.Text = "0"
            txt_Low_Vibe8_GameLimits.Select(txt_Low_Vibe8_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe8_GameLimits.Text <> "-" And txt_Low_Vibe8_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe8_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe8_GameLimits.Text = "-"
                txt_Low_Vibe8_GameLimits.Select(txt_Low_Vibe8_GameLimits.Text.Length, 0)
            End If
        End If

        ' Empty text skips the floor check, so clearing the box leaves it empty rather than
        ' writing "0" or "-1".
        If txt_Low_Vibe8_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe8_GameLimits.Text) = True Then
            If CDbl(txt_Low_Vibe8_GameLimits.Text) < -1 Then
                txt_Low_Vibe8_GameLimits.Text = "-1"
                txt_Low_Vibe8_GameLimits.Select(txt_Low_Vibe8_GameLimits.Text.Length, 0)
            End If
        End If

        SetSaveButton()

    End Sub
    Private Sub txt_Low_Vibe9_GameLimits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Low_Vibe9_GameLimits.KeyPress
        e.Handled = IsRejectedKey_Low(e.KeyChar)
    End Sub
    ''' <summary>
    ''' Same sequence as the Vibe2 lower limit.
    ''' </summary>
    Private Sub txt_Low_Vibe9_GameLimits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Low_Vibe9_GameLimits.TextChanged

        If txt_Low_Vibe9_GameLimits.Text = "." Then
            txt_Low_Vibe9_GameLimits.Text = "0."
            txt_Low_Vibe9_GameLimits.Select(txt_Low_Vibe9_GameLimits.Text.Length, 0)
        End If

        If IsNumeric(txt_Low_Vibe9_GameLimits.Text) = False And txt_Low_Vibe9_GameLimits.Text <> "" And txt_Low_Vibe9_GameLimits.Text <> "-" Then
            txt_Low_Vibe9_GameLimits.Text = "0"
            txt_Low_Vibe9_GameLimits.Select(txt_Low_Vibe9_GameLimits.Text.Length, 0)
        End If
        If txt_Low_Vibe9_GameLimits.Text <> "-" And txt_Low_Vibe9_GameLimits.Text.Contains("-") Then
            If txt_Low_Vibe9_GameLimits.Text.StartsWith("-") = False Then
                txt_Low_Vibe9_GameLimits.Text = "-"
                txt_Low_Vibe9_GameLimits.Select(txt_Low_Vibe9_GameLimits.Text.Length, 0)
            End If
        End If

        If txt_Low_Vibe9_GameLimits.Text <> "" And IsNumeric(txt_Low_Vibe9_GameLimits.Text) = True Then
            If CDbl(txt_Low_Vibe9_GameLimits.Text) < -1 Then
                txt_Low_Vibe9_GameLimits.Text = "-1"
                txt_Low_Vibe9_GameLimits.Select(txt_Low_Vibe9_GameLimits.Text.Length, 0)
            End If
        End If

        ' Each lower-limit box from Vibe1 to Vibe9 has its own copy of these steps, so an edit to
        ' the rules must be repeated in all nine.
        SetSaveButton()

    End Sub
#End Region

#Region "Form Drag Events"
    ''' <summary>
    ''' Runs the same two steps as btn_Close_Click, so closing the form by any route still stops the
    ''' print timer first and then calls Save_HiLow_Buttons.
    ''' </summary>
    Private Sub frm_HiLow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        frm_GameVibe.tmr_PrintToForm.Enabled = False
        Save_HiLow_Buttons()
    End Sub
    ''' <summary>
    ''' Stores the vertical distance from the form's top edge to the cursor in screen coordinates,
    ''' so MouseMove can keep that distance while dragging; for example, cursor Y 300 with Top 280
    ''' stores 20.
    ''' </summary>
    Private Sub frm_HiLow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        frm_drag = True
        frm_mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub frm_HiLow_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' While dragging, Top follows the cursor minus the stored offset, so cursor Y 350 puts Top
        ' at 330 in the example above. Left is derived from frm_point.X plus frm_mousex, which
        ' these handlers read but never set.
        If frm_drag Then
            Me.Top = Cursor.Position.Y - frm_mousey
            Me.Left = Cursor.Position.X - frm_mousex - frm_point.X
        Else
            ' Updated only while not dragging, so the grab point stays at its value from just
            ' before the button went down; for example, frm_point.X 40 with cursor X 500 sets Left
            ' to 460 minus frm_mousex.
            frm_point = PointToClient(MousePosition)
        End If
    End Sub
    Private Sub frm_HiLow_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Ends the drag; the next move goes back to tracking frm_point.
        frm_drag = False
    End Sub
    ''' <summary>
    ''' Hides the form by making it fully transparent instead of closing it, so FormClosing does not
    ''' fire and its timer and save steps are repeated here. The form and its text boxes stay loaded
    ''' with their current values.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        frm_GameVibe.tmr_PrintToForm.Enabled = False
        Save_HiLow_Buttons()
        Me.Opacity = 0.0
        btn_Focus.Focus()
    End Sub
#End Region

End Class
