' Turns one XML message into updates for a set of tuning controls and for the shared combined data
' held in Mod_NetTools. UpdateCombinedStruct deserializes the message into ButtKickerOutputs. It
' then pushes a game-active flag to every Tune control, but only when that flag changes. Next it
' walks channels 1 to 9 in order, splitting each non-empty output into a label and a value and
' handing the pieces to AddToFinalOutput. Between calls, the MuteVolume field keeps the last
' applied game-active state and each channel's _Lable field keeps the previous label. A separate
' timer tick asks frm_HiLow to redraw its values.
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Net.IPAddress
Imports System.Xml.Serialization
Imports System.IO
Imports GameVibe_PluginAPI

Partial Public Class frm_GameVibe
    Inherits System.Windows.Forms.Form

#Region "Get Multicast Command and build GameVibeData()"

    ''' <summary>
    ''' Holds the game-active state last pushed to the Tune controls. It starts False, so the first
    ''' "True" message always triggers a push, while a first "False" message pushes nothing because
    ''' the stored state already reads False.
    ''' </summary>
    Dim MuteVolume As Boolean

    ''' <summary>
    ''' Parses one serialized ButtKickerOutputs message and applies it. The game-active step runs
    ''' before any channel, and channels run strictly from 1 to 9. A failure on one channel shows
    ''' its message box and then moves on to the next channel rather than ending the call.
    ''' </summary>
    Private Sub UpdateCombinedStruct(ByVal InputString As String)
        ' A fresh instance is created before the Try so Outputs is never Nothing. A successful
        ' Deserialize replaces it with the parsed object.
        Dim Outputs As New ButtKickerOutputs
        Try
            ' The serializer is bound to ButtKickerOutputs, so the XML root and element names in
            ' InputString must match that type, or Deserialize throws and the Catch below ends the
            ' call.
            Dim XmlSerial As New XmlSerializer(GetType(ButtKickerOutputs))
            Dim StrRead As New StringReader(InputString)
            ' The StringReader feeds the whole of InputString to the serializer in one pass. The
            ' result is cast back to ButtKickerOutputs.
            Outputs = CType(XmlSerial.Deserialize(StrRead), ButtKickerOutputs)
            ' The reader is closed here only on the success path. Nothing after this point reads
            ' from it again.
            StrRead.Close()
        Catch ex As Exception
            ' Any deserialization failure ends the call silently: the flag is not changed, no
            ' channel is updated and no message box appears. The per-channel failures below behave
            ' differently.
            Exit Sub
        End Try

        ' Only the exact text "True" enters this branch. The inner check makes the push
        ' edge-triggered, so repeated "True" messages do not rewrite the Set_GameActive properties
        ' each time.
        If Outputs._ButtKicker_GameActive = "True" Then
            If MuteVolume = False Then
                MuteVolume = True
                ' The same value goes to both sound cards of the nine numbered tunes and the four
                ' corner tunes, which is 26 controls in total. A new Tune control must be added
                ' both here and in the matching False block below, or it will keep whatever state
                ' it had.
                Tune1_SoundCard1.Set_GameActive = MuteVolume
                Tune1_SoundCard2.Set_GameActive = MuteVolume
                Tune2_SoundCard1.Set_GameActive = MuteVolume
                Tune2_SoundCard2.Set_GameActive = MuteVolume
                Tune3_SoundCard1.Set_GameActive = MuteVolume
                Tune3_SoundCard2.Set_GameActive = MuteVolume
                Tune4_SoundCard1.Set_GameActive = MuteVolume
                Tune4_SoundCard2.Set_GameActive = MuteVolume
                Tune5_SoundCard1.Set_GameActive = MuteVolume
                Tune5_SoundCard2.Set_GameActive = MuteVolume
                Tune6_SoundCard1.Set_GameActive = MuteVolume
                Tune6_SoundCard2.Set_GameActive = MuteVolume
                Tune7_SoundCard1.Set_GameActive = MuteVolume
                Tune7_SoundCard2.Set_GameActive = MuteVolume
                Tune8_SoundCard1.Set_GameActive = MuteVolume
                Tune8_SoundCard2.Set_GameActive = MuteVolume
                Tune9_SoundCard1.Set_GameActive = MuteVolume
                Tune9_SoundCard2.Set_GameActive = MuteVolume

                ' The four corner tunes FL, FR, RL and RR are driven by the same flag as the
                ' numbered tunes, in the same pairs of sound cards.
                TuneFL_SoundCard1.Set_GameActive = MuteVolume
                TuneFL_SoundCard2.Set_GameActive = MuteVolume
                TuneFR_SoundCard1.Set_GameActive = MuteVolume
                TuneFR_SoundCard2.Set_GameActive = MuteVolume
                TuneRL_SoundCard1.Set_GameActive = MuteVolume
                TuneRL_SoundCard2.Set_GameActive = MuteVolume
                TuneRR_SoundCard1.Set_GameActive = MuteVolume
                TuneRR_SoundCard2.Set_GameActive = MuteVolume
            End If
        ElseIf (Outputs._ButtKicker_GameActive = "False") AndAlso (MuteVolume = True) Then
            ' Reached only for the exact text "False" while the stored state is True. Any other
            ' value, including an empty one, leaves both MuteVolume and the controls unchanged.
            MuteVolume = False
            ' Mirrors the list above with False. The two lists must name the same 26 controls, or
            ' one control would be switched on and never switched off again, or the reverse.
            Tune1_SoundCard1.Set_GameActive = MuteVolume
            Tune1_SoundCard2.Set_GameActive = MuteVolume
            Tune2_SoundCard1.Set_GameActive = MuteVolume
            Tune2_SoundCard2.Set_GameActive = MuteVolume
            Tune3_SoundCard1.Set_GameActive = MuteVolume
            Tune3_SoundCard2.Set_GameActive = MuteVolume
            Tune4_SoundCard1.Set_GameActive = MuteVolume
            Tune4_SoundCard2.Set_GameActive = MuteVolume
            Tune5_SoundCard1.Set_GameActive = MuteVolume
            Tune5_SoundCard2.Set_GameActive = MuteVolume
            Tune6_SoundCard1.Set_GameActive = MuteVolume
            Tune6_SoundCard2.Set_GameActive = MuteVolume
            Tune7_SoundCard1.Set_GameActive = MuteVolume
            Tune7_SoundCard2.Set_GameActive = MuteVolume
            Tune8_SoundCard1.Set_GameActive = MuteVolume
            Tune8_SoundCard2.Set_GameActive = MuteVolume
            Tune9_SoundCard1.Set_GameActive = MuteVolume
            Tune9_SoundCard2.Set_GameActive = MuteVolume

            TuneFL_SoundCard1.Set_GameActive = MuteVolume
            TuneFL_SoundCard2.Set_GameActive = MuteVolume
            TuneFR_SoundCard1.Set_GameActive = MuteVolume
            TuneFR_SoundCard2.Set_GameActive = MuteVolume
            TuneRL_SoundCard1.Set_GameActive = MuteVolume
            TuneRL_SoundCard2.Set_GameActive = MuteVolume
            TuneRR_SoundCard1.Set_GameActive = MuteVolume
            TuneRR_SoundCard2.Set_GameActive = MuteVolume
        End If

        ' An empty output skips this channel and leaves its stored label untouched. VB string
        ' comparison treats Nothing as equal to "", so a Nothing output is skipped as well instead
        ' of throwing here.
        If Outputs._ButtKicker_1_Output <> "" Then
            Try
                ' comma is the index just past the first comma, so for "engine,0.5" it is 7. With
                ' no comma, IndexOf returns -1 and comma becomes 0. The Substring on the next line
                ' then gets a length of -1 and throws, which lands in the Catch.
                Dim comma As Integer = Outputs._ButtKicker_1_Output.IndexOf(",") + 1
                ' The text before the first comma is lowercased and then title-cased using the
                ' current culture. So "CHASSIS", "chassis" and "Chassis" all become "Chassis", and
                ' "rear axle" becomes "Rear Axle".
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_1_Output.ToLower.Substring(0, comma - 1))

                ' Only the label "Chassis" carries a four-part value. Every other label carries a
                ' single value that is passed on unchanged.
                If Lable = "Chassis" Then
                    ' The text after the comma is split on ":" into corner values in FL, FR, RL,
                    ' RR order. For "chassis,0.2:0.7:0.5:0.1", Array holds "0.2", "0.7", "0.5" and
                    ' "0.1". With fewer than four parts, indexing throws after some corner calls
                    ' may already have run, and this message's label is then not stored.
                    Dim Array() As String = Outputs._ButtKicker_1_Output.Substring(comma, Outputs._ButtKicker_1_Output.Length - comma).Split(":")
                    ' Each corner value goes out under channel 1 with its corner code, together
                    ' with the label kept from the previous channel 1 message.
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_01._Lable, 1, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_01._Lable, 1, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_01._Lable, 1, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_01._Lable, 1, "RR")

                    ' The maximum starts from the FL field and is raised by any larger FR, RL or
                    ' RR value. These are single fields of MyGameVibeData_Combined, shared by all
                    ' nine channels, so they hold whatever the most recent writes left. With 0.2,
                    ' 0.7, 0.5 and 0.1, HighValue ends at 0.7.
                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    ' The maximum is sent again with an empty corner code, the same shape as a
                    ' single non-chassis value. Double.ToString formats with the current culture,
                    ' so the decimal separator follows the machine's regional settings.
                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_01._Lable, 1, "")
                Else
                    ' Everything after the first comma goes out whole. So "engine,0.5" sends
                    ' "0.5", "engine,0.5,1" sends "0.5,1", and a trailing comma sends an empty
                    ' string.
                    AddToFinalOutput(Outputs._ButtKicker_1_Output.Substring(comma, Outputs._ButtKicker_1_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_01._Lable, 1, "")
                End If
                ' The label is stored only after the AddToFinalOutput calls, so those calls get the
                ' label from the previous message on this channel, not this one. Moving this line
                ' above them changes what they receive.
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_01._Lable = Lable
            Catch ex As Exception
                ' The message text names only the channel and drops the exception details.
                ' MessageBox.Show is modal, so the remaining channels wait until the user closes
                ' it.
                MessageBox.Show("GameVibe1")
            End Try

        End If


        ' Channel 2 repeats channel 1's steps with channel number 2, the _GameVibeData_02 label
        ' and the "GameVibe2" message. Any change to the parsing must be made alike in all nine
        ' blocks.
        If Outputs._ButtKicker_2_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_2_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_2_Output.ToLower.Substring(0, comma - 1))

                If Lable = "Chassis" Then
                    ' Parts beyond the fourth are ignored, so "chassis,1:2:3:4:5" behaves like
                    ' "chassis,1:2:3:4".
                    Dim Array() As String = Outputs._ButtKicker_2_Output.Substring(comma, Outputs._ButtKicker_2_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_02._Lable, 2, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_02._Lable, 2, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_02._Lable, 2, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_02._Lable, 2, "RR")

                    ' These are the same shared corner fields read by channel 1, so this maximum
                    ' can reflect values written for other channels.
                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_02._Lable, 2, "")
                Else
                    AddToFinalOutput(Outputs._ButtKicker_2_Output.Substring(comma, Outputs._ButtKicker_2_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_02._Lable, 2, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_02._Lable = Lable
            Catch ex As Exception
                MessageBox.Show("GameVibe2")
            End Try

        End If

        ' Channel 3 follows the same pattern, reporting "GameVibe3" on failure. It runs even when
        ' earlier channels failed, because each channel has its own Try.
        If Outputs._ButtKicker_3_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_3_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_3_Output.ToLower.Substring(0, comma - 1))

                ' The label comparison is against the title-cased form, so any casing of "chassis"
                ' in the message selects the four-corner path.
                If Lable = "Chassis" Then
                    Dim Array() As String = Outputs._ButtKicker_3_Output.Substring(comma, Outputs._ButtKicker_3_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_03._Lable, 3, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_03._Lable, 3, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_03._Lable, 3, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_03._Lable, 3, "RR")

                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_03._Lable, 3, "")
                Else
                    AddToFinalOutput(Outputs._ButtKicker_3_Output.Substring(comma, Outputs._ButtKicker_3_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_03._Lable, 3, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_03._Lable = Lable
            Catch ex As Exception
                MessageBox.Show("GameVibe3")
            End Try

        End If

        ' Channel 4 follows the same pattern, using _GameVibeData_04 for the label passed to
        ' AddToFinalOutput and stored afterwards.
        If Outputs._ButtKicker_4_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_4_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_4_Output.ToLower.Substring(0, comma - 1))

                If Lable = "Chassis" Then
                    Dim Array() As String = Outputs._ButtKicker_4_Output.Substring(comma, Outputs._ButtKicker_4_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_04._Lable, 4, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_04._Lable, 4, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_04._Lable, 4, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_04._Lable, 4, "RR")

                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_04._Lable, 4, "")
                Else
                    AddToFinalOutput(Outputs._ButtKicker_4_Output.Substring(comma, Outputs._ButtKicker_4_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_04._Lable, 4, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_04._Lable = Lable
            Catch ex As Exception
                MessageBox.Show("GameVibe4")
            End Try

        End If

        ' Channel 5 follows the same pattern. An output with no comma at all shows "GameVibe5" and
        ' leaves this channel's stored label as it was.
        If Outputs._ButtKicker_5_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_5_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_5_Output.ToLower.Substring(0, comma - 1))

                If Lable = "Chassis" Then
                    Dim Array() As String = Outputs._ButtKicker_5_Output.Substring(comma, Outputs._ButtKicker_5_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_05._Lable, 5, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_05._Lable, 5, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_05._Lable, 5, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_05._Lable, 5, "RR")

                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_05._Lable, 5, "")
                Else
                    AddToFinalOutput(Outputs._ButtKicker_5_Output.Substring(comma, Outputs._ButtKicker_5_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_05._Lable, 5, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_05._Lable = Lable
            Catch ex As Exception
                MessageBox.Show("GameVibe5")
            End Try

        End If

        ' Channel 6 follows the same pattern, passing channel number 6 to each AddToFinalOutput
        ' call.
        If Outputs._ButtKicker_6_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_6_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_6_Output.ToLower.Substring(0, comma - 1))

                If Lable = "Chassis" Then
                    Dim Array() As String = Outputs._ButtKicker_6_Output.Substring(comma, Outputs._ButtKicker_6_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_06._Lable, 6, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_06._Lable, 6, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_06._Lable, 6, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_06._Lable, 6, "RR")

                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_06._Lable, 6, "")
                Else
                    AddToFinalOutput(Outputs._ButtKicker_6_Output.Substring(comma, Outputs._ButtKicker_6_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_06._Lable, 6, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_06._Lable = Lable
            Catch ex As Exception
                MessageBox.Show("GameVibe6")
            End Try

        End If

        ' Channel 7 follows the same pattern, with "GameVibe7" shown on any parse or indexing
        ' failure.
        If Outputs._ButtKicker_7_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_7_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_7_Output.ToLower.Substring(0, comma - 1))

                If Lable = "Chassis" Then
                    Dim Array() As String = Outputs._ButtKicker_7_Output.Substring(comma, Outputs._ButtKicker_7_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_07._Lable, 7, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_07._Lable, 7, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_07._Lable, 7, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_07._Lable, 7, "RR")

                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_07._Lable, 7, "")
                Else
                    AddToFinalOutput(Outputs._ButtKicker_7_Output.Substring(comma, Outputs._ButtKicker_7_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_07._Lable, 7, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_07._Lable = Lable
            Catch ex As Exception
                MessageBox.Show("GameVibe7")
            End Try

        End If

        ' Channel 8 follows the same pattern. Because the corner fields are shared, a chassis
        ' message here still reads them after channels 1 to 7 have run in this call.
        If Outputs._ButtKicker_8_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_8_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_8_Output.ToLower.Substring(0, comma - 1))

                If Lable = "Chassis" Then
                    Dim Array() As String = Outputs._ButtKicker_8_Output.Substring(comma, Outputs._ButtKicker_8_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_08._Lable, 8, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_08._Lable, 8, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_08._Lable, 8, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_08._Lable, 8, "RR")

                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_08._Lable, 8, "")
                Else
                    AddToFinalOutput(Outputs._ButtKicker_8_Output.Substring(comma, Outputs._ButtKicker_8_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_08._Lable, 8, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_08._Lable = Lable
            Catch ex As Exception
                MessageBox.Show("GameVibe8")
            End Try

        End If

        ' Channel 9 is the last one processed, so its chassis writes are the ones the corner
        ' fields hold when the call returns.
        If Outputs._ButtKicker_9_Output <> "" Then
            Try
                Dim comma As Integer = Outputs._ButtKicker_9_Output.IndexOf(",") + 1
                Dim Lable As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(Outputs._ButtKicker_9_Output.ToLower.Substring(0, comma - 1))

                If Lable = "Chassis" Then
                    ' The first corner call for channel 9, made with the label kept from the
                    ' previous channel 9 message.
                    Dim Array() As String = Outputs._ButtKicker_9_Output.Substring(comma, Outputs._ButtKicker_9_Output.Length - comma).Split(":")
                    AddToFinalOutput(Array(0), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_09._Lable, 9, "FL")
                    AddToFinalOutput(Array(1), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_09._Lable, 9, "FR")
                    AddToFinalOutput(Array(2), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_09._Lable, 9, "RL")
                    AddToFinalOutput(Array(3), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_09._Lable, 9, "RR")

                    Dim HighValue As Double = Mod_NetTools.MyGameVibeData_Combined._FL_Value

                    If Mod_NetTools.MyGameVibeData_Combined._FR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._FR_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RL_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RL_Value
                    If Mod_NetTools.MyGameVibeData_Combined._RR_Value > HighValue Then HighValue = Mod_NetTools.MyGameVibeData_Combined._RR_Value

                    ' As in every channel, the maximum follows the four corner calls, so it is
                    ' taken after they have run.
                    AddToFinalOutput(HighValue.ToString, Mod_NetTools.MyGameVibeData_Combined._GameVibeData_09._Lable, 9, "")
                Else
                    ' A non-chassis value for channel 9 is sent with an empty corner code,
                    ' matching the other channels.
                    AddToFinalOutput(Outputs._ButtKicker_9_Output.Substring(comma, Outputs._ButtKicker_9_Output.Length - comma), Mod_NetTools.MyGameVibeData_Combined._GameVibeData_09._Lable, 9, "")
                End If
                Mod_NetTools.MyGameVibeData_Combined._GameVibeData_09._Lable = Lable
            Catch ex As Exception
                ' This is the final channel's failure message. After it is closed, the call ends
                ' with nothing else left to process.
                MessageBox.Show("GameVibe9")
            End Try
        End If

    End Sub
#End Region 'Get Multicast Command and build GameVibeData()

#Region "Print floats to form"

    ''' <summary>
    ''' Each tick of tmr_PrintToForm hands the drawing to frm_HiLow.PrintToForm. The display is
    ''' therefore refreshed on the timer's schedule, separately from the calls to
    ''' UpdateCombinedStruct.
    ''' </summary>
    Private Sub tmr_PrintToForm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_PrintToForm.Tick
        frm_HiLow.PrintToForm() 'This method in the form class frm_HiLow.vb handles the form object because its easier to keep things together
    End Sub

#End Region 'Print floats to form

End Class
