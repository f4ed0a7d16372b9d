Imports System.IO
Imports GameVibe.MyAudio
Imports Soundlocation = GameVibe_PluginAPI.IPlugin_GameVibe.Soundlocation

''' <summary>
''' Settings window for the vibration IDs. Each ID is saved to VibeIDs\ID_VibrationID.cfg, the file
''' cls_ActiveNote.Start_Tune reads for a label, and each sound's levelling value to
''' SoundsMaxVol\Sound_MaxVol.cfg, the file Note.SetSoundFileName reads.
''' </summary>
Public Class frm_VibeSettings

    ''' <summary>
    ''' True while a sound is chosen for levelling. Shared, so Note.SetSoundFileName can read it
    ''' from a note's own thread without creating another default instance of this form.
    ''' </summary>
    Public Shared IsSoundLeveling As Boolean = False

    ''' <summary>
    ''' Drag state for the borderless window: whether a drag is under way, the vertical offset of
    ''' the cursor from the window's top, and the cursor's client position, which supplies the
    ''' horizontal offset.
    ''' </summary>
    Private frm_drag As Boolean
    Private frm_mousex As Integer
    Private frm_mousey As Integer
    Private frm_point As Point

    ''' <summary>
    ''' The one note the test tone plays through. TestToneOn tracks whether it is sounding, so
    ''' StopTesting stops it only once.
    ''' </summary>
    Private NoteTester As New Note
    Private TestToneOn As Boolean = False

    Private Sub frm_VibeSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same names fill both location boxes. The test tone parses the chosen text by name
        ' into Soundlocation.
        Dim Locations() As String = {"None", "All", "FL", "FR", "RL", "RR", "F", "B", "L", "R", "3D"}
        cbo_Location1.Items.AddRange(Locations)
        cbo_Location2.Items.AddRange(Locations)
        ' "-" is listed first and means no ID. IDChosen treats it, and an empty box, as nothing
        ' chosen.
        cbo_VibrationID.Items.Add("-")
        ' Each saved file adds its ID name with the suffix removed; for example "Road
        ' Speed_VibrationID.cfg" lists as "Road Speed".
        For Each FileName As String In Directory.GetFiles(SavePath_GameVibe & "\VibeIDs", "*_VibrationID.cfg")
            cbo_VibrationID.Items.Add(Path.GetFileName(FileName).Replace("_VibrationID.cfg", ""))
        Next
        ' Selecting "-" changes the text and so runs cbo_VibrationID_TextChanged. The boxes then
        ' start from the empty defaults.
        cbo_VibrationID.SelectedItem = "-"
    End Sub

    Private Function IDChosen() As Boolean
        Return cbo_VibrationID.Text <> "-" And cbo_VibrationID.Text <> ""
    End Function

    ''' <summary>The file cls_ActiveNote.Start_Tune reads for the chosen ID.</summary>
    Private Function VibeIDFile() As String
        Return cls_ActiveNote.VibeIDFile(cbo_VibrationID.Text)
    End Function

    Private Function MaxVolFile() As String
        Return SavePath_GameVibe & "\SoundsMaxVol\" & cbo_Sound_Main.Text & "_MaxVol.cfg"
    End Function

    ''' <summary>
    ''' A chosen or typed ID with a saved file loads it; a new name starts empty with location None.
    ''' </summary>
    Private Sub cbo_VibrationID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_VibrationID.TextChanged
        ' Any tone still playing belongs to the previous ID's settings, so it is stopped before
        ' the boxes change.
        StopTesting()
        ' The defaults used when no file is read: both locations None and the sound boxes keeping
        ' their current picks. Volumes and frequencies stay at whatever VibIDSettings starts them
        ' with.
        Dim VibeIDs As New VibIDSettings With {._Location1 = "None", ._Location2 = "None", ._SoundFileName1 = cbo_Sound1.Text, ._SoundFileName2 = cbo_Sound2.Text}
        If IDChosen() And File.Exists(VibeIDFile()) Then
            Dim reader As New StreamReader(VibeIDFile())
            ' The key must be the same "VibeIDs_Settings" that btn_SaveVibeID_Click writes with.
            VibeIDs = DeSerializeString(reader.ReadToEnd, "VibeIDs_Settings")
            reader.Close()
        End If
        cbo_Location1.SelectedItem = VibeIDs._Location1
        cbo_Sound1.SelectedItem = VibeIDs._SoundFileName1
        ' A NumericUpDown throws on a Value outside its Minimum to Maximum, so saved volumes and
        ' frequencies must lie within the boxes' ranges.
        nud_StartVol1.Value = VibeIDs._Start_Vol1
        nud_EndVol1.Value = VibeIDs._End_Vol1
        nud_StartFreq1.Value = VibeIDs._Start_Freq1
        nud_EndFreq1.Value = VibeIDs._End_Freq1
        cbo_Location2.SelectedItem = VibeIDs._Location2
        cbo_Sound2.SelectedItem = VibeIDs._SoundFileName2
        nud_StartVol2.Value = VibeIDs._Start_Vol2
        nud_EndVol2.Value = VibeIDs._End_Vol2
        nud_StartFreq2.Value = VibeIDs._Start_Freq2
        nud_EndFreq2.Value = VibeIDs._End_Freq2
        ' Choosing or clearing an ID changes IDChosen, so the test tone button is re-checked.
        CanUseTestTone()
    End Sub

    Private Sub btn_SaveVibeID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveVibeID.Click
        ' Moving focus off the inputs lets a numeric box commit any text typed but not yet
        ' confirmed before its Value is read below.
        btn_Focus.Focus()
        If Not IDChosen() Then Exit Sub
        Dim VibeIDs As New VibIDSettings With {
            ._Location1 = cbo_Location1.Text, ._SoundFileName1 = cbo_Sound1.Text,
            ._Start_Vol1 = nud_StartVol1.Value, ._End_Vol1 = nud_EndVol1.Value,
            ._Start_Freq1 = nud_StartFreq1.Value, ._End_Freq1 = nud_EndFreq1.Value,
            ._Location2 = cbo_Location2.Text, ._SoundFileName2 = cbo_Sound2.Text,
            ._Start_Vol2 = nud_StartVol2.Value, ._End_Vol2 = nud_EndVol2.Value,
            ._Start_Freq2 = nud_StartFreq2.Value, ._End_Freq2 = nud_EndFreq2.Value}
        ' The file is created or overwritten with the current box values. The VibeIDs folder must
        ' already exist.
        Dim sw As New StreamWriter(VibeIDFile())
        sw.WriteLine(SerializeString("VibeIDs_Settings", VibeIDs))
        sw.Close()
        ' A newly typed ID joins the list without a reload. An ID already listed is not added
        ' twice.
        If Not cbo_VibrationID.Items.Contains(cbo_VibrationID.Text) Then
            cbo_VibrationID.Items.Add(cbo_VibrationID.Text)
        End If
    End Sub

    '============================ SOUND LEVELLING =======================
    Private Sub cbo_Sound_Main_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_Sound_Main.SelectedIndexChanged
        ' What the tone plays depends on levelling, so it is stopped when the levelled sound
        ' changes.
        StopTesting()
        IsSoundLeveling = (cbo_Sound_Main.Text <> "-")
        ' 100 means no levelling. It stays when "-" is chosen or the sound has no file.
        nud_MaxVol.Value = 100
        If IsSoundLeveling And File.Exists(MaxVolFile()) Then
            ' The file holds a fraction of full volume, so "0.5" shows as 50. Saving and reading
            ' both use the current culture's number format.
            nud_MaxVol.Value = CDbl(File.ReadAllText(MaxVolFile())) * 100
        End If
    End Sub

    Private Sub btn_SaveMaxVol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SaveMaxVol.Click
        btn_Focus.Focus()
        If IsSoundLeveling Then
            ' The box value is stored as a fraction; 50 is written as 0.5.
            File.WriteAllText(MaxVolFile(), (nud_MaxVol.Value / 100).ToString)
        End If
    End Sub

    Private Sub nud_MaxVol_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_MaxVol.ValueChanged
        ' Only a tone playing the levelled sound follows this box live. An ID's tone keeps its end
        ' volume.
        If TestToneOn And IsSoundLeveling Then NoteTester.SetVolume_GameVibe(nud_MaxVol.Value)
    End Sub

    '============================ TEST TONE =======================
    ''' <summary>
    ''' Usable once an ID is chosen and the checked card has saved settings.
    ''' </summary>
    Sub CanUseTestTone()
        ' The checked card picks SoundCardSettings1.cfg or SoundCardSettings2.cfg.
        Dim Card As String = If(rad_SoundCard1.Checked, "1", "2")
        btn_TestTone.Enabled = IDChosen() And File.Exists(SavePath_GameVibe & "\SoundCardSettings" & Card & ".cfg")
    End Sub

    Private Sub rad_SoundCard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_SoundCard1.CheckedChanged, rad_SoundCard2.CheckedChanged
        ' A playing tone is on the card that was checked before, so it is stopped first.
        StopTesting()
        CanUseTestTone()
    End Sub

    ''' <summary>
    ''' Plays the checked card's sound at its location, end volume and end frequency (sent doubled,
    ''' as cls_ActiveNote sends it). While levelling, the levelled sound plays at the max volume.
    ''' </summary>
    Private Sub btn_TestTone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_TestTone.Click
        btn_Focus.Focus()
        ' One button both starts and stops, so a second click only stops.
        If TestToneOn Then
            StopTesting()
            Exit Sub
        End If
        Dim Card1 As Boolean = rad_SoundCard1.Checked
        Dim Location As Soundlocation = Soundlocation.All
        [Enum].TryParse(If(Card1, cbo_Location1.Text, cbo_Location2.Text), Location)
        NoteTester.SetSoundLocation_GameVibe(Location)
        ' An end frequency of 30 is sent as 60.
        NoteTester.SetFrequency_GameVibe(If(Card1, nud_EndFreq1.Value, nud_EndFreq2.Value) * 2)
        If IsSoundLeveling Then
            ' Levelling overrides the ID: the levelled sound plays at the max volume box value,
            ' and the card's own sound and end volume are ignored.
            NoteTester.SetSoundFileName(cbo_Sound_Main.Text)
            NoteTester.SetVolume_GameVibe(nud_MaxVol.Value)
        Else
            NoteTester.SetSoundFileName(If(Card1, cbo_Sound1.Text, cbo_Sound2.Text))
            NoteTester.SetVolume_GameVibe(If(Card1, nud_EndVol1.Value, nud_EndVol2.Value))
        End If
        ' Plays on the checked card's GUID, taken from the loaded sound card settings.
        NoteTester.PlayNote_GameVibe(GameVibeHandle, If(Card1, SoundCard1.SoundCard_GUID, SoundCard2.SoundCard_GUID))
        ' The flag is set only after play is requested. StopTesting and nud_MaxVol_ValueChanged
        ' rely on it.
        TestToneOn = True
        btn_TestTone.Text = "Stop Tone"
    End Sub

    Sub StopTesting()
        If TestToneOn Then
            NoteTester.StopNote_GameVibe()
            TestToneOn = False
            btn_TestTone.Text = "Test Tone"
        End If
    End Sub

    'BTN_CLOSE AND COMMAND BAR HIDING AND EXIT============
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        HideForm()
    End Sub
    Sub HideForm()
        ' The window is made invisible rather than closed, so its lists and chosen values remain
        ' for the next showing.
        Me.Opacity = 0
        btn_Focus.Focus()
        frm_GameVibe.Enabled = True
        ' The tone is stopped before levelling ends on the next line, since it may be playing the
        ' levelled sound.
        StopTesting()
        ' Ends sound levelling, so game notes read their sounds' levelling files again.
        cbo_Sound_Main.SelectedItem = "-"
    End Sub
    'MOVING THE FORM================================
    Private Sub frm_VibeSettings_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        frm_drag = True
        ' Example: top 100 and cursor at y 130 give an offset of 30. Moving the cursor to y 200
        ' then sets the top to 170.
        frm_mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub frm_VibeSettings_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If frm_drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - frm_mousey
            ' frm_point, recorded before the press, keeps the same client point under the cursor
            ' horizontally.
            Me.Left = Windows.Forms.Cursor.Position.X - frm_mousex - frm_point.X
        Else
            ' While not dragging, the cursor's client position is recorded for use once a drag
            ' starts.
            frm_point = Me.PointToClient(Control.MousePosition)
        End If
    End Sub
    Private Sub frm_VibeSettings_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        frm_drag = False
    End Sub
End Class
