' Keeps the volume and profile scrollbars of collision-labelled vibe channels moving together,
' fills the sound pickers on frm_VibeSettings from the Sounds folder, and receives text messages
' from the game manager and a game engine. Each receive method blocks on its socket on a
' background thread and hands the decoded string to the UI thread with Invoke. It then starts a
' fresh thread for the next message. The deserialize handlers switch game names and profiles, pass
' other data to UpdateCombinedStruct, and ignore most traffic until GameStarted is True. Both
' receive methods share GameManagerRemoteIpEndPoint as the endpoint argument to Receive.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Linq.Expressions
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.DirectX.DirectSound
Imports Microsoft.DirectX
Imports System.Globalization

Partial Public Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to Receive by both GameManagerReceiveMessages and GameEngineReceiveMessages, so both
    ''' receive threads use this one field.
    ''' </summary>
    Private GameManagerRemoteIpEndPoint As IPEndPoint

    ''' <summary>
    ''' Holds the fourth colon-separated field of the last "GameName:" message; GetGM_Link reads it
    ''' to pick the linked profile.
    ''' </summary>
    Private GameManager_ProfileName As String

    ''' <summary>
    ''' Holds the current profile name; it is saved before a game switch and reassigned when a game
    ''' manager profile arrives.
    ''' </summary>
    Friend WithEvents cb_SelectedProfile_ProfileEditor As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Routes a volume change on slider InputSlider (1 to 9) to SetChassis_Volume only when that
    ''' slider's label is "Collision L/R" or "Collision F/B". Any other InputSlider value matches no
    ''' case and does nothing.
    ''' </summary>
    Private Sub SetSameSliders_Volume(ByVal Input As Integer, ByVal InputSlider As Integer)

        'Each Vibe Slider receives an Input/InputSlider value pair. It then looks at if any other sliders have
        'the same name. If so, it follows the same procedure as SetChassis. Otherwise, it returns nothing.
        'This is to preven infinite loops when SetChassis is run.
        Select Case InputSlider

            Case 1
                ' Inside Case n, InputSlider always equals n, so the test comes down to whether
                ' label n is one of the two collision names. For example, slider 3 labelled
                ' "Collision F/B" moved to 40 calls SetChassis_Volume(40, 3).
                If InputSlider = 1 And MyGameLabels._Vibe_01 = "Collision L/R" Or MyGameLabels._Vibe_01 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 2
                If InputSlider = 2 And MyGameLabels._Vibe_02 = "Collision L/R" Or MyGameLabels._Vibe_02 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 3
                If InputSlider = 3 And MyGameLabels._Vibe_03 = "Collision L/R" Or MyGameLabels._Vibe_03 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 4
                If InputSlider = 4 And MyGameLabels._Vibe_04 = "Collision L/R" Or MyGameLabels._Vibe_04 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 5
                If InputSlider = 5 And MyGameLabels._Vibe_05 = "Collision L/R" Or MyGameLabels._Vibe_05 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 6
                If InputSlider = 6 And MyGameLabels._Vibe_06 = "Collision L/R" Or MyGameLabels._Vibe_06 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 7
                If InputSlider = 7 And MyGameLabels._Vibe_07 = "Collision L/R" Or MyGameLabels._Vibe_07 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 8
                If InputSlider = 8 And MyGameLabels._Vibe_08 = "Collision L/R" Or MyGameLabels._Vibe_08 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 9
                ' Case 9 has an empty Else; leaving the Select there ends the sub just as Exit Sub
                ' does in the other cases.
                If InputSlider = 9 And MyGameLabels._Vibe_09 = "Collision L/R" Or MyGameLabels._Vibe_09 = "Collision F/B" Then
                    SetChassis_Volume(Input, InputSlider)
                Else
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Same routing as SetSameSliders_Volume, but it drives the profile scrollbars through
    ''' SetChassis_Profile.
    ''' </summary>
    Private Sub SetSameSliders_Profile(ByVal Input As Integer, ByVal InputSlider As Integer)

        'Each Vibe Slider receives an Input/InputSlider value pair. It then looks at if any other sliders have
        'the same name. If so, it follows the same procedure as SetChassis. Otherwise, it returns nothing.
        'This is to preven infinite loops when SetChassis is run.
        Select Case InputSlider

            Case 1
                ' As in the volume version, InputSlider equals the case number here, so only label
                ' 1's collision name decides the call.
                If InputSlider = 1 And MyGameLabels._Vibe_01 = "Collision L/R" Or MyGameLabels._Vibe_01 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 2
                If InputSlider = 2 And MyGameLabels._Vibe_02 = "Collision L/R" Or MyGameLabels._Vibe_02 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 3
                If InputSlider = 3 And MyGameLabels._Vibe_03 = "Collision L/R" Or MyGameLabels._Vibe_03 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 4
                If InputSlider = 4 And MyGameLabels._Vibe_04 = "Collision L/R" Or MyGameLabels._Vibe_04 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 5
                If InputSlider = 5 And MyGameLabels._Vibe_05 = "Collision L/R" Or MyGameLabels._Vibe_05 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 6
                If InputSlider = 6 And MyGameLabels._Vibe_06 = "Collision L/R" Or MyGameLabels._Vibe_06 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 7
                If InputSlider = 7 And MyGameLabels._Vibe_07 = "Collision L/R" Or MyGameLabels._Vibe_07 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 8
                If InputSlider = 8 And MyGameLabels._Vibe_08 = "Collision L/R" Or MyGameLabels._Vibe_08 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                    Exit Sub
                End If

            Case 9
                If InputSlider = 9 And MyGameLabels._Vibe_09 = "Collision L/R" Or MyGameLabels._Vibe_09 = "Collision F/B" Then
                    SetChassis_Profile(Input, InputSlider)
                Else
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Copies Input to every volume scrollbar whose label is "Collision L/R" or "Collision F/B",
    ''' skipping the slider that started the change. L/R and F/B are treated as one group, so moving
    ''' an L/R slider also moves F/B sliders. The caller must keep Input inside each target bar's
    ''' Minimum..Maximum, because ScrollBar.Value throws ArgumentOutOfRangeException outside it.
    ''' </summary>
    Private Sub SetChassis_Volume(ByVal Input As Integer, ByVal InputSlider As Integer)

        'This sub sets all scrollbars to the inputvalue

        If InputSlider <> 1 Then
            ' The InputSlider <> n guard leaves the source bar alone, so its own value is never
            ' reassigned from here.
            If MyGameLabels._Vibe_01 = "Collision L/R" Or MyGameLabels._Vibe_01 = "Collision F/B" Then
                Me.sb_Volume_GameVibe1.Value = Input
            End If
        End If

        If InputSlider <> 2 Then
            If MyGameLabels._Vibe_02 = "Collision L/R" Or MyGameLabels._Vibe_02 = "Collision F/B" Then
                Me.sb_Volume_GameVibe2.Value = Input
            End If
        End If

        If InputSlider <> 3 Then
            If MyGameLabels._Vibe_03 = "Collision L/R" Or MyGameLabels._Vibe_03 = "Collision F/B" Then
                Me.sb_Volume_GameVibe3.Value = Input
            End If
        End If

        If InputSlider <> 4 Then
            If MyGameLabels._Vibe_04 = "Collision L/R" Or MyGameLabels._Vibe_04 = "Collision F/B" Then
                Me.sb_Volume_GameVibe4.Value = Input
            End If
        End If

        If InputSlider <> 5 Then
            If MyGameLabels._Vibe_05 = "Collision L/R" Or MyGameLabels._Vibe_05 = "Collision F/B" Then
                Me.sb_Volume_GameVibe5.Value = Input
            End If
        End If

        If InputSlider <> 6 Then
            If MyGameLabels._Vibe_06 = "Collision L/R" Or MyGameLabels._Vibe_06 = "Collision F/B" Then
                Me.sb_Volume_GameVibe6.Value = Input
            End If
        End If

        If InputSlider <> 7 Then
            If MyGameLabels._Vibe_07 = "Collision L/R" Or MyGameLabels._Vibe_07 = "Collision F/B" Then
                Me.sb_Volume_GameVibe7.Value = Input
            End If
        End If

        If InputSlider <> 8 Then
            If MyGameLabels._Vibe_08 = "Collision L/R" Or MyGameLabels._Vibe_08 = "Collision F/B" Then
                Me.sb_Volume_GameVibe8.Value = Input
            End If
        End If

        If InputSlider <> 9 Then
            If MyGameLabels._Vibe_09 = "Collision L/R" Or MyGameLabels._Vibe_09 = "Collision F/B" Then
                Me.sb_Volume_GameVibe9.Value = Input
            End If
        End If

    End Sub

    ''' <summary>
    ''' Profile counterpart of SetChassis_Volume, with the same skip-the-source rule and the same
    ''' range precondition on Input.
    ''' </summary>
    Private Sub SetChassis_Profile(ByVal Input As Integer, ByVal InputSlider As Integer)

        'This sub sets all scrollbars to the inputvalue

        If InputSlider <> 1 Then
            ' Each of the nine blocks repeats this test; adding a new collision label means
            ' updating all nine blocks in both SetChassis subs and both SetSameSliders subs.
            If MyGameLabels._Vibe_01 = "Collision L/R" Or MyGameLabels._Vibe_01 = "Collision F/B" Then
                Me.sb_Profile_GameVibe1.Value = Input
            End If
        End If

        If InputSlider <> 2 Then
            If MyGameLabels._Vibe_02 = "Collision L/R" Or MyGameLabels._Vibe_02 = "Collision F/B" Then
                Me.sb_Profile_GameVibe2.Value = Input
            End If
        End If

        If InputSlider <> 3 Then
            If MyGameLabels._Vibe_03 = "Collision L/R" Or MyGameLabels._Vibe_03 = "Collision F/B" Then
                Me.sb_Profile_GameVibe3.Value = Input
            End If
        End If

        If InputSlider <> 4 Then
            If MyGameLabels._Vibe_04 = "Collision L/R" Or MyGameLabels._Vibe_04 = "Collision F/B" Then
                Me.sb_Profile_GameVibe4.Value = Input
            End If
        End If

        If InputSlider <> 5 Then
            If MyGameLabels._Vibe_05 = "Collision L/R" Or MyGameLabels._Vibe_05 = "Collision F/B" Then
                Me.sb_Profile_GameVibe5.Value = Input
            End If
        End If

        If InputSlider <> 6 Then
            If MyGameLabels._Vibe_06 = "Collision L/R" Or MyGameLabels._Vibe_06 = "Collision F/B" Then
                Me.sb_Profile_GameVibe6.Value = Input
            End If
        End If

        If InputSlider <> 7 Then
            If MyGameLabels._Vibe_07 = "Collision L/R" Or MyGameLabels._Vibe_07 = "Collision F/B" Then
                Me.sb_Profile_GameVibe7.Value = Input
            End If
        End If

        If InputSlider <> 8 Then
            If MyGameLabels._Vibe_08 = "Collision L/R" Or MyGameLabels._Vibe_08 = "Collision F/B" Then
                Me.sb_Profile_GameVibe8.Value = Input
            End If
        End If

        If InputSlider <> 9 Then
            If MyGameLabels._Vibe_09 = "Collision L/R" Or MyGameLabels._Vibe_09 = "Collision F/B" Then
                Me.sb_Profile_GameVibe9.Value = Input
            End If
        End If

    End Sub

    Private Sub LoadSounds()

        ' Sounds are read from a "Sounds" subfolder of SavePath_GameVibe.
        Dim pathString As String = (SavePath_GameVibe & "\Sounds")

        If System.IO.Directory.Exists(pathString) Then

            Try

                Dim SoundsFolder As IO.DirectoryInfo = New IO.DirectoryInfo(pathString)
                ' GetFiles returns every file in the folder, not only .wav files, so any file
                ' there becomes a list entry.
                Dim SoundFiles As IO.FileInfo() = SoundsFolder.GetFiles()
                Dim SoundFileInfo As IO.FileInfo

                ' The lists are cleared first so a repeated call does not add duplicate entries.
                frm_VibeSettings.cbo_Sound1.Items.Clear()
                frm_VibeSettings.cbo_Sound2.Items.Clear()
                frm_VibeSettings.cbo_Sound_Main.Items.Clear()

                ' "-" is added only to the main list, as its first entry and its default, meaning
                ' no main sound.
                frm_VibeSettings.cbo_Sound_Main.Items.Add("-")
                For Each SoundFileInfo In SoundFiles

                    ' The display name is built in three steps. For example, "sin.wav" loses
                    ' ".wav" (case-sensitive) and becomes "Sin". "square.WAV" keeps its extension,
                    ' becomes "Square.Wav", and the split below cuts it to "Square".
                    Dim SoundFile = SoundFileInfo.Name.Replace(".wav", "")
                    SoundFile = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(SoundFile)

                    ' Only the text before the first dot is kept, so "a.b.wav" lists as "A".
                    Dim SoundFileSplit = SoundFile.Split(".")

                    frm_VibeSettings.cbo_Sound1.Items.Add(SoundFileSplit(0))
                    frm_VibeSettings.cbo_Sound2.Items.Add(SoundFileSplit(0))
                    frm_VibeSettings.cbo_Sound_Main.Items.Add(SoundFileSplit(0))

                Next

                ' "Sin" is the default for both sound pickers, so a file that title-cases to "Sin"
                ' is expected in the folder.
                frm_VibeSettings.cbo_Sound1.SelectedItem = "Sin"
                frm_VibeSettings.cbo_Sound2.SelectedItem = "Sin"
                frm_VibeSettings.cbo_Sound_Main.SelectedItem = "-"

            Catch ex As Exception
                ' End terminates the whole application at once; a failure while listing sounds is
                ' treated as fatal.
                MessageBox.Show("Error loading Sound files." & vbCrLf & "Game Vibe will now exit.", "Game Vibe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            End Try

        Else
            ' A missing Sounds folder also ends the program, so LoadSounds never returns with
            ' empty lists from this branch.
            MessageBox.Show("Now Sound files found?" & vbCrLf & "Game Vibe will now exit.", "Game Vibe", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If

    End Sub

    Private Sub GameManagerReceiveMessages()

        'Incoming data from GameManager

        Try
            ' Receive blocks this background thread until data arrives; the bytes are decoded as
            ' ASCII, so any byte above 127 becomes "?".
            Dim bytesIN As Byte() = GameManagerClient.Receive(GameManagerRemoteIpEndPoint)
            Dim GameManagerReceiveString As String = Encoding.ASCII.GetString(bytesIN)

            Dim d As New SetTextCallback(AddressOf GameManagerDeSerializeInput)
            ' Invoke runs the handler on the UI thread and waits for it to return, so the next
            ' Receive only starts after this message has been fully processed.
            Me.Invoke(d, New Object() {GameManagerReceiveString})
        Catch ex As Exception
            ' The socket is closed or the form is gone: no new thread is started and reception ends.
            Exit Sub
        End Try

        ' Each message is handled on its own thread, which starts a successor and then ends.
        ' IsBackground lets the process exit without waiting on a blocked Receive.
        GameManagerThreadReceive = New Thread(AddressOf GameManagerReceiveMessages)

        GameManagerThreadReceive.IsBackground = True
        GameManagerThreadReceive.Start()

    End Sub

    Private Sub GameEngineReceiveMessages()

        'Incoming data from Game Specific Engine

        Try
            ' Shares the game manager's endpoint field, so both threads write to and read from the
            ' same IPEndPoint object.
            Dim bytesIN As Byte() = GameEngineClient.Receive(GameManagerRemoteIpEndPoint)
            Dim GameEngineReceiveString As String = Encoding.ASCII.GetString(bytesIN)

            Dim d As New SetTextCallback(AddressOf GameEngineDeSerializeInput)
            ' Invoke waits until GameEngineDeSerializeInput finishes on the UI thread before this
            ' thread goes on to start the next receive.
            Me.Invoke(d, New Object() {GameEngineReceiveString})
        Catch ex As Exception
            ' Any failure in Receive or Invoke ends the engine receive chain, because no
            ' replacement thread is started.
            Exit Sub
        End Try

        ' Same one-thread-per-message chain as the game manager receiver.
        GameEngineThreadReceive = New Thread(AddressOf GameEngineReceiveMessages)

        GameEngineThreadReceive.IsBackground = True
        GameEngineThreadReceive.Start()

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. "GameName:" messages switch the game and profile, "GameList" messages
    ''' refresh the game list, and anything else is data that counts only while a game is running.
    ''' "GameName:" is tested first, so a message containing both markers takes the game-name path.
    ''' The empty Catch stops an exception from reaching Invoke, where it would end the receive
    ''' chain.
    ''' </summary>
    Private Sub GameManagerDeSerializeInput(ByVal InputString As String)

        Try

            If InputString.Contains("GameName:") = True Then

                Dim GameName_Data As String() = InputString.Split(":"c)
                ' Fields are colon-separated: index 1 is the game name and index 3 the profile
                ' name. For example, "GameName:MyGame:x:Default" gives "MyGame" and "Default". A
                ' message with fewer than four fields throws and is dropped by the Catch.
                GameManager_ProfileName = GameName_Data(3)

                ' The current game's profile is offered for saving before the displayed game
                ' changes, unless no game ("-") is selected.
                If Not cbo_GameNameList.Text = "-" Then
                    Mod_ProfileManagement.SaveProfileCheck(cbo_GameNameList.Text, cb_SelectedProfile_ProfileEditor.Text)
                End If

                Call SetText_txt_GameName(GameName_Data(1))

                ' The GameVibe profile linked to the game manager's profile is selected and loaded.
                If cbo_GameNameList.Text <> "-" And cbo_GameNameList.Text.Replace(" ", "") = GameName_Data(1) Then
                    ' Spaces are removed from the list entry before comparing, so "My Game"
                    ' matches an incoming "MyGame". On a match the linked GameVibe profile is
                    ' selected and GameProfileChanged reloads it.
                    cb_SelectedProfile_ProfileEditor.SelectedItem = GetGM_Link(cbo_GameNameList.Text, GameManager_ProfileName)
                    GameProfileChanged(cbo_GameNameList.Text)
                End If

            ElseIf InputString.Contains("GameList") = True Then

                ' The whole raw string is passed on; Set_GameList does its own parsing.
                Call Set_GameList(InputString)

            Else

                ' Data that arrives before a game starts is discarded, not queued.
                If GameStarted = False Then
                    Exit Sub

                Else
                    Call UpdateCombinedStruct(InputString)

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Engine messages count only while GameStarted is True. The exact string "GameName:-" signals
    ''' that no game is running; every other message is passed to UpdateCombinedStruct.
    ''' </summary>
    Private Sub GameEngineDeSerializeInput(ByVal InputString As String)

        Try

            If GameStarted = False Then
                Exit Sub

            Else
                ' Equals needs an exact match, so "GameName:-" with any extra characters is
                ' treated as data.
                If InputString.Equals("GameName:-") = True Then

                    ' Saving comes before clearing the name, while cbo_GameNameList still shows
                    ' the game whose profile is being saved.
                    If Not cbo_GameNameList.Text = "-" Then
                        Mod_ProfileManagement.SaveProfileCheck(cbo_GameNameList.Text, cb_SelectedProfile_ProfileEditor.Text)
                    End If

                    Call SetText_txt_GameName("-")
                    ' The displayed name is reset to "-" before StopOutput is called.
                    Call StopOutput()

                Else

                    Call UpdateCombinedStruct(InputString)

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
