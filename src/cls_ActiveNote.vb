' Drives one sound-based vibration channel. Start_Tune loads the channel's VibeID settings file
' and starts a background worker, and Stop_Tune clears the run flag that ends that worker. The
' worker (CreateNoise) first reads the chosen card's settings and sets the note's location, sound
' file and volume and frequency bands, then starts playback and loops with a 1 ms sleep per pass.
' Each pass reads one of nine numbered input slots from MyGameVibeData_Combined, MyGameHiLow and
' MyProfileSettings, and scales the value by the profile sensitivity. It then maps the value
' between the slot's low and high thresholds to a 0..1 position, which sets both the note's volume
' and its frequency. The mute, game-active and input-source properties are read on every pass.
' VibeID and the card must be set before Start_Tune.
Imports System.Threading
Imports GameVibe_PluginAPI

''' <summary>
''' Each instance plays a single MyNote, and the gear-shift timer fields belong to the instance, so
''' separate channels never share bump state.
''' </summary>
Public Class cls_ActiveNote

    ''' <summary>
    ''' Picks the slot the worker reads. Input_n uses MyGameHiLow._VibenHi/_VibenLow, and
    ''' MyProfileSettings._VolumeVibe_0n, _MutedVibe_0n and _ProfileVibe_0n. It also uses
    ''' MyGameVibeData_Combined._GameVibeData_0n. None matches no case in the loop, so the
    ''' thresholds and volume factor keep their zero start and the volume sent is 0.
    ''' </summary>
    Enum InputSource
        None
        Input_1
        Input_2
        Input_3
        Input_4
        Input_5
        Input_6
        Input_7
        Input_8
        Input_9
    End Enum

    ''' <summary>
    ''' Picks which half of the VibeID settings is used (the ...1 or ...2 fields), which
    ''' SoundCardSettingsN.cfg is loaded, and whether SoundCard1 or SoundCard2 caps the volume. With
    ''' None, no card case matches anywhere: volume and frequency bands stay 0 and no location or
    ''' sound file is set before playing.
    ''' </summary>
    Enum InputCard
        None
        Card_1
        Card_2
    End Enum

    ''' <summary>
    ''' Run flag shared with the worker thread. Start_Tune sets it before the thread starts, the
    ''' worker loops while it stays True, and Stop_Tune only clears it.
    ''' </summary>
    Private IsStarted As Boolean = False

    ''' <summary>
    ''' Read on every loop pass, so the slot can be switched while the note is playing.
    ''' </summary>
    Private DataSource As InputSource = InputSource.None
    ''' <summary>
    ''' Read by Start_Tune and at the top of CreateNoise to pick the settings. It is read again at
    ''' every recompute to pick the card volume caps.
    ''' </summary>
    Private CardSettings As InputCard = InputCard.None

    ''' <summary>
    ''' Volume gate: the note gets a nonzero volume only while Mute is False and
    ''' MuteVolume_GameActive is True. Both are read on every pass.
    ''' </summary>
    Private Mute As Boolean = False
    Private MuteVolume_GameActive As Boolean = False

    ''' <summary>
    ''' The single note this channel plays. CreateNoise configures and starts it, and stops it when
    ''' its loop ends.
    ''' </summary>
    Private MyNote As New MyAudio.Note
    ''' <summary>
    ''' Names the channel. It selects the settings file, and in the loop it decides by exact string
    ''' match whether chassis corner values, gear-shift detection or collision steering apply.
    ''' </summary>
    Private VibeID As String = ""
    ''' <summary>
    ''' Replaced by Start_Tune from the settings file. After that the worker only reads it.
    ''' </summary>
    Private MyVibID As New VibIDSettings
    ''' <summary>
    ''' _Output, _OldInput and _MyTimer carry LookForGearShift's state between calls. _Output starts
    ''' at -2, the value returned while no bump is active.
    ''' </summary>
    Private _Output As Double = -2
    Private _OldInput As Double = 0
    Private _MyTimer As New Stopwatch

    ''' <summary>
    ''' Takes effect on the worker's next pass. Unmuting also forces a recompute, because the muted
    ''' branch resets the change detector.
    ''' </summary>
    Public WriteOnly Property Set_Mute As Boolean
        Set(value As Boolean)
            Mute = value
        End Set
    End Property

    ''' <summary>
    ''' Must be True for anything to be heard. It starts False, so a new channel is silent until
    ''' this is set.
    ''' </summary>
    Public WriteOnly Property Set_GameActive As Boolean
        Set(value As Boolean)
            MuteVolume_GameActive = value
        End Set
    End Property

    Public WriteOnly Property Set_NoteInputSource As InputSource
        Set(value As InputSource)
            DataSource = value
        End Set
    End Property

    Public WriteOnly Property Set_NoteInputCard As InputCard
        Set(value As InputCard)
            CardSettings = value
        End Set
    End Property

    ''' <summary>
    ''' Set this before Start_Tune, which uses it to find the file. The worker also compares it on
    ''' every pass.
    ''' </summary>
    Public WriteOnly Property Set_VibeID As String
        Set(value As String)
            VibeID = value
        End Set
    End Property

    ''' <summary>
    ''' The settings file of an id, read here and written by the vibe settings window. All ids
    ''' containing "Chassis" share one file and all ids containing "Collision" share another,
    ''' while any other id uses a file named after itself.
    ''' </summary>
    Shared Function VibeIDFile(ByVal ID As String) As String
        ' Contains is an ordinal, case-sensitive test, and the chassis check comes first, so an id
        ' holding both words uses the chassis file.
        If ID.Contains("Chassis") = True Then
            Return (SavePath_GameVibe & "\VibeIDs\Chassis_VibrationID.cfg")
        ElseIf ID.Contains("Collision") = True Then
            Return (SavePath_GameVibe & "\VibeIDs\Collisions_VibrationID.cfg")
        Else
            ' The id is used as is, spaces included: "Gear Shift" gives VibeIDs\Gear
            ' Shift_VibrationID.cfg under SavePath_GameVibe.
            Return SavePath_GameVibe & "\VibeIDs\" & ID & "_VibrationID.cfg"
        End If
    End Function

    ''' <summary>
    ''' Reads the channel settings and starts the worker once; calls while running do nothing.
    ''' </summary>
    Sub Start_Tune()
        ' A call while the flag is True returns without reloading the file or starting another
        ' worker.
        If IsStarted = False Then

            Dim FilePath As String = VibeIDFile(VibeID)

            If IO.File.Exists(FilePath) = True Then
                'Create VibID settings from the VibrationID.cfg file
                Dim SR As New IO.StreamReader(FilePath)
                Dim MyString As String = SR.ReadToEnd
                SR.Close()
                ' MyVibID must be filled here, before the worker starts, because CreateNoise reads
                ' its card fields for setup and again during the loop.
                MyVibID = DeSerializeString(MyString, "VibeIDs_Settings")

                ' If the chosen card's location is "None", IsStarted stays False and no worker
                ' starts. The channel stays silent, and a later call reads the file again. With
                ' InputCard.None neither case matches and the worker still starts.
                Select Case CardSettings
                    Case InputCard.Card_1
                        If MyVibID._Location1 = "None" Then Exit Sub
                    Case InputCard.Card_2
                        If MyVibID._Location2 = "None" Then Exit Sub
                End Select

            Else
                ' After the message is closed, End terminates the whole process, so nothing after
                ' it runs.
                MessageBox.Show(VibeID.Replace(" ", "") & "_VibrationID.cfg file not found?" & vbNewLine & "Game Vibe will now exit.", "Game Vibe", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End ' End Game Vibe
            End If

            ' Set before the thread starts so the worker's loop condition is already True at its
            ' first check.
            IsStarted = True
            Dim MyThread As New Thread(AddressOf CreateNoise)
            ' A background thread does not keep the process alive when the application exits.
            MyThread.IsBackground = True
            MyThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Only clears the flag and returns at once. The worker leaves its loop at its next check and
    ''' then stops the note, so sound can last one more pass after this returns.
    ''' </summary>
    Sub Stop_Tune()
        If IsStarted = True Then
            IsStarted = False
        End If
    End Sub

    ''' <summary>
    ''' Worker body: one-time setup from the card and VibeID settings, then a loop that turns the
    ''' selected input into a note volume and frequency until IsStarted turns False.
    ''' </summary>
    Private Sub CreateNoise()

        'Frequency and Volume importation and linear calculations
        Dim NoteFreq_Start As Double
        Dim NoteFreq_End As Double

        ' Latest input after sensitivity scaling. It holds -2 when the slot is muted or when a
        ' gear bump is idle.
        Dim VibeDataCombined As Double = 0
        ' Position of the input between the slot's low and high thresholds, from 0 to 1, or -1
        ' when it is out of range.
        Dim VibeDataVolumeD As Double = -1
        Dim VibeDataFreqF As Double = 0

        ' d is the volume before the profile volume factor f. Both start at 0, so nothing is heard
        ' until a slot is selected and an in-range value is computed.
        Dim d As Double = 0
        Dim f As Double = 0

        ' The slot's thresholds, copied from MyGameHiLow on every pass so that threshold changes
        ' apply while playing.
        Dim SoundCard_Hi As Double = 0
        Dim SoundCard_Low As Double = 0

        'Load the soundcard settings from file.
        Dim SoundCardSettings As New SoundCard_Settings

        ' Either card loads into SoundCardSettings. A missing file leaves the default settings,
        ' so MinVolume and the card GUID keep their defaults.
        Select Case CardSettings
            ' Only the chosen card's file is read. Its MinVolume sets the volume band below, and
            ' its SoundCard_GUID is passed to PlayNote.
            Case InputCard.Card_1
                'Sound card 1 settings
                Dim FilePath1 As String = SavePath_GameVibe & "\SoundCardSettings1.cfg"
                If IO.File.Exists(FilePath1) = True Then
                    Dim SR1 As New IO.StreamReader(FilePath1)
                    Dim MyString As String = SR1.ReadToEnd
                    SR1.Close()

                    SoundCardSettings = DeSerializeString(MyString, "SoundCard_Settings")
                End If

            Case InputCard.Card_2
                'Sound card 2 settings
                Dim FilePath2 As String = SavePath_GameVibe & "\SoundCardSettings2.cfg"
                If IO.File.Exists(FilePath2) = True Then
                    Dim SR2 As New IO.StreamReader(FilePath2)
                    Dim MyString As String = SR2.ReadToEnd
                    SR2.Close()

                    SoundCardSettings = DeSerializeString(MyString, "SoundCard_Settings")
                End If
        End Select

        'Set Min and Max volumes for the Sound Cards
        Dim MinVolume As Double = SoundCardSettings.MinVolume
        ' The usable volume band runs from MinVolume to 100, and MaxVolume is its width. Example:
        ' MinVolume 20 gives a width of 80.
        Dim MaxVolume As Double = 100 - MinVolume

        'Set The start Volume and End Volume
        Dim Start_Vol As Double
        Dim End_Vol As Double
        'Set the ID Max an Min Volumes
        Select Case CardSettings
            Case InputCard.Card_1
                ' Start_Vol and End_Vol are percentages of that band, for the weakest and the
                ' strongest in-range input.
                Start_Vol = MyVibID._Start_Vol1
                End_Vol = MyVibID._End_Vol1
            Case InputCard.Card_2
                Start_Vol = MyVibID._Start_Vol2
                End_Vol = MyVibID._End_Vol2
        End Select

        ' Both ends reduce to MinVolume + MaxVolume * percent / 100. Example: MinVolume 20,
        ' Start_Vol 10, End_Vol 25 gives NewMax1 = 8 and NewMin1 = 28, then End_Vol_percent =
        ' 0.75, NewMax2 = 60 and NewMin2 = 40. In-range input therefore plays between 28 and 40,
        ' before the card caps and f are applied.
        Dim Start_Vol_percent As Double = Start_Vol * 0.01
        Dim End_Vol_percent As Double = (100 - End_Vol) * 0.01
        Dim NewMax1 As Double = MaxVolume * Start_Vol_percent
        Dim NewMax2 As Double = MaxVolume * End_Vol_percent
        Dim NewMin1 As Double = MinVolume + NewMax1
        Dim NewMin2 As Double = 100 - NewMax2

        ' Set only for a "3D" location on an id other than the four chassis corners. It lets the
        ' two collision ids move the note on every pass.
        Dim NoSoundLocation As Boolean = False

        Select Case CardSettings
            Case InputCard.Card_1
                ' Frequency band for this card. It is interpolated with the same 0..1 position as
                ' the volume.
                NoteFreq_Start = MyVibID._Start_Freq1
                NoteFreq_End = MyVibID._End_Freq1
                ' A location string not listed here makes no SetSoundLocation call, so MyNote
                ' keeps whatever location it already has.
                Select Case MyVibID._Location1
                    Case "All"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.All)
                    Case "FL"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FL)
                    Case "FR"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FR)
                    Case "RL"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RL)
                    Case "RR"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RR)
                    Case "F"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                    Case "B"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                    Case "L"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                    Case "R"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                    ' For "3D", the four chassis ids play on their own corner, and any other id
                    ' starts on All with the steering flag set.
                    Case "3D"
                        'Port for devleopemt of 3D sound.
                        Select Case VibeID
                            Case "Chassis FL"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FL)
                            Case "Chassis FR"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FR)
                            Case "Chassis RL"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RL)
                            Case "Chassis RR"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RR)
                            Case Else
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.All)
                                'A flag to trigger surge/sway directionalty for the "three 3D virutal bass shaker" test.
                                NoSoundLocation = True
                        End Select
                End Select

                ' The sound file is set during setup, ahead of the PlayNote call.
                MyNote.SetSoundFileName(MyVibID._SoundFileName1)

            ' Mirrors the Card_1 block with the ...2 fields. A change to one block needs the same
            ' change in the other.
            Case InputCard.Card_2
                NoteFreq_Start = MyVibID._Start_Freq2
                NoteFreq_End = MyVibID._End_Freq2
                Select Case MyVibID._Location2
                    Case "All"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.All)
                    Case "FL"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FL)
                    Case "FR"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FR)
                    Case "RL"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RL)
                    Case "RR"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RR)
                    Case "F"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                    Case "B"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                    Case "L"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                    Case "R"
                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                    Case "3D"
                        'Port for devleopemt of 3D sound.
                        Select Case VibeID
                            Case "Chassis FL"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FL)
                            Case "Chassis FR"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.FR)
                            Case "Chassis RL"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RL)
                            Case "Chassis RR"
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.RR)
                            Case Else
                                MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.All)
                                'A flag to trigger surge/sway directionalty for the "three 3D virutal bass shaker" test.
                                NoSoundLocation = True
                        End Select
                End Select

                MyNote.SetSoundFileName(MyVibID._SoundFileName2)
        End Select

        'Set the volume and frequency to zero and play the audio.
        MyNote.SetVolume_GameVibe(0)
        MyNote.SetFrequency_GameVibe(0)

        ' A hundred Sleep(1) calls before playback begins. Each lasts at least 1 ms, so the wait
        ' is at least about 100 ms.
        For i As Integer = 0 To 99
            Thread.Sleep(1)
        Next

        ' Playback starts here, only after location, sound file, volume and frequency have all
        ' been set above.
        MyNote.PlayNote_GameVibe(GameVibeHandle, SoundCardSettings.SoundCard_GUID)

        ' Starts at -5, which differs from the initial 0 and from the -2 marker, so the first pass
        ' recomputes unless the input itself reads -5.
        Dim OldVibeData As Double = -5

        ' Each pass reads the selected slot and recomputes volume position and frequency only if
        ' the value changed. It then applies the volume gate and sleeps. The note is stopped once
        ' the loop ends.
        Do While IsStarted = True

            ' DataSource is read afresh each pass. None matches no case and leaves every value as
            ' it was.
            Select Case DataSource
                Case cls_ActiveNote.InputSource.Input_1

                    ' Thresholds bounding the in-range window for this slot; the range check after
                    ' the Select uses them.
                    SoundCard_Hi = MyGameHiLow._Vibe1Hi
                    SoundCard_Low = MyGameHiLow._Vibe1Low
                    ' Profile volume as a factor, e.g. 80 gives 0.8. It is applied last, when the
                    ' volume is set.
                    f = MyProfileSettings._VolumeVibe_01 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_01 = False Then
                        ' Ids are matched exactly. The four chassis corners read their own corner
                        ' value, and Gear Shift goes through LookForGearShift with no sensitivity
                        ' scaling. The two collision ids may also steer the location.
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_01)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_01)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_01)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_01)
                            Case "Gear Shift"
                                ' Returns the changed value for about _ShiftBumpMS ms after a
                                ' change, and -2 otherwise.
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_01._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_01._Value, MyProfileSettings._ProfileVibe_01)

                                ' Only applies with the 3D flag. The location follows Sway_Dir on
                                ' every pass, False to L and True to R, even when the value has
                                ' not changed.
                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If


                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_01._Value, MyProfileSettings._ProfileVibe_01)

                                ' Surge_Dir False plays at the back and True at the front, again
                                ' on every pass.
                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            ' Any other id scales this slot's own value by the profile
                            ' sensitivity.
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_01._Value, MyProfileSettings._ProfileVibe_01)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If

                ' Input_2 through Input_9 repeat the Input_1 logic with their own numbered fields.
                ' A change to one case needs the same change in all nine.
                Case cls_ActiveNote.InputSource.Input_2

                    SoundCard_Hi = MyGameHiLow._Vibe2Hi
                    SoundCard_Low = MyGameHiLow._Vibe2Low

                    f = MyProfileSettings._VolumeVibe_02 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_02 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_02)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_02)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_02)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_02)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_02._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_02._Value, MyProfileSettings._ProfileVibe_02)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If

                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_02._Value, MyProfileSettings._ProfileVibe_02)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_02._Value, MyProfileSettings._ProfileVibe_02)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If

                ' Slot 3 fields throughout, including _GameVibeData_03 for gear shift and
                ' collisions.
                Case cls_ActiveNote.InputSource.Input_3

                    SoundCard_Hi = MyGameHiLow._Vibe3Hi
                    SoundCard_Low = MyGameHiLow._Vibe3Low

                    f = MyProfileSettings._VolumeVibe_03 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_03 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_03)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_03)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_03)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_03)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_03._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_03._Value, MyProfileSettings._ProfileVibe_03)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If


                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_03._Value, MyProfileSettings._ProfileVibe_03)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_03._Value, MyProfileSettings._ProfileVibe_03)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If

                ' Slot 4 fields throughout, in the same order as slot 1.
                Case cls_ActiveNote.InputSource.Input_4

                    SoundCard_Hi = MyGameHiLow._Vibe4Hi
                    SoundCard_Low = MyGameHiLow._Vibe4Low

                    f = MyProfileSettings._VolumeVibe_04 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_04 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_04)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_04)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_04)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_04)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_04._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_04._Value, MyProfileSettings._ProfileVibe_04)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If

                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_04._Value, MyProfileSettings._ProfileVibe_04)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If

                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_04._Value, MyProfileSettings._ProfileVibe_04)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If

                ' Slot 5 fields throughout, in the same order as slot 1.
                Case cls_ActiveNote.InputSource.Input_5

                    SoundCard_Hi = MyGameHiLow._Vibe5Hi
                    SoundCard_Low = MyGameHiLow._Vibe5Low

                    f = MyProfileSettings._VolumeVibe_05 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_05 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_05)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_05)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_05)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_05)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_05._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_05._Value, MyProfileSettings._ProfileVibe_05)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If


                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_05._Value, MyProfileSettings._ProfileVibe_05)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_05._Value, MyProfileSettings._ProfileVibe_05)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If

                ' Slot 6 fields throughout, in the same order as slot 1.
                Case cls_ActiveNote.InputSource.Input_6

                    SoundCard_Hi = MyGameHiLow._Vibe6Hi
                    SoundCard_Low = MyGameHiLow._Vibe6Low

                    f = MyProfileSettings._VolumeVibe_06 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_06 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_06)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_06)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_06)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_06)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_06._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_06._Value, MyProfileSettings._ProfileVibe_06)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If

                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_06._Value, MyProfileSettings._ProfileVibe_06)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_06._Value, MyProfileSettings._ProfileVibe_06)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If

                ' Slot 7 fields throughout, in the same order as slot 1.
                Case cls_ActiveNote.InputSource.Input_7

                    SoundCard_Hi = MyGameHiLow._Vibe7Hi
                    SoundCard_Low = MyGameHiLow._Vibe7Low

                    f = MyProfileSettings._VolumeVibe_07 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_07 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_07)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_07)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_07)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_07)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_07._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_07._Value, MyProfileSettings._ProfileVibe_07)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If

                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_07._Value, MyProfileSettings._ProfileVibe_07)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_07._Value, MyProfileSettings._ProfileVibe_07)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If

                ' Slot 8 fields throughout, in the same order as slot 1.
                Case cls_ActiveNote.InputSource.Input_8

                    SoundCard_Hi = MyGameHiLow._Vibe8Hi
                    SoundCard_Low = MyGameHiLow._Vibe8Low

                    f = MyProfileSettings._VolumeVibe_08 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_08 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_08)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_08)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_08)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_08)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_08._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_08._Value, MyProfileSettings._ProfileVibe_08)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If

                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_08._Value, MyProfileSettings._ProfileVibe_08)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_08._Value, MyProfileSettings._ProfileVibe_08)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2
                    End If
                ' Slot 9, the last one. Any value of DataSource outside Input_1 to Input_9 falls
                ' past every case.
                Case cls_ActiveNote.InputSource.Input_9

                    SoundCard_Hi = MyGameHiLow._Vibe9Hi
                    SoundCard_Low = MyGameHiLow._Vibe9Low

                    f = MyProfileSettings._VolumeVibe_09 * 0.01

                    'Scale Data for Sensitivity
                    If MyProfileSettings._MutedVibe_09 = False Then
                        Select Case VibeID
                            Case "Chassis FL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FL_Value, MyProfileSettings._ProfileVibe_09)
                            Case "Chassis FR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._FR_Value, MyProfileSettings._ProfileVibe_09)
                            Case "Chassis RL"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RL_Value, MyProfileSettings._ProfileVibe_09)
                            Case "Chassis RR"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._RR_Value, MyProfileSettings._ProfileVibe_09)
                            Case "Gear Shift"
                                VibeDataCombined = LookForGearShift(MyGameVibeData_Combined._GameVibeData_09._Value)
                            Case "Collision L/R"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_09._Value, MyProfileSettings._ProfileVibe_09)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Sway_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.L)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.R)
                                    End If
                                End If

                            Case "Collision F/B"
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_09._Value, MyProfileSettings._ProfileVibe_09)

                                If NoSoundLocation = True Then
                                    If MyGameVibeData_Combined.Surge_Dir = False Then
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.B)
                                    Else
                                        MyNote.SetSoundLocation_GameVibe(IPlugin_GameVibe.Soundlocation.F)
                                    End If
                                End If
                            Case Else
                                VibeDataCombined = SetSensativity(MyGameVibeData_Combined._GameVibeData_09._Value, MyProfileSettings._ProfileVibe_09)
                        End Select
                    Else 'Mute = True
                        VibeDataCombined = -2

                    End If

            End Select

            ' Volume position and frequency are recomputed only when the input changes; otherwise
            ' d and the frequency keep their last values. The gate below still reapplies d * f on
            ' every pass, so a profile volume change is heard without new data.
            If VibeDataCombined <> OldVibeData Then
                OldVibeData = VibeDataCombined
                ' Hi must exceed Low, or every input counts as out of range. Example with Low 10
                ' and Hi 50: input 30 gives (30 - 10) / 40 = 0.5, input 70 clips to 1, and input 5
                ' gives -1. An input exactly at Low gives 0, which plays at NewMin1, not silence.
                If VibeDataCombined >= SoundCard_Low And SoundCard_Hi > SoundCard_Low Then
                    If VibeDataCombined < SoundCard_Hi Then
                        'Calculate relative linear scale for audio rate
                        VibeDataVolumeD = (VibeDataCombined - SoundCard_Low) / (SoundCard_Hi - SoundCard_Low)
                    Else
                        'Calculate relative linear scale for audio rate
                        VibeDataVolumeD = 1
                    End If

                Else
                    ' Out of range: d becomes 0 below, and the frequency is left at its previous
                    ' value.
                    VibeDataVolumeD = -1

                End If

                'Calculate the Volume for each new bass shaker level
                If VibeDataVolumeD <> -1 Then

                    'Calculate the volume so only the max volume % allowed for the Bass Shakers is played.
                    d = (NewMin2 - NewMin1) * VibeDataVolumeD + NewMin1

                    ' d has been interpolated from NewMin1 to NewMin2; with 28 and 40, position
                    ' 0.5 gives 34. The card caps then scale it: "All" by MaxAllVolume percent,
                    ' and front locations plus the two front chassis ids by MaxFrontVolume
                    ' percent. The two checks are independent, so a front chassis id on "All" gets
                    ' both factors.
                    Select Case CardSettings
                        Case InputCard.Card_1
                            If MyVibID._Location1 = "All" Then
                                d = d * SoundCard1.MaxAllVolume * 0.01
                            End If
                            If MyVibID._Location1 = "FL" Or MyVibID._Location1 = "FR" Or MyVibID._Location1 = "F" Or _
                               VibeID = "Chassis FL" Or VibeID = "Chassis FR" Then
                                d = d * SoundCard1.MaxFrontVolume * 0.01
                            End If

                        ' Same caps, taken from SoundCard2, for the second card's locations.
                        Case InputCard.Card_2
                            If MyVibID._Location2 = "All" Then
                                d = d * SoundCard2.MaxAllVolume * 0.01
                            End If
                            If MyVibID._Location2 = "FL" Or MyVibID._Location2 = "FR" Or MyVibID._Location2 = "F" Or _
                               VibeID = "Chassis FL" Or VibeID = "Chassis FR" Then
                                d = d * SoundCard2.MaxFrontVolume * 0.01
                            End If
                    End Select

                    ' Frequency uses the same 0..1 position as volume, running from
                    ' NoteFreq_Start to NoteFreq_End, and it is sent doubled. Example: 20 to 60 at
                    ' 0.5 gives 40, sent as 80.
                    VibeDataFreqF = (NoteFreq_End - NoteFreq_Start) * VibeDataVolumeD + NoteFreq_Start

                    'Send values to the audio thread.
                    MyNote.SetFrequency_GameVibe(VibeDataFreqF * 2)

                Else
                    ' Silences an out-of-range input until the next in-range change restores a
                    ' volume.
                    d = 0
                End If
            End If

            'Set the Volume
            If Mute = False And MuteVolume_GameActive = True Then
                ' Final volume is d times the profile factor: d of 34 with f of 0.8 sends 27.2.
                MyNote.SetVolume_GameVibe(d * f)
            Else
                ' Muted or game inactive: the volume is sent as 0 and OldVibeData is reset, so the
                ' first pass after unmuting recomputes even if the input did not change. An extra
                ' 1 ms sleep slows the idle loop.
                MyNote.SetVolume_GameVibe(0)
                OldVibeData = -5
                Thread.Sleep(1)
            End If
            ' Each pass sleeps at least 1 ms. When the loop ends, the note is stopped on this same
            ' worker thread.
            Thread.Sleep(1)
        Loop

        'Kill the audio thread
        MyNote.StopNote_GameVibe()

    End Sub

    ''' <summary>
    ''' Multiplies by 1 + Sensitivity / 100. Input 40 with 25 gives 50, with -50 gives 20, and with
    ''' -100 gives 0. Muted slots skip this call, so the -2 marker is never scaled.
    ''' </summary>
    Private Function SetSensativity(Input As Double, Sensitivity As Integer) As Double
        Return Input + (Input * (Sensitivity * 0.01))
    End Function

    ''' <summary>
    ''' Turns a stepped value into a timed bump: a nonzero change is returned for about _ShiftBumpMS
    ''' ms, then -2. Example with 100 ms: a change from 2 to 3 returns 3 on calls within 100 ms of
    ''' the change, then -2 until the value changes again.
    ''' </summary>
    Private Function LookForGearShift(Input As Double) As Double

        ' The timeout is checked first. On the call where it passes, the timer stops, and with no
        ' new change -2 is returned on that same call.
        If _MyTimer.IsRunning = True AndAlso _
            _MyTimer.ElapsedMilliseconds > MyProfileSettings._ShiftBumpMS Then
            _MyTimer.Stop()
        End If

        ' A change to 0 does not start a bump. _OldInput starts at 0, so the first nonzero value
        ' seen counts as a change and gives a bump.
        If Input <> _OldInput And Input <> 0 Then
            _MyTimer.Restart()
            _Output = Input
        Else
            ' While the timer runs, a repeated value or a 0 keeps returning the held value.
            If _MyTimer.IsRunning = False Then
                _Output = -2
            End If
        End If
        ' Updated on every call, so a return to an earlier value still counts as a change and
        ' restarts the bump.
        _OldInput = Input
        Return _Output
    End Function
End Class
