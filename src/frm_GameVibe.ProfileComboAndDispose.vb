' Handles the profile editor's events for the game form. Committing a profile applies it to the
' selected game, and opening the profile list runs a save check first. A dashed label mutes the
' first vibe channel, gear letters become numbers, and Dispose releases the designer components.
Imports Microsoft.DirectX.DirectSound
Partial Public Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Sub cb_SelectedProfile_ProfileEditor_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_SelectedProfile_ProfileEditor.SelectionChangeCommitted
        ' Both combo boxes use "-" to mean no selection, so nothing is applied unless a real game
        ' and profile are chosen.
        If cbo_GameNameList.SelectedItem.ToString <> "-" And cb_SelectedProfile_ProfileEditor.SelectedItem.ToString <> "-" Then
            GameProfileChanged(cbo_GameNameList.SelectedItem.ToString)
            ' While the game manager's game runs, the chosen profile is linked to its profile.
            If GameStarted Then SaveGM_Link(cbo_GameNameList.Text, GameManager_ProfileName, cb_SelectedProfile_ProfileEditor.Text)
        End If
    End Sub
    Private Sub lbl_GameVibe1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_GameVibe1.TextChanged
        ' The dashed text marks an empty slot, so the button shows off and the vibe is muted. Any
        ' other text leaves the state unchanged.
        If lbl_GameVibe1.Text = "---------" Then
            btn_GameVive1_OnOff.Tag = "Off"
            btn_GameVive1_OnOff.BackgroundImage = My.Resources.Speaker_Small_Off
            MyProfileSettings._MutedVibe_01 = True
        End If
    End Sub
    ''' <summary>
    ''' Matching ignores case, so "N" gives "0" and "r" gives "-1". Any other input, such as "3", is
    ''' returned unchanged.
    ''' </summary>
    Public Function FixGearShift(ByVal Input As String) As String
        If Input.ToLower = "n" Then
            Input = "0"
        End If
        If Input.ToLower = "r" Then
            Input = "-1"
        End If
        Return Input
    End Function
    Private Sub cb_SelectedProfile_ProfileEditor_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_SelectedProfile_ProfileEditor.DropDown
        ' Runs as the list opens, before the user can pick a different profile.
        If cbo_GameNameList.Text <> "-" Then
            SaveProfileCheck(cbo_GameNameList.Text, cb_SelectedProfile_ProfileEditor.Text)
        End If
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form is still disposed if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
