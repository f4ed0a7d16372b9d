''' <summary>
''' Dialog that takes a profile name and, depending on Action, copies or renames the profile file
''' currently selected on frm_GameVibe, then reloads that form's profile list and selects the new
''' name. OK does the file work and closes only on success; every failure leaves the dialog open.
''' Closing by any route re-enables frm_GameVibe. The form and its title label share the drag
''' fields, so the window can be moved by dragging either one.
''' </summary>
Public Class frm_NameInput
    ''' <summary>
    ''' Only "Copy" and "Rename" change files; any other value makes OK just close the dialog.
    ''' </summary>
    Public Action As String = ""
    Private frm_drag As Boolean
    Private frm_mousex As Integer
    Private frm_mousey As Integer
    ''' <summary>
    ''' Cursor position in form client coordinates, caught while not dragging and used as the
    ''' horizontal grip offset.
    ''' </summary>
    Private frm_point As Point
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub frmNameInput_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frm_GameVibe.Enabled = True
    End Sub

    Private Sub btn_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        btn_Focus.Focus()
        Try
            Dim FileName As String = txtNameBox.Text
            Dim OldFileName As String = ""
            ' An empty name returns early and leaves the dialog open.
            If FileName = "" Then Exit Sub
            If Action = "Copy" Then
                ' Example: game "Space Race" and name "Fast" give "SpaceRace_Fast.pro" in
                ' SavePath_GameVibe\GameProfiles\Profiles\SpaceRace\.
                FileName = frm_GameVibe.cbo_GameNameList.Text.Replace(" ", "") & "_" & FileName & ".pro"
                OldFileName = frm_GameVibe.cbo_GameNameList.Text.Replace(" ", "") & "_" & frm_GameVibe.cb_SelectedProfile_ProfileEditor.Text & ".pro"
                FileName = SavePath_GameVibe & "\GameProfiles\Profiles\" & Replace(frm_GameVibe.cbo_GameNameList.Text, " ", "") & "\" & FileName
                OldFileName = SavePath_GameVibe & "\GameProfiles\Profiles\" & Replace(frm_GameVibe.cbo_GameNameList.Text, " ", "") & "\" & OldFileName
                Try
                    ' CopyFile does not overwrite here, so an existing target throws. Any
                    ' exception is reported as a duplicate name.
                    My.Computer.FileSystem.CopyFile(OldFileName, FileName)
                Catch ex As Exception
                    MessageBox.Show("A profile with that name already exists." & vbCrLf & "Please try another name.", "Profile Exists", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End Try
                LoadProfileNames(frm_GameVibe.cbo_GameNameList.Text.ToString())
                ' The raw typed text is selected, so the list entries must be bare profile names
                ' without prefix or extension.
                frm_GameVibe.cb_SelectedProfile_ProfileEditor.SelectedItem = txtNameBox.Text
                GameProfileChanged(frm_GameVibe.cbo_GameNameList.Text)
            ElseIf Action = "Rename" Then
                FileName = frm_GameVibe.cbo_GameNameList.Text.Replace(" ", "") & "_" & FileName & ".pro"
                OldFileName = frm_GameVibe.cbo_GameNameList.Text.Replace(" ", "") & "_" & frm_GameVibe.cb_SelectedProfile_ProfileEditor.Text & ".pro"
                OldFileName = SavePath_GameVibe & "\GameProfiles\Profiles\" & Replace(frm_GameVibe.cbo_GameNameList.Text, " ", "") & "\" & OldFileName
                ' RenameFile takes only the new file name, not a path, which is why FileName gets
                ' no folder prefix. Its exceptions go to the outer handler.
                My.Computer.FileSystem.RenameFile(OldFileName, FileName)
                LoadProfileNames(frm_GameVibe.cbo_GameNameList.Text.ToString())
                frm_GameVibe.cb_SelectedProfile_ProfileEditor.SelectedItem = txtNameBox.Text
                GameProfileChanged(frm_GameVibe.cbo_GameNameList.Text)
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox("Please type a valid Name")
            Exit Sub
        End Try
    End Sub

    Private Sub txtNameBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameBox.KeyPress
        Select Case e.KeyChar
            ' Letters, digits and space fall through this empty case and are accepted.
            Case "A"c To "Z"c, "a"c To "z"c, "0"c To "9"c, " "c
            Case Else
                ' Codes of 32 and below, such as backspace (8), still pass so editing keys work.
                ' Every other character is swallowed.
                If Convert.ToInt32(e.KeyChar) > 32 Then
                    e.Handled = True
                End If
        End Select
    End Sub
    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub


    Private Sub frmNameInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub
    Private Sub frmNameInput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        frm_drag = True
        ' Stores the cursor's vertical distance from the form top, so the grip point stays fixed
        ' while moving.
        frm_mousey = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub frmNameInput_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If frm_drag Then
            Me.Top = Cursor.Position.Y - frm_mousey
            ' The horizontal position is offset by the X from frm_point, taken on the last move
            ' before the drag began.
            Me.Left = Cursor.Position.X - frm_mousex - frm_point.X
        Else
            frm_point = PointToClient(MousePosition)
        End If
    End Sub
    Private Sub frmNameInput_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        frm_drag = False
    End Sub

    Private Sub lbl_Title_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Title.MouseUp
        frm_drag = False
    End Sub

    Private Sub lbl_Title_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Title.MouseMove
        If frm_drag Then
            Me.Top = Cursor.Position.Y - frm_mousey
            Me.Left = Cursor.Position.X - frm_mousex - frm_point.X
        Else
            frm_point = PointToClient(MousePosition)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the form's MouseDown so a drag can start on the title label, which covers part of
    ''' the form.
    ''' </summary>
    Private Sub lbl_Title_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Title.MouseDown
        frm_drag = True
        frm_mousey = Cursor.Position.Y - Me.Top
    End Sub
End Class
