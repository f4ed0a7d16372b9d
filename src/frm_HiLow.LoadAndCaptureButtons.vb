' Part of the frm_HiLow form that loads a game's high and low limits for nine vibration channels,
' shows live channel values, and runs nine capture buttons. Load_HiLow turns a game name into a
' profile path under SavePath_GameVibe and fills MyGameHiLow and the eighteen limit text boxes,
' from the file or from zeros. Each capture button cycles through off, high and low; its color is
' the visible state and Struct_TuningCenter holds the matching flags. On form load,
' Load_HiLow_Buttons sets those flags from HiLowButtons.cfg or from defaults before the buttons
' are painted. A click sets WriteHiLowButtons, which is the only condition Save_HiLow_Buttons
' checks before writing the structure back to that file.
Partial Public Class frm_HiLow
    Inherits System.Windows.Forms.Form

    Sub Load_HiLow(ByVal GameName As String)

        ' Spaces are stripped before the path is built, and the stripped name is also what the
        ' fallback branch stores. For example, "My Game" becomes "MyGame", and the path ends in
        ' "\HiLowProfiles\MyGame_HiLow.cfg".
        GameName = Replace(GameName, " ", "")
        Dim HiLowPath As String = SavePath_GameVibe & "\HiLowProfiles\" & GameName & "_HiLow.cfg"

        ' No exception handler surrounds this read, so a failure to open, read or deserialize the
        ' profile reaches the caller of Load_HiLow. Load_HiLow_Buttons handles its own file
        ' differently.
        If IO.File.Exists(HiLowPath) Then

            ' The reader is closed before deserializing, so the file is released whether or not
            ' the conversion below succeeds.
            Dim objReader As New System.IO.StreamReader(HiLowPath)
            Dim SerializedString As String = objReader.ReadToEnd()
            objReader.Close()
            ' DeSerializeString receives the name "GameHiLow" alongside the text, just as the
            ' buttons file uses "TuningCenterButtons". The result is cast to GameHiLow, so content
            ' of another type fails at this cast.
            MyGameHiLow = CType(DeSerializeString(SerializedString, "GameHiLow"), GameHiLow)

        Else

            ' With no profile on disk, the game name and all eighteen limits are reset to zero, so
            ' no limits from a game loaded earlier carry over. Nothing is written to disk here.
            MyGameHiLow._GameName = GameName
            MyGameHiLow._Vibe1Hi = 0
            MyGameHiLow._Vibe1Low = 0
            MyGameHiLow._Vibe2Hi = 0
            MyGameHiLow._Vibe2Low = 0
            MyGameHiLow._Vibe3Hi = 0
            MyGameHiLow._Vibe3Low = 0
            MyGameHiLow._Vibe4Hi = 0
            MyGameHiLow._Vibe4Low = 0
            MyGameHiLow._Vibe5Hi = 0
            MyGameHiLow._Vibe5Low = 0
            MyGameHiLow._Vibe6Hi = 0
            MyGameHiLow._Vibe6Low = 0
            MyGameHiLow._Vibe7Hi = 0
            MyGameHiLow._Vibe7Low = 0
            MyGameHiLow._Vibe8Hi = 0
            MyGameHiLow._Vibe8Low = 0
            MyGameHiLow._Vibe9Hi = 0
            MyGameHiLow._Vibe9Low = 0

        End If

        ' Both branches end here, so the text boxes always show whatever MyGameHiLow holds after
        ' loading. For example, a missing profile shows "0" in every box.
        txt_Hi_Vibe1_GameLimits.Text = MyGameHiLow._Vibe1Hi.ToString
        txt_Low_Vibe1_GameLimits.Text = MyGameHiLow._Vibe1Low.ToString
        txt_Hi_Vibe2_GameLimits.Text = MyGameHiLow._Vibe2Hi.ToString
        txt_Low_Vibe2_GameLimits.Text = MyGameHiLow._Vibe2Low.ToString
        txt_Hi_Vibe3_GameLimits.Text = MyGameHiLow._Vibe3Hi.ToString
        txt_Low_Vibe3_GameLimits.Text = MyGameHiLow._Vibe3Low.ToString
        txt_Hi_Vibe4_GameLimits.Text = MyGameHiLow._Vibe4Hi.ToString
        txt_Low_Vibe4_GameLimits.Text = MyGameHiLow._Vibe4Low.ToString
        txt_Hi_Vibe5_GameLimits.Text = MyGameHiLow._Vibe5Hi.ToString
        txt_Low_Vibe5_GameLimits.Text = MyGameHiLow._Vibe5Low.ToString
        txt_Hi_Vibe6_GameLimits.Text = MyGameHiLow._Vibe6Hi.ToString
        txt_Low_Vibe6_GameLimits.Text = MyGameHiLow._Vibe6Low.ToString
        txt_Hi_Vibe7_GameLimits.Text = MyGameHiLow._Vibe7Hi.ToString
        txt_Low_Vibe7_GameLimits.Text = MyGameHiLow._Vibe7Low.ToString
        txt_Hi_Vibe8_GameLimits.Text = MyGameHiLow._Vibe8Hi.ToString
        txt_Low_Vibe8_GameLimits.Text = MyGameHiLow._Vibe8Low.ToString
        txt_Hi_Vibe9_GameLimits.Text = MyGameHiLow._Vibe9Hi.ToString
        txt_Low_Vibe9_GameLimits.Text = MyGameHiLow._Vibe9Low.ToString

    End Sub

    ''' <summary>
    ''' Runs once when the form opens. The capture button states are restored first, so the buttons
    ''' show their saved or default colors before any live values arrive.
    ''' </summary>
    Private Sub frm_HiLow_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Load_HiLow_Buttons()

        ' The print timer on frm_GameVibe is turned on here only when that form reports a started
        ' game. Otherwise the timer is left as it was.
        If frm_GameVibe.GameStarted Then
            frm_GameVibe.tmr_PrintToForm.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the channel 1 input text into this form's limits area and into the matching label on
    ''' frm_GameVibe. Any text change, including an empty string, is copied as is.
    ''' </summary>
    Private Sub lbl_Vibe1_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe1_Input.TextChanged

        lbl_Vibe1_GameLimits.Text = lbl_Vibe1_Input.Text
        frm_GameVibe.lbl_GameVibe1.Text = lbl_Vibe1_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring as channel 1, for channel 2: one text source feeds both labels.
    ''' </summary>
    Private Sub lbl_Vibe2_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe2_Input.TextChanged

        lbl_Vibe2_GameLimits.Text = lbl_Vibe2_Input.Text
        frm_GameVibe.lbl_GameVibe2.Text = lbl_Vibe2_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for channel 3.
    ''' </summary>
    Private Sub lbl_Vibe3_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe3_Input.TextChanged

        lbl_Vibe3_GameLimits.Text = lbl_Vibe3_Input.Text
        frm_GameVibe.lbl_GameVibe3.Text = lbl_Vibe3_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for channel 4.
    ''' </summary>
    Private Sub lbl_Vibe4_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe4_Input.TextChanged

        lbl_Vibe4_GameLimits.Text = lbl_Vibe4_Input.Text
        frm_GameVibe.lbl_GameVibe4.Text = lbl_Vibe4_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for channel 5.
    ''' </summary>
    Private Sub lbl_Vibe5_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe5_Input.TextChanged

        lbl_Vibe5_GameLimits.Text = lbl_Vibe5_Input.Text
        frm_GameVibe.lbl_GameVibe5.Text = lbl_Vibe5_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for channel 6.
    ''' </summary>
    Private Sub lbl_Vibe6_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe6_Input.TextChanged

        lbl_Vibe6_GameLimits.Text = lbl_Vibe6_Input.Text
        frm_GameVibe.lbl_GameVibe6.Text = lbl_Vibe6_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for channel 7.
    ''' </summary>
    Private Sub lbl_Vibe7_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe7_Input.TextChanged

        lbl_Vibe7_GameLimits.Text = lbl_Vibe7_Input.Text
        frm_GameVibe.lbl_GameVibe7.Text = lbl_Vibe7_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for channel 8.
    ''' </summary>
    Private Sub lbl_Vibe8_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe8_Input.TextChanged

        lbl_Vibe8_GameLimits.Text = lbl_Vibe8_Input.Text
        frm_GameVibe.lbl_GameVibe8.Text = lbl_Vibe8_Input.Text

    End Sub

    ''' <summary>
    ''' Same mirroring for channel 9.
    ''' </summary>
    Private Sub lbl_Vibe9_Input_TextChanged(sender As Object, e As EventArgs) Handles lbl_Vibe9_Input.TextChanged

        lbl_Vibe9_GameLimits.Text = lbl_Vibe9_Input.Text
        frm_GameVibe.lbl_GameVibe9.Text = lbl_Vibe9_Input.Text

    End Sub

    ''' <summary>
    ''' Public refresh that copies the current _Value of each of the nine combined channels into its
    ''' input text box. Each value passes through ToString, so the boxes show the default string
    ''' form of the value.
    ''' </summary>
    Sub PrintToForm()

        txt_Vibe1_Input.Text = MyGameVibeData_Combined._GameVibeData_01._Value.ToString
        txt_Vibe2_Input.Text = MyGameVibeData_Combined._GameVibeData_02._Value.ToString
        txt_Vibe3_Input.Text = MyGameVibeData_Combined._GameVibeData_03._Value.ToString
        txt_Vibe4_Input.Text = MyGameVibeData_Combined._GameVibeData_04._Value.ToString
        txt_Vibe5_Input.Text = MyGameVibeData_Combined._GameVibeData_05._Value.ToString
        txt_Vibe6_Input.Text = MyGameVibeData_Combined._GameVibeData_06._Value.ToString
        txt_Vibe7_Input.Text = MyGameVibeData_Combined._GameVibeData_07._Value.ToString
        txt_Vibe8_Input.Text = MyGameVibeData_Combined._GameVibeData_08._Value.ToString
        txt_Vibe9_Input.Text = MyGameVibeData_Combined._GameVibeData_09._Value.ToString

    End Sub

    ''' <summary>
    ''' Three-state cycle that reads the button's current BackColor as its state: off goes to high,
    ''' high goes to low, and any other color goes to off. For example, clicks starting from off
    ''' give high (capture on, Hi on), then low (capture on, Hi off), then off (both flags off).
    ''' </summary>
    Private Sub btn_GameVibe1_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe1_Capture.MouseDown
        ' The color is the only state read here. A button whose color does not match the flags in
        ' Struct_TuningCenter follows its color on the next click.
        If btn_GameVibe1_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe1_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            ' Setting the hover color to match keeps the state color visible while the pointer is
            ' still over the button.
            btn_GameVibe1_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe1_Capture = True
            Struct_TuningCenter._GameVibe1_Hi = True
        ElseIf btn_GameVibe1_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe1_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe1_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe1_Capture = True
            Struct_TuningCenter._GameVibe1_Hi = False
        Else
            btn_GameVibe1_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe1_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe1_Capture = False
            Struct_TuningCenter._GameVibe1_Hi = False
        End If
        ' Marks the button states as changed so that Save_HiLow_Buttons writes them. Every click
        ' sets it, even one that returns the button to off.
        WriteHiLowButtons = True
        ' Moves focus to btn_Focus, so the capture button does not keep keyboard focus after the
        ' click.
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same off, high, low cycle as channel 1, driving the channel 2 flags in Struct_TuningCenter.
    ''' </summary>
    Private Sub btn_GameVibe2_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe2_Capture.MouseDown
        If btn_GameVibe2_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe2_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe2_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe2_Capture = True
            Struct_TuningCenter._GameVibe2_Hi = True
        ElseIf btn_GameVibe2_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe2_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe2_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe2_Capture = True
            Struct_TuningCenter._GameVibe2_Hi = False
        Else
            btn_GameVibe2_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe2_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe2_Capture = False
            Struct_TuningCenter._GameVibe2_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same three-state cycle for channel 3.
    ''' </summary>
    Private Sub btn_GameVibe3_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe3_Capture.MouseDown
        If btn_GameVibe3_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe3_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe3_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe3_Capture = True
            Struct_TuningCenter._GameVibe3_Hi = True
        ElseIf btn_GameVibe3_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe3_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe3_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe3_Capture = True
            Struct_TuningCenter._GameVibe3_Hi = False
        Else
            btn_GameVibe3_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe3_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe3_Capture = False
            Struct_TuningCenter._GameVibe3_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same three-state cycle for channel 4.
    ''' </summary>
    Private Sub btn_GameVibe4_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe4_Capture.MouseDown
        If btn_GameVibe4_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe4_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe4_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe4_Capture = True
            Struct_TuningCenter._GameVibe4_Hi = True
        ElseIf btn_GameVibe4_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe4_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe4_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe4_Capture = True
            Struct_TuningCenter._GameVibe4_Hi = False
        Else
            btn_GameVibe4_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe4_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe4_Capture = False
            Struct_TuningCenter._GameVibe4_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same three-state cycle for channel 5.
    ''' </summary>
    Private Sub btn_GameVibe5_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe5_Capture.MouseDown
        If btn_GameVibe5_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe5_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe5_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe5_Capture = True
            Struct_TuningCenter._GameVibe5_Hi = True
        ElseIf btn_GameVibe5_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe5_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe5_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe5_Capture = True
            Struct_TuningCenter._GameVibe5_Hi = False
        Else
            btn_GameVibe5_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe5_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe5_Capture = False
            Struct_TuningCenter._GameVibe5_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same three-state cycle for channel 6.
    ''' </summary>
    Private Sub btn_GameVibe6_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe6_Capture.MouseDown
        If btn_GameVibe6_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe6_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe6_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe6_Capture = True
            Struct_TuningCenter._GameVibe6_Hi = True
        ElseIf btn_GameVibe6_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe6_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe6_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe6_Capture = True
            Struct_TuningCenter._GameVibe6_Hi = False
        Else
            btn_GameVibe6_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe6_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe6_Capture = False
            Struct_TuningCenter._GameVibe6_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same three-state cycle for channel 7.
    ''' </summary>
    Private Sub btn_GameVibe7_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe7_Capture.MouseDown
        If btn_GameVibe7_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe7_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe7_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe7_Capture = True
            Struct_TuningCenter._GameVibe7_Hi = True
        ElseIf btn_GameVibe7_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe7_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe7_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe7_Capture = True
            Struct_TuningCenter._GameVibe7_Hi = False
        Else
            btn_GameVibe7_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe7_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe7_Capture = False
            Struct_TuningCenter._GameVibe7_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same three-state cycle for channel 8.
    ''' </summary>
    Private Sub btn_GameVibe8_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe8_Capture.MouseDown
        If btn_GameVibe8_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe8_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe8_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe8_Capture = True
            Struct_TuningCenter._GameVibe8_Hi = True
        ElseIf btn_GameVibe8_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe8_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe8_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe8_Capture = True
            Struct_TuningCenter._GameVibe8_Hi = False
        Else
            btn_GameVibe8_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe8_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe8_Capture = False
            Struct_TuningCenter._GameVibe8_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Same three-state cycle for channel 9. Like the others, it changes only its own two flags
    ''' plus the shared write flag.
    ''' </summary>
    Private Sub btn_GameVibe9_Capture_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles btn_GameVibe9_Capture.MouseDown
        If btn_GameVibe9_Capture.BackColor = TuningCenter_Color_Off_Buttons Then
            btn_GameVibe9_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons
            btn_GameVibe9_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Hi_Buttons
            Struct_TuningCenter._GameVibe9_Capture = True
            Struct_TuningCenter._GameVibe9_Hi = True
        ElseIf btn_GameVibe9_Capture.BackColor = TuningCenter_Color_On_Hi_Buttons Then
            btn_GameVibe9_Capture.BackColor = TuningCenter_Color_On_Low_Buttons
            btn_GameVibe9_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_On_Low_Buttons
            Struct_TuningCenter._GameVibe9_Capture = True
            Struct_TuningCenter._GameVibe9_Hi = False
        Else
            btn_GameVibe9_Capture.BackColor = TuningCenter_Color_Off_Buttons
            btn_GameVibe9_Capture.FlatAppearance.MouseOverBackColor = TuningCenter_Color_Off_Buttons
            Struct_TuningCenter._GameVibe9_Capture = False
            Struct_TuningCenter._GameVibe9_Hi = False
        End If
        WriteHiLowButtons = True
        btn_Focus.Focus()
    End Sub

    ''' <summary>
    ''' Writes the whole Struct_TuningCenter, all nine channels, to HiLowButtons.cfg, but only once
    ''' a capture click has set WriteHiLowButtons. The flag is not cleared here, so once it is set,
    ''' each later call writes again.
    ''' </summary>
    Private Sub Save_HiLow_Buttons()

        If WriteHiLowButtons Then

            ' A StreamWriter opened with just a path creates the file or replaces its contents, so
            ' each save holds only the latest state.
            Dim objWriter As New System.IO.StreamWriter(SavePath_GameVibe & "\HiLowButtons.cfg")
            ' The key "TuningCenterButtons" is the one Load_HiLow_Buttons passes when it
            ' deserializes, which lets a saved file be read back.
            Dim SerializedString As String = SerializeString("TuningCenterButtons", Struct_TuningCenter)

            objWriter.WriteLine(SerializedString)
            objWriter.Close()

        End If

    End Sub

    ''' <summary>
    ''' Every channel starts at capturing highs, so that state stays in effect when the file is
    ''' missing. It also stays when reading, deserializing or the cast fails, because the exception
    ''' is swallowed before the assignment runs.
    ''' </summary>
    Private Sub Load_HiLow_Buttons()

        ' Defaults are assigned before the file is checked, so the structure has a complete state
        ' even if the file is missing or unreadable. This is the same state a click on an off
        ' button produces.
        Struct_TuningCenter._GameVibe1_Hi = True
        Struct_TuningCenter._GameVibe1_Capture = True
        Struct_TuningCenter._GameVibe2_Hi = True
        Struct_TuningCenter._GameVibe2_Capture = True
        Struct_TuningCenter._GameVibe3_Hi = True
        Struct_TuningCenter._GameVibe3_Capture = True
        Struct_TuningCenter._GameVibe4_Hi = True
        Struct_TuningCenter._GameVibe4_Capture = True
        Struct_TuningCenter._GameVibe5_Hi = True
        Struct_TuningCenter._GameVibe5_Capture = True
        Struct_TuningCenter._GameVibe6_Hi = True
        Struct_TuningCenter._GameVibe6_Capture = True
        Struct_TuningCenter._GameVibe7_Hi = True
        Struct_TuningCenter._GameVibe7_Capture = True
        Struct_TuningCenter._GameVibe8_Hi = True
        Struct_TuningCenter._GameVibe8_Capture = True
        Struct_TuningCenter._GameVibe9_Hi = True
        Struct_TuningCenter._GameVibe9_Capture = True

        ' The existence check skips the read entirely on a first run, leaving the defaults above
        ' in place.
        If IO.File.Exists(SavePath_GameVibe & "\HiLowButtons.cfg") Then

            Try

                ' The file is read whole and its reader closed before the deserialize call.
                Dim objReader As New System.IO.StreamReader(SavePath_GameVibe & "\HiLowButtons.cfg")
                Dim SerializedString As String = objReader.ReadToEnd()
                objReader.Close()

                ' The assignment happens only after deserializing and casting succeed, so a
                ' failure partway through leaves the defaults untouched.
                Struct_TuningCenter = CType(DeSerializeString(SerializedString, "TuningCenterButtons"), TuningCenterButtons)

            Catch ex As Exception
            End Try

        End If

        ' Paints the buttons from the final structure, whether it came from the defaults or the
        ' file. The click handlers rely on button colors that match these flags.
        SetButtonsFromStructure()

    End Sub

End Class
