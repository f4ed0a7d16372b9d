' Lets the user type an IPv4 address for the game manager into four numeric boxes, then saves it
' to a config file and passes it to frm_GameVibe through SetGameManagersIP. On load,
' LoadManagersIP reads the saved line back, shows it in the boxes if the form is visible and
' passes it on, deleting the file if it no longer parses. Key-press handlers block printable
' non-digits, and text-change handlers cap each box at 255 and enable Save only when all four
' boxes have text. Save and Close both re-enable frm_GameVibe before closing, and mouse handlers
' sharing the drag fields move the form.
Imports System.Net
Imports System.IO

Public Class frm_IPSettings

    'Game Managers IP
    Private Saved_IP_Address_File As String = SavePath_GameVibe & "\GameManager_SavedIp.cfg"

    'Moving this form
    Private frm_drag As Boolean
    Private frm_mousex As Integer
    Private frm_mousey As Integer
    ''' <summary>
    ''' Cursor position in client coordinates, taken while not dragging and used as the horizontal
    ''' grab offset.
    ''' </summary>
    Private frm_point As Point

#Region "Misc - Load"

    ''' <summary>
    ''' Only the success flag of TryParse is used; the parsed address is thrown away.
    ''' </summary>
    Private Function IsAddressValid(ByVal addrString As String) As Boolean
        Dim address As IPAddress = Nothing
        Return IPAddress.TryParse(addrString, address)
    End Function

    Private Sub btn_SaveIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveIP.Click
        btn_Focus.Focus() 'So that we don't leave atextbox's text as selected.


        Dim ip As String = txt_IP_1.Text & "." & txt_IP_2.Text & "." & txt_IP_3.Text & "." & txt_IP_4.Text
        Dim result As Boolean = IsAddressValid(ip)

        If txt_IP_1.Text = "127" And txt_IP_2.Text = "0" And txt_IP_3.Text = "0" And txt_IP_4.Text = "1" Then
            'if ip = 127.0.0.1 then delete the saved user input ip
            'other wise we create a conflict of duplicate save file as
            'loacalhost has 3 ip options and we do not know which one will be used save ip
            'by the user if we save user input ip.
            File.Delete(Saved_IP_Address_File)
            ' Loopback is handed to the main form without being saved, so the next load finds no
            ' file and does not override it.
            frm_GameVibe.SetGameManagersIP = "127.0.0.1"
        ElseIf result = False Then
            'Nothing happens if the user's input ip is incorrect
        Else
            If File.Exists(Saved_IP_Address_File) Then
                File.Delete(Saved_IP_Address_File)
            End If
            ' Writes the address as a single line, which is the format LoadManagersIP expects.
            Dim WriteToIPFile As StreamWriter = New StreamWriter(Saved_IP_Address_File, False)
            WriteToIPFile.WriteLine(ip)
            WriteToIPFile.Close()
            frm_GameVibe.SetGameManagersIP = ip
        End If
        ' This runs on every branch, so invalid input still closes the form and leaves the
        ' manager's IP unchanged.
        frm_GameVibe.Enabled = True  'Enables the enter once we save the IP address
        Me.Close()
    End Sub

    Sub LoadManagersIP()
        If File.Exists(Saved_IP_Address_File) Then
            Dim LoadIPs As StreamReader = New StreamReader(Saved_IP_Address_File) 'Loads the saved file.
            Dim Store_IP As String = LoadIPs.ReadLine()
            Dim Store_IP_Split() As String = Split(Store_IP, ".", -1)
            LoadIPs.Close()

            If IsAddressValid(Store_IP_Split(0) & "." & Store_IP_Split(1) & "." & Store_IP_Split(2) & "." & Store_IP_Split(3)) = True Then
                ' The boxes are filled only when the form is showing; otherwise only the main
                ' form's IP is set.
                If Me.Visible = True Then
                    txt_IP_1.Text = Store_IP_Split(0)
                    txt_IP_2.Text = Store_IP_Split(1)
                    txt_IP_3.Text = Store_IP_Split(2)
                    txt_IP_4.Text = Store_IP_Split(3)
                End If
                frm_GameVibe.SetGameManagersIP = Store_IP
            Else
                ' A saved line that no longer parses is removed, so later loads start clean.
                File.Delete(Saved_IP_Address_File)
            End If
        End If
    End Sub

#End Region

#Region "Textboxes Key Presses"

    ''' <summary>
    ''' Digits and backspace pass. Space is caught on its own because its code equals Keys.Space and
    ''' would pass the test below. Other characters with codes above space, such as letters and
    ''' dots, are dropped, while control characters below it still get through.
    ''' </summary>
    Private Sub txt_IP_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_1.KeyPress
        Select Case e.KeyChar

            Case "0" To "9", ChrW(Keys.Back)
                'Allows the number keys and backspace

            Case " " 'So that the user cant accidently input a space while typing equally
                e.Handled = True


            Case Else
                If AscW(e.KeyChar) > Keys.Space Then
                    e.Handled = True
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Same key rules as the first box.
    ''' </summary>
    Private Sub txt_IP_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_2.KeyPress
        Select Case e.KeyChar

            Case "0" To "9", ChrW(Keys.Back)
                'Allows the number keys and backspace

            Case " " 'So that the user cant accidently input a space while typing equally
                e.Handled = True


            Case Else
                If AscW(e.KeyChar) > Keys.Space Then
                    e.Handled = True
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Same key rules as the first box.
    ''' </summary>
    Private Sub txt_IP_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_3.KeyPress
        Select Case e.KeyChar

            Case "0" To "9", ChrW(Keys.Back)
                'Allows the number keys and backspace

            Case " " 'So that the user cant accidently input a space while typing equally
                e.Handled = True


            Case Else
                If AscW(e.KeyChar) > Keys.Space Then
                    e.Handled = True
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Same key rules as the first box.
    ''' </summary>
    Private Sub txt_IP_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_IP_4.KeyPress
        Select Case e.KeyChar

            Case "0" To "9", ChrW(Keys.Back)
                'Allows the number keys and backspace

            Case " " 'So that the user cant accidently input a space while typing equally
                e.Handled = True


            Case Else
                If AscW(e.KeyChar) > Keys.Space Then
                    e.Handled = True
                End If

        End Select
    End Sub

#End Region

#Region "Textboxes Actions Text Change"

    Private Sub txt_IP_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_IP_1.TextChanged
        Try
            ' Typing "2", "5", "6" makes "256", which is trimmed back to "25" with the caret moved
            ' to the end. Setting Text here raises TextChanged again, but that second pass sees a
            ' value within range and does nothing more.
            If CInt(txt_IP_1.Text) > 255 Then
                txt_IP_1.Text = Mid(txt_IP_1.Text, 1, txt_IP_1.Text.Length - 1)
                txt_IP_1.SelectionStart = txt_IP_1.Text.Length
            End If
        Catch ex As Exception
            ' CInt throws on empty or non-numeric text, such as a paste, so the box is cleared.
            txt_IP_1.Text = ""
        End Try

        ' Save is enabled only when every box has text. The range of each box is already kept by
        ' the check above.
        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same 255 cap and Save rule as the first box.
    ''' </summary>
    Private Sub txt_IP_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_IP_2.TextChanged
        Try
            If CInt(txt_IP_2.Text) > 255 Then
                txt_IP_2.Text = Mid(txt_IP_2.Text, 1, txt_IP_2.Text.Length - 1)
                txt_IP_2.SelectionStart = txt_IP_2.Text.Length
            End If
        Catch ex As Exception
            txt_IP_2.Text = ""
        End Try

        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same 255 cap and Save rule as the first box.
    ''' </summary>
    Private Sub txt_IP_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_IP_3.TextChanged
        Try
            If CInt(txt_IP_3.Text) > 255 Then
                txt_IP_3.Text = Mid(txt_IP_3.Text, 1, txt_IP_3.Text.Length - 1)
                txt_IP_3.SelectionStart = txt_IP_3.Text.Length
            End If
        Catch ex As Exception
            txt_IP_3.Text = ""
        End Try

        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same 255 cap and Save rule as the first box.
    ''' </summary>
    Private Sub txt_IP_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_IP_4.TextChanged
        Try
            If CInt(txt_IP_4.Text) > 255 Then
                txt_IP_4.Text = Mid(txt_IP_4.Text, 1, txt_IP_4.Text.Length - 1)
                txt_IP_4.SelectionStart = txt_IP_4.Text.Length
            End If
        Catch ex As Exception
            txt_IP_4.Text = ""
        End Try

        If txt_IP_1.Text <> "" And txt_IP_2.Text <> "" And txt_IP_3.Text <> "" And txt_IP_4.Text <> "" Then
            btn_SaveIP.Enabled = True
        Else
            btn_SaveIP.Enabled = False
        End If
    End Sub

#End Region

#Region "Form - Moving Titlebar"

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Closing without saving leaves the manager's IP as it was.
        frm_GameVibe.Enabled = True  'ReEnables the main form once closed
        Me.Close()
    End Sub

    Private Sub frmIPSettings_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        frm_drag = True
        ' Stores the vertical grab offset: with the cursor at Y 300 and Top 250 it is 50, so
        ' moving the cursor to 320 sets Top to 270.
        frm_mousey = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub frmIPSettings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If frm_drag Then
            Me.Top = Cursor.Position.Y - frm_mousey
            Me.Left = Cursor.Position.X - frm_mousex - frm_point.X
        Else
            ' Tracks the cursor's client position while not dragging, so the horizontal offset is
            ' ready when a drag starts.
            frm_point = Me.PointToClient(Control.MousePosition)
        End If
    End Sub

    Private Sub frmIPSettings_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Releasing the button stops MouseMove from moving the form.
        frm_drag = False
    End Sub

    Private Sub frmIPSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fills the boxes from the saved file when the form opens.
        LoadManagersIP()
    End Sub

#End Region

End Class
