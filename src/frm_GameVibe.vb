' Runs the main window of a vibration output tool. On load it creates its data folders, reads its
' saved settings, and binds two UDP ports so that only one copy can run. It then asks a game
' manager for the current game list. When a game name is set, StartOutput begins a session, and
' StopOutput ends it by silencing every note and restoring the default labels. GameStarted is the
' shared flag that StartOutput and StopOutput check, so neither can run twice in a row. The game
' list, labels and sound card settings are kept as files under SavePath_GameVibe.
Imports System.Net.Sockets
Imports System.Text
Imports System.IO
Imports System.Threading
Partial Public Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Within this file, only the SetGameManagersIP property writes this value; it is the target
    ''' for the game list request at the end of load.
    ''' </summary>
    Private GameManagersIpAddress As String
    ''' <summary>
    ''' True between a successful StartOutput and the next StopOutput; both methods test it, so
    ''' repeated calls do nothing.
    ''' </summary>
    Public GameStarted As Boolean
    ''' <summary>
    ''' Reset alongside MyGameVibeData_Combined by CombineReset, and given the same labels and zero
    ''' values.
    ''' </summary>
    Private CombinedCopy As GameVibeData

    ''' <summary>
    ''' One note player per vibe channel (1 to 9) per sound card; StopAllTunes stops each of them.
    ''' </summary>
    Private Tune1_SoundCard1 As New cls_ActiveNote
    Private Tune2_SoundCard1 As New cls_ActiveNote
    Private Tune3_SoundCard1 As New cls_ActiveNote
    Private Tune4_SoundCard1 As New cls_ActiveNote
    Private Tune5_SoundCard1 As New cls_ActiveNote
    Private Tune6_SoundCard1 As New cls_ActiveNote
    Private Tune7_SoundCard1 As New cls_ActiveNote
    Private Tune8_SoundCard1 As New cls_ActiveNote
    Private Tune9_SoundCard1 As New cls_ActiveNote
    Private Tune1_SoundCard2 As New cls_ActiveNote
    Private Tune2_SoundCard2 As New cls_ActiveNote
    Private Tune3_SoundCard2 As New cls_ActiveNote
    Private Tune4_SoundCard2 As New cls_ActiveNote
    Private Tune5_SoundCard2 As New cls_ActiveNote
    Private Tune6_SoundCard2 As New cls_ActiveNote
    Private Tune7_SoundCard2 As New cls_ActiveNote
    Private Tune8_SoundCard2 As New cls_ActiveNote
    Private Tune9_SoundCard2 As New cls_ActiveNote

    ''' <summary>
    ''' One note player per corner (front/rear, left/right) per sound card.
    ''' </summary>
    Private TuneFL_SoundCard1 As New cls_ActiveNote
    Private TuneFL_SoundCard2 As New cls_ActiveNote
    Private TuneFR_SoundCard1 As New cls_ActiveNote
    Private TuneFR_SoundCard2 As New cls_ActiveNote
    Private TuneRL_SoundCard1 As New cls_ActiveNote
    Private TuneRL_SoundCard2 As New cls_ActiveNote
    Private TuneRR_SoundCard1 As New cls_ActiveNote
    Private TuneRR_SoundCard2 As New cls_ActiveNote
    ''' <summary>
    ''' Bound to port 65533; a background thread reads messages from the game manager.
    ''' </summary>
    Private GameManagerClient As UdpClient
    Private GameManagerThreadReceive As Thread

    ''' <summary>
    ''' Bound to port 65534; a background thread reads messages from the game engine.
    ''' </summary>
    Private GameEngineClient As UdpClient
    Private GameEngineThreadReceive As Thread
    ''' <summary>
    ''' Filled from the chassis vibration ID file by Set_Is_3DChassis each time a session starts.
    ''' </summary>
    Private Is_3DSoundCard1 As String
    Private Is_3DSoundCard2 As String
    ''' <summary>
    ''' Set by StartOutput to show whether a settings file existed for each card when the session
    ''' began.
    ''' </summary>
    Private Startup_UsingSC1 As Boolean
    Private Startup_UsingSC2 As Boolean

    Private frm_drag As Boolean
    Private frm_mousex As Integer
    Private frm_mousey As Integer
    Private frm_point As Point

    ''' <summary>
    ''' Replaced with new instances at every StartOutput, so no difference state carries over from
    ''' an earlier session.
    ''' </summary>
    Dim GetDif_Heave As GetDif_25msTimer
    Dim GetDif_Surge As GetDif_SwaySurge
    Dim GetDif_Sway As GetDif_SwaySurge
    Dim GetDif_FL As GetDif_25msTimer
    Dim GetDif_FR As GetDif_25msTimer
    Dim GetDif_RL As GetDif_25msTimer
    Dim GetDif_RR As GetDif_25msTimer

    Private Sub frm_GameVibe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ShowMsgs As Boolean = True
        ' Only "-Silent" exactly turns messages off. The dash is stripped before comparing, and
        ' the comparison is case-sensitive, so "-silent" does not match.
        For Each arg As String In My.Application.CommandLineArgs
            If arg.ToLower.StartsWith("-") Then
                If arg.Remove(0, 1) = "Silent" Then
                    ShowMsgs = False
                End If
            End If
        Next

        ' Each subfolder is created only if it is missing, so later saves and loads under these
        ' paths find their folder.
        If Not Directory.Exists(SavePath_GameVibe & "\VibeIDs") Then
            Directory.CreateDirectory(SavePath_GameVibe & "\VibeIDs")
        End If

        If Not Directory.Exists(SavePath_GameVibe & "\HiLowProfiles") Then
            Directory.CreateDirectory(SavePath_GameVibe & "\HiLowProfiles")
        End If

        If Not Directory.Exists(SavePath_GameVibe & "\GameProfiles") Then
            Directory.CreateDirectory(SavePath_GameVibe & "\GameProfiles")
        End If

        If Not Directory.Exists(SavePath_GameVibe & "\GameLabels") Then
            Directory.CreateDirectory(SavePath_GameVibe & "\GameLabels")
        End If

        If Not Directory.Exists(SavePath_GameVibe & "\SoundsMaxVol") Then
            Directory.CreateDirectory(SavePath_GameVibe & "\SoundsMaxVol")
        End If
        ' Reading Handle forces the window handle to be created now and stores it in the shared
        ' GameVibeHandle.
        GameVibeHandle = Me.Handle

        ' Labels and zero values must be in place before the windows and threads that read the
        ' combined data start.
        CombineReset()

        frm_IPSettings.LoadManagersIP()

        'Show this here so that it has been loaded
        frm_HiLow.Show()
        LoadGameList()
        LoadSounds()

        Try
            ' Port 65533 is bound before its receive thread starts. If a running copy already
            ' holds the port, the bind throws and the Catch below closes this copy.
            GameManagerClient = BindExclusive(65533)

            GameManagerThreadReceive = New Thread(AddressOf GameManagerReceiveMessages)
            ' Background threads do not keep the process alive after the form closes.
            GameManagerThreadReceive.IsBackground = True
            GameManagerThreadReceive.Start()

            ' If this second bind fails, the manager client and its thread already exist, but the
            ' form closes anyway.
            GameEngineClient = BindExclusive(65534)

            GameEngineThreadReceive = New Thread(AddressOf GameEngineReceiveMessages)
            GameEngineThreadReceive.IsBackground = True
            GameEngineThreadReceive.Start()

        Catch ex As Exception

            If ShowMsgs Then
                MsgBox("Game Vibe is already Running!" & vbCrLf, MsgBoxStyle.Exclamation, "Already Running")
            End If

            ' The tray icon is disposed before closing so that it does not stay in the tray after
            ' this copy exits.
            NotifyIcon1.Dispose()
            Me.Close()
            Exit Sub
        End Try
        ' Making the sound card window sets its scroll bars, which write their designer values
        ' into SoundCard1 and SoundCard2, so it is made before the saved settings are loaded.
        frm_SoundCardSettings.CreateControl()
        LoadSoundCardSettings()

        ' "-" is the no-game entry, so both lists start with no game chosen.
        cbo_GameNameList.SelectedItem = "-"
        frm_HiLow.cbo_GameSelected.SelectedItem = "-"

        ' GameStarted is still False at this point unless one of the steps above set it, so this
        ' call usually changes nothing.
        StopOutput()
        'don't load ip settings here as the ips have to be loaded first
        frm_SoundCardSettings.Show()
        frm_VibeSettings.Show()


        If ShowMsgs Then
            NotifyIcon1.ShowBalloonTip(20000, "Game Vibe", "Has been minimised to the tray ", ToolTipIcon.Info)
        End If


        ' Request the list just in case it is new
        Try
            ' A one-off client sends the ASCII text "GameList_GameVibe" to port 65527 on the
            ' manager. Any failure, such as an address that was never set, is ignored, and the
            ' current list stays in use.
            Dim GameVibeData As New UdpClient
            GameVibeData.Connect(GameManagersIpAddress, 65527)
            Dim GameListCommand As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes("GameList_GameVibe")
            GameVibeData.Send(GameListCommand, GameListCommand.Length)
            GameVibeData.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Binds a port that no other socket may share. Mono marks every new socket as reusable, which
    ''' lets a second copy bind the same UDP port, so that mark is cleared before binding.
    ''' </summary>
    Private Function BindExclusive(ByVal Port As Integer) As UdpClient
        Dim Client As New UdpClient
        ' ReuseAddress must be cleared before Bind; once the socket is bound, the option no longer
        ' affects whether the port can be shared.
        Client.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, False)
        ' Binding to IPAddress.Any listens on every local interface. Bind throws if the port is
        ' taken, and the caller relies on that exception.
        Client.Client.Bind(New Net.IPEndPoint(Net.IPAddress.Any, Port))
        Return Client
    End Function
    ''' <summary>
    ''' Write-only, so other code can supply the manager address without reading this form's state.
    ''' </summary>
    Public WriteOnly Property SetGameManagersIP() As String
        Set(ByVal value As String)
            GameManagersIpAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Each card's file is read on its own. If a file is missing, that card keeps the values its
    ''' scroll bars wrote when the settings window was created.
    ''' </summary>
    Private Sub LoadSoundCardSettings()
        Dim LastState_FileName As String = SavePath_GameVibe & "\SoundCardSettings1.cfg"

        Dim TextIn As String
        If File.Exists(LastState_FileName) Then
            Dim reader As New StreamReader(LastState_FileName)
            TextIn = reader.ReadToEnd
            reader.Close()
            ' The text is deserialized with the "SoundCard_Settings" tag; the second file uses the
            ' same tag.
            SoundCard1 = DeSerializeString(TextIn, "SoundCard_Settings")
        End If
        LastState_FileName = SavePath_GameVibe & "\SoundCardSettings2.cfg"
        If File.Exists(LastState_FileName) Then

            Dim reader2 As New StreamReader(LastState_FileName)
            Dim TextIn2 As String
            TextIn2 = reader2.ReadToEnd
            reader2.Close()

            SoundCard2 = DeSerializeString(TextIn2, "SoundCard_Settings")

        End If


    End Sub

    ''' <summary>
    ''' Maps a received game name onto the list selection and starts output when the name matches a
    ''' real game.
    ''' </summary>
    Private Sub SetText_txt_GameName(ByVal text As String)

        ' "-----" is treated as the no-game entry "-".
        If text = "-----" Then
            text = "-"
        End If
        ' Called with the selection as it was before this change, so it sees the previous game. A
        ' selection must exist, because ToString on an empty SelectedItem would throw.
        GameProfileChanged(cbo_GameNameList.SelectedItem.ToString)

        MyGameVibeData_Combined._GameName = text

        For i As Integer = 0 To cbo_GameNameList.Items.Count - 1 ' Loop thru the gamelist to see which one is selected
            ' List entries are compared with spaces removed. For example, the entry "Race Game"
            ' matches the text "RaceGame".
            If text = cbo_GameNameList.Items(i).ToString.Replace(" ", "") Then
                ' Both combo boxes are filled line by line from the same file, so index i refers
                ' to the same game in each.
                cbo_GameNameList.SelectedIndex = i
                frm_HiLow.cbo_GameSelected.SelectedIndex = i

                If text <> "-" Then
                    ' The loop does not stop at a match, but StartOutput only acts while
                    ' GameStarted is False, so only the first match can start a session.
                    StartOutput()
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Gives all nine vibe channels of both the combined data and CombinedCopy their default labels
    ''' "GameVibe1" to "GameVibe9". It also sets every value to zero and both direction flags to
    ''' False.
    ''' </summary>
    Private Sub CombineReset()

        MyGameVibeData_Combined._GameVibeData_01._Lable = "GameVibe1"
        MyGameVibeData_Combined._GameVibeData_02._Lable = "GameVibe2"
        MyGameVibeData_Combined._GameVibeData_03._Lable = "GameVibe3"
        MyGameVibeData_Combined._GameVibeData_04._Lable = "GameVibe4"
        MyGameVibeData_Combined._GameVibeData_05._Lable = "GameVibe5"
        MyGameVibeData_Combined._GameVibeData_06._Lable = "GameVibe6"
        MyGameVibeData_Combined._GameVibeData_07._Lable = "GameVibe7"
        MyGameVibeData_Combined._GameVibeData_08._Lable = "GameVibe8"
        MyGameVibeData_Combined._GameVibeData_09._Lable = "GameVibe9"

        MyGameVibeData_Combined._GameVibeData_01._Value = 0
        MyGameVibeData_Combined._GameVibeData_02._Value = 0
        MyGameVibeData_Combined._GameVibeData_03._Value = 0
        MyGameVibeData_Combined._GameVibeData_04._Value = 0
        MyGameVibeData_Combined._GameVibeData_05._Value = 0
        MyGameVibeData_Combined._GameVibeData_06._Value = 0
        MyGameVibeData_Combined._GameVibeData_07._Value = 0
        MyGameVibeData_Combined._GameVibeData_08._Value = 0
        MyGameVibeData_Combined._GameVibeData_09._Value = 0

        MyGameVibeData_Combined._FL_Value = 0
        MyGameVibeData_Combined._FR_Value = 0
        MyGameVibeData_Combined._RL_Value = 0
        MyGameVibeData_Combined._RR_Value = 0
        MyGameVibeData_Combined.Surge_Dir = False
        MyGameVibeData_Combined.Sway_Dir = False

        CombinedCopy._GameVibeData_01._Lable = "GameVibe1"
        CombinedCopy._GameVibeData_02._Lable = "GameVibe2"
        CombinedCopy._GameVibeData_03._Lable = "GameVibe3"
        CombinedCopy._GameVibeData_04._Lable = "GameVibe4"
        CombinedCopy._GameVibeData_05._Lable = "GameVibe5"
        CombinedCopy._GameVibeData_06._Lable = "GameVibe6"
        CombinedCopy._GameVibeData_07._Lable = "GameVibe7"
        CombinedCopy._GameVibeData_08._Lable = "GameVibe8"
        CombinedCopy._GameVibeData_09._Lable = "GameVibe9"

        CombinedCopy._GameVibeData_01._Value = 0
        CombinedCopy._GameVibeData_02._Value = 0
        CombinedCopy._GameVibeData_03._Value = 0
        CombinedCopy._GameVibeData_04._Value = 0
        CombinedCopy._GameVibeData_05._Value = 0
        CombinedCopy._GameVibeData_06._Value = 0
        CombinedCopy._GameVibeData_07._Value = 0
        CombinedCopy._GameVibeData_08._Value = 0
        CombinedCopy._GameVibeData_09._Value = 0

        CombinedCopy._FL_Value = 0
        CombinedCopy._FR_Value = 0
        CombinedCopy._RL_Value = 0
        CombinedCopy._RR_Value = 0
        CombinedCopy.Surge_Dir = False
        CombinedCopy.Sway_Dir = False

    End Sub
    Private Sub Set_Is_3DChassis()
        ' If the file is missing, Is_3DSoundCard1 and Is_3DSoundCard2 keep their previous values.
        Dim LastState_FileName As String = SavePath_GameVibe & "\VibeIDs\Chassis_VibrationID.cfg"
        Dim TextIn As String
        Dim VibeIDs As New VibIDSettings
        If File.Exists(LastState_FileName) Then
            Dim reader As New StreamReader(LastState_FileName)
            TextIn = reader.ReadToEnd
            reader.Close()
            ' Location 1 and location 2 of the deserialized settings fill the sound card 1 and
            ' sound card 2 fields.
            VibeIDs = DeSerializeString(TextIn, "VibeIDs_Settings")
            Is_3DSoundCard1 = VibeIDs._Location1
            Is_3DSoundCard2 = VibeIDs._Location2
        End If
    End Sub

    Private Sub StartOutput()
        ' A session starts only when a real game is named and none is already running.
        If MyGameVibeData_Combined._GameName <> "-" And GameStarted = False Then
            GetDif_Heave = New GetDif_25msTimer
            GetDif_Surge = New GetDif_SwaySurge
            GetDif_Sway = New GetDif_SwaySurge
            GetDif_FL = New GetDif_25msTimer
            GetDif_FR = New GetDif_25msTimer
            GetDif_RL = New GetDif_25msTimer
            GetDif_RR = New GetDif_25msTimer

            ' Both game lists are locked, so the game cannot change during a session.
            cbo_GameNameList.Enabled = False
            frm_HiLow.cbo_GameSelected.Enabled = False

            ' The combined data is cleared and then given fresh labels and zeros, so no values
            ' from an earlier session remain.
            MyGameVibeData_Combined = Nothing
            CombineReset()
            Set_Is_3DChassis()

            ' Each flag records whether that card's settings file exists when the session begins.
            If File.Exists(SavePath_GameVibe & "\SoundCardSettings1.cfg") Then
                Startup_UsingSC1 = True
            Else
                Startup_UsingSC1 = False
            End If
            If File.Exists(SavePath_GameVibe & "\SoundCardSettings2.cfg") Then
                Startup_UsingSC2 = True
            Else
                Startup_UsingSC2 = False
            End If
            ' This timer runs for the whole session; StopOutput turns it off.
            tmr_LookForStartup_On.Enabled = True

            ' The print timer starts only when the HiLow window is fully opaque.
            If frm_HiLow.Opacity = 1 Then
                tmr_PrintToForm.Enabled = True
            End If

            ' The flag is set before the settings windows are hidden and their buttons disabled,
            ' so settings cannot be edited while output runs.
            GameStarted = True
            frm_VibeSettings.HideForm()
            frm_SoundCardSettings.HideForm()
            frm_IPSettings.Close()
            btn_SoundCardSettings.Enabled = False
            btn_VibeSettings.Enabled = False
            btn_IpSettings.Enabled = False

        End If
    End Sub
    Private Sub StopOutput()
        ' Undoes StartOutput in reverse order. It stops both timers first, then silences all
        ' notes, then resets the data.
        If GameStarted = True Then
            tmr_LookForStartup_On.Enabled = False
            tmr_PrintToForm.Enabled = False
            GameStarted = False
            StopAllTunes()
            CombineReset()
            ' After CombineReset these labels hold "GameVibe1" to "GameVibe9", so the HiLow window
            ' shows the defaults again.
            frm_HiLow.lbl_Vibe1_Input.Text = MyGameVibeData_Combined._GameVibeData_01._Lable
            frm_HiLow.lbl_Vibe2_Input.Text = MyGameVibeData_Combined._GameVibeData_02._Lable
            frm_HiLow.lbl_Vibe3_Input.Text = MyGameVibeData_Combined._GameVibeData_03._Lable
            frm_HiLow.lbl_Vibe4_Input.Text = MyGameVibeData_Combined._GameVibeData_04._Lable
            frm_HiLow.lbl_Vibe5_Input.Text = MyGameVibeData_Combined._GameVibeData_05._Lable
            frm_HiLow.lbl_Vibe6_Input.Text = MyGameVibeData_Combined._GameVibeData_06._Lable
            frm_HiLow.lbl_Vibe7_Input.Text = MyGameVibeData_Combined._GameVibeData_07._Lable
            frm_HiLow.lbl_Vibe8_Input.Text = MyGameVibeData_Combined._GameVibeData_08._Lable
            frm_HiLow.lbl_Vibe9_Input.Text = MyGameVibeData_Combined._GameVibeData_09._Lable
            frm_HiLow.PrintToForm()
            frm_HiLow.cbo_GameSelected.Enabled = True

            cbo_GameNameList.Enabled = True
            btn_SoundCardSettings.Enabled = True
            btn_VibeSettings.Enabled = True
            btn_IpSettings.Enabled = True
            ' A full collection is forced once the session's objects are released.
            GC.Collect()

        End If
    End Sub
    ''' <summary>
    ''' Stops all 26 note players: 9 channels times 2 cards, plus 4 corners times 2 cards.
    ''' </summary>
    Private Sub StopAllTunes()


        Tune1_SoundCard1.Stop_Tune()
        Tune2_SoundCard1.Stop_Tune()
        Tune3_SoundCard1.Stop_Tune()
        Tune4_SoundCard1.Stop_Tune()
        Tune5_SoundCard1.Stop_Tune()
        Tune6_SoundCard1.Stop_Tune()
        Tune7_SoundCard1.Stop_Tune()
        Tune8_SoundCard1.Stop_Tune()
        Tune9_SoundCard1.Stop_Tune()
        Tune1_SoundCard2.Stop_Tune()
        Tune2_SoundCard2.Stop_Tune()
        Tune3_SoundCard2.Stop_Tune()
        Tune4_SoundCard2.Stop_Tune()
        Tune5_SoundCard2.Stop_Tune()
        Tune6_SoundCard2.Stop_Tune()
        Tune7_SoundCard2.Stop_Tune()
        Tune8_SoundCard2.Stop_Tune()
        Tune9_SoundCard2.Stop_Tune()

        TuneFL_SoundCard1.Stop_Tune()
        TuneFL_SoundCard2.Stop_Tune()
        TuneFR_SoundCard1.Stop_Tune()
        TuneFR_SoundCard2.Stop_Tune()
        TuneRL_SoundCard1.Stop_Tune()
        TuneRL_SoundCard2.Stop_Tune()
        TuneRR_SoundCard1.Stop_Tune()
        TuneRR_SoundCard2.Stop_Tune()

    End Sub

    ''' <summary>
    ''' Does nothing if the file is missing. Otherwise it replaces both combo boxes' items with the
    ''' file's lines, in file order, and selects "-".
    ''' </summary>
    Private Sub LoadGameList()
        Dim GameListFile As String = SavePath_GameVibe & "\GameList.cfg"

        If File.Exists(GameListFile) Then
            Dim reader As New StreamReader(GameListFile)
            cbo_GameNameList.Items.Clear()
            frm_HiLow.cbo_GameSelected.Items.Clear()
            Dim InputLine As String = ""
            While reader.EndOfStream = False
                InputLine = reader.ReadLine

                cbo_GameNameList.Items.Add(InputLine)
                frm_HiLow.cbo_GameSelected.Items.Add(InputLine)
            End While
            cbo_GameNameList.SelectedItem = "-"
            reader.Close()
        End If

    End Sub

    ''' <summary>
    ''' The list is rewritten and reloaded only when it differs, so an unchanged list keeps the
    ''' current selection.
    ''' </summary>
    Private Sub Set_GameList(ByVal Value As String)
        'Compare lists if diferent then update game list.
        If Not IsSameGameList(Value) Then
            'Add to file and reload game list
            CreateGameList(Value)

            'Load game list into frames
            LoadGameList()

        End If
    End Sub
    ' Game and Hi_Low frame have "-" to make comboboxes sort properly.

    Private Function IsSameGameList(ByVal Value As String) As Boolean
        ' Every "GameList" in the text becomes "-". For example, "GameList,Race A,Race B" becomes
        ' the three entries "-", "Race A" and "Race B".
        Value = Value.Replace("GameList", "-")
        'convert into a string array
        Dim line As String() = Value.Split(",")
        ' Entries are compared in order and with case, so the same games in a different order
        ' count as a new list.
        If line.Count <> cbo_GameNameList.Items.Count Then
            Return False
        Else
            For i As Integer = 0 To line.Count - 1 ' loop thru the game list and compare each line
                'If not matched then
                If line(i) <> cbo_GameNameList.Items(i).ToString Then
                    Return False
                End If
            Next
        End If
        Return True
    End Function


    ''' <summary>
    ''' Overwrites GameList.cfg with one entry per line.
    ''' </summary>
    Private Sub CreateGameList(ByVal Value As String)

        Value = Value.Replace("GameList", "-")

        Dim gameNamesPath As String = SavePath_GameVibe & "\GameList.cfg"
        Dim outFile As StreamWriter
        outFile = New StreamWriter(gameNamesPath)

        'convert into a string array
        Dim line As String() = Value.Split(",")

        ' A list of one entry, for example only "-", leaves the file empty, and the following
        ' LoadGameList then clears both combo boxes.
        If line.Count > 1 Then
            For i As Integer = 0 To line.Count - 1 ' loop thru the game list and write each line
                outFile.WriteLine(line(i))
            Next
        End If
        outFile.Close()


    End Sub
    ''' <summary>
    ''' Copies the nine label texts into MyGameLabels and then writes them. The no-game entry "-" is
    ''' never saved.
    ''' </summary>
    Public Sub SaveGameLabels(ByVal GameName As String)
        If GameName <> "-" Then
            MyGameLabels._Vibe_01 = lbl_GameVibe1.Text
            MyGameLabels._Vibe_02 = lbl_GameVibe2.Text
            MyGameLabels._Vibe_03 = lbl_GameVibe3.Text
            MyGameLabels._Vibe_04 = lbl_GameVibe4.Text
            MyGameLabels._Vibe_05 = lbl_GameVibe5.Text
            MyGameLabels._Vibe_06 = lbl_GameVibe6.Text
            MyGameLabels._Vibe_07 = lbl_GameVibe7.Text
            MyGameLabels._Vibe_08 = lbl_GameVibe8.Text
            MyGameLabels._Vibe_09 = lbl_GameVibe9.Text

            ' Spaces are removed from the name. For example, "Race Game" is saved as
            ' "RaceGame_GameLabels.cfg" in GameLabels.
            Dim GamePath As String = SavePath_GameVibe & "\GameLabels\" & GameName.Replace(" ", "") & "_GameLabels.cfg"
            Dim outFile As New StreamWriter(GamePath)
            outFile.WriteLine(SerializeString("GameLabels", MyGameLabels))
            outFile.Close()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same file name rule as SaveGameLabels, so a name with or without spaces finds the
    ''' same file.
    ''' </summary>
    Public Sub LoadGameLabels(ByVal GameName As String)
        Dim GamePath As String = SavePath_GameVibe & "\GameLabels\" & GameName.Replace(" ", "") & "_GameLabels.cfg"
        If File.Exists(GamePath) And GameName <> "-" Then

            Try
                Dim reader As New StreamReader(GamePath)
                Dim TextIn As String
                TextIn = reader.ReadToEnd
                reader.Close()
                ' Any read or deserialize error is ignored, which can leave only some of the
                ' labels below updated.
                MyGameLabels = DeSerializeString(TextIn, "GameLabels")

                'Load the values into the labels
                lbl_GameVibe1.Text = MyGameLabels._Vibe_01
                lbl_GameVibe2.Text = MyGameLabels._Vibe_02
                lbl_GameVibe3.Text = MyGameLabels._Vibe_03
                lbl_GameVibe4.Text = MyGameLabels._Vibe_04
                lbl_GameVibe5.Text = MyGameLabels._Vibe_05
                lbl_GameVibe6.Text = MyGameLabels._Vibe_06
                lbl_GameVibe7.Text = MyGameLabels._Vibe_07
                lbl_GameVibe8.Text = MyGameLabels._Vibe_08
                lbl_GameVibe9.Text = MyGameLabels._Vibe_09
                frm_HiLow.lbl_Vibe1_Input.Text = MyGameLabels._Vibe_01
                frm_HiLow.lbl_Vibe1_GameLimits.Text = MyGameLabels._Vibe_01
                frm_HiLow.lbl_Vibe2_Input.Text = MyGameLabels._Vibe_02
                frm_HiLow.lbl_Vibe2_GameLimits.Text = MyGameLabels._Vibe_02
                frm_HiLow.lbl_Vibe3_Input.Text = MyGameLabels._Vibe_03
                frm_HiLow.lbl_Vibe3_GameLimits.Text = MyGameLabels._Vibe_03
                frm_HiLow.lbl_Vibe4_Input.Text = MyGameLabels._Vibe_04
                frm_HiLow.lbl_Vibe4_GameLimits.Text = MyGameLabels._Vibe_04
                frm_HiLow.lbl_Vibe5_Input.Text = MyGameLabels._Vibe_05
                frm_HiLow.lbl_Vibe5_GameLimits.Text = MyGameLabels._Vibe_05
                frm_HiLow.lbl_Vibe6_Input.Text = MyGameLabels._Vibe_06
                frm_HiLow.lbl_Vibe6_GameLimits.Text = MyGameLabels._Vibe_06
                frm_HiLow.lbl_Vibe7_Input.Text = MyGameLabels._Vibe_07
                frm_HiLow.lbl_Vibe7_GameLimits.Text = MyGameLabels._Vibe_07
                frm_HiLow.lbl_Vibe8_Input.Text = MyGameLabels._Vibe_08
                frm_HiLow.lbl_Vibe8_GameLimits.Text = MyGameLabels._Vibe_08
                frm_HiLow.lbl_Vibe9_Input.Text = MyGameLabels._Vibe_09
                frm_HiLow.lbl_Vibe9_GameLimits.Text = MyGameLabels._Vibe_09
            Catch ex As Exception

            End Try
        Else
            ' With no saved file, or with the no-game entry, both windows show the default names
            ' that CombineReset also uses.
            lbl_GameVibe1.Text = "GameVibe1"
            lbl_GameVibe2.Text = "GameVibe2"
            lbl_GameVibe3.Text = "GameVibe3"
            lbl_GameVibe4.Text = "GameVibe4"
            lbl_GameVibe5.Text = "GameVibe5"
            lbl_GameVibe6.Text = "GameVibe6"
            lbl_GameVibe7.Text = "GameVibe7"
            lbl_GameVibe8.Text = "GameVibe8"
            lbl_GameVibe9.Text = "GameVibe9"
            frm_HiLow.lbl_Vibe1_Input.Text = "GameVibe1"
            frm_HiLow.lbl_Vibe1_GameLimits.Text = "GameVibe1"
            frm_HiLow.lbl_Vibe2_Input.Text = "GameVibe2"
            frm_HiLow.lbl_Vibe2_GameLimits.Text = "GameVibe2"
            frm_HiLow.lbl_Vibe3_Input.Text = "GameVibe3"
            frm_HiLow.lbl_Vibe3_GameLimits.Text = "GameVibe3"
            frm_HiLow.lbl_Vibe4_Input.Text = "GameVibe4"
            frm_HiLow.lbl_Vibe4_GameLimits.Text = "GameVibe4"
            frm_HiLow.lbl_Vibe5_Input.Text = "GameVibe5"
            frm_HiLow.lbl_Vibe5_GameLimits.Text = "GameVibe5"
            frm_HiLow.lbl_Vibe6_Input.Text = "GameVibe6"
            frm_HiLow.lbl_Vibe6_GameLimits.Text = "GameVibe6"
            frm_HiLow.lbl_Vibe7_Input.Text = "GameVibe7"
            frm_HiLow.lbl_Vibe7_GameLimits.Text = "GameVibe7"
            frm_HiLow.lbl_Vibe8_Input.Text = "GameVibe8"
            frm_HiLow.lbl_Vibe8_GameLimits.Text = "GameVibe8"
            frm_HiLow.lbl_Vibe9_Input.Text = "GameVibe9"
            frm_HiLow.lbl_Vibe9_GameLimits.Text = "GameVibe9"
        End If

    End Sub
End Class
