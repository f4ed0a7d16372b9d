' Holds program-wide state and the settings structures, and converts those structures to and from
' XML text. The public fields in the Variables region are shared by every caller. The fields typed
' as structures start with all-default fields, not as null references. SerializeString and
' DeSerializeString choose an XmlSerializer by a type-name key, so a caller must pass the key that
' matches the object's real type and read it back with the same key or an accepted alias. Keys
' that no case lists produce an empty string or Nothing instead of an error.
Imports System.Net.Sockets

Imports System.IO
Imports System.Xml

Imports System.Runtime.CompilerServices

Public Module Mod_NetTools

#Region "Variables"

    Public GameVibeHandle As IntPtr

    ''' <summary>
    ''' Built by plain concatenation under the user's local application data folder; nothing here
    ''' creates the folder, so code that writes there must make sure it exists.
    ''' </summary>
    Public SavePath_GameVibe As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\GameVibe"

    ''' <summary>
    ''' These are structures, so assigning Nothing leaves every field at its default (Nothing
    ''' string, empty Guid, zero volumes) rather than making the variable null.
    ''' </summary>
    Public SoundCard1 As SoundCard_Settings = Nothing
    Public SoundCard2 As SoundCard_Settings = Nothing

    ''' <summary>
    ''' GameVibeData has no key in either conversion function below, so this value cannot be saved
    ''' or loaded through them.
    ''' </summary>
    Public MyGameVibeData_Combined As GameVibeData = Nothing

    Public MyGameHiLow As GameHiLow = Nothing

    Public MyProfileSettings As ProfileSettings = Nothing

    Public MyGameLabels As GameLabels = Nothing

#End Region

#Region "File I/O - Serialization"

    ''' <summary>
    ''' XmlSerializer writes each public field as an element named after it, and Dim inside a
    ''' Structure is public. Renaming a field therefore changes the saved XML, and older strings
    ''' leave that field at its default when read back.
    ''' </summary>
    Public Structure SoundCard_Settings

        Dim SoundCard As String
        Dim SoundCard_GUID As Guid
        Dim MinVolume As Integer 'Minimum Volume allowed by each SoundCard
        Dim MaxFrontVolume As Integer 'Max Volume for Front Vibes only on each SoundCard
        Dim MaxAllVolume As Integer 'Max Volume for ALL Vibes on each SoundCard

    End Structure

    ''' <summary>
    ''' Two parallel slots, each with a location, a sound file name and start/end volume and
    ''' frequency. Written under the key VibeIDs_Settings and read back under that key or
    ''' VibeIDSettings.
    ''' </summary>
    Public Structure VibIDSettings
        'Legacy Structure - Deprecated
        Dim _Location1 As String

        Dim _SoundFileName1 As String
        Dim _Start_Vol1 As Integer
        Dim _End_Vol1 As Integer
        Dim _Start_Freq1 As Integer
        Dim _End_Freq1 As Integer

        Dim _Location2 As String

        Dim _SoundFileName2 As String
        Dim _Start_Vol2 As Integer
        Dim _End_Vol2 As Integer
        Dim _Start_Freq2 As Integer
        Dim _End_Freq2 As Integer

    End Structure

    ''' <summary>
    ''' Neither conversion function has a key for this structure.
    ''' </summary>
    Public Structure ButtKickerOutputs
        'ButtKicker Outputs - Revamped into "GameVibeDataSet"
        Dim _ButtKicker_GameActive As String

        Dim _ButtKicker_1_Output As String
        Dim _ButtKicker_2_Output As String
        Dim _ButtKicker_3_Output As String
        Dim _ButtKicker_4_Output As String
        Dim _ButtKicker_5_Output As String
        Dim _ButtKicker_6_Output As String
        Dim _ButtKicker_7_Output As String
        Dim _ButtKicker_8_Output As String
        Dim _ButtKicker_9_Output As String

    End Structure

    Public Structure GameVibeDataSet

        '_Lable String for making this class in to a HashTable
        Public Property _Lable As String
        Public Property _Value As Double

    End Structure

    ''' <summary>
    ''' Nine label/value pairs, four corner values and two direction flags. Because it is a
    ''' structure, assigning it to another variable copies every field, so changes to the copy do
    ''' not reach MyGameVibeData_Combined.
    ''' </summary>
    Public Structure GameVibeData

        Dim _GameName As String

        Dim _GameVibeData_01 As GameVibeDataSet
        Dim _GameVibeData_02 As GameVibeDataSet
        Dim _GameVibeData_03 As GameVibeDataSet
        Dim _GameVibeData_04 As GameVibeDataSet
        Dim _GameVibeData_05 As GameVibeDataSet
        Dim _GameVibeData_06 As GameVibeDataSet
        Dim _GameVibeData_07 As GameVibeDataSet
        Dim _GameVibeData_08 As GameVibeDataSet
        Dim _GameVibeData_09 As GameVibeDataSet

        Dim _FL_Value As Double
        Dim _FR_Value As Double
        Dim _RL_Value As Double
        Dim _RR_Value As Double

        Dim Sway_Dir As Boolean
        Dim Surge_Dir As Boolean

    End Structure

    ''' <summary>
    ''' Nine Hi/Low pairs, one per vibe, tagged with a game name. Unlike the SoundCard and VibeID
    ''' cases, a malformed string for this key raises an exception to the caller of
    ''' DeSerializeString.
    ''' </summary>
    Public Structure GameHiLow

        Dim _GameName As String

        Dim _Vibe1Hi As Double
        Dim _Vibe1Low As Double
        Dim _Vibe2Hi As Double
        Dim _Vibe2Low As Double
        Dim _Vibe3Hi As Double
        Dim _Vibe3Low As Double
        Dim _Vibe4Hi As Double
        Dim _Vibe4Low As Double
        Dim _Vibe5Hi As Double
        Dim _Vibe5Low As Double
        Dim _Vibe6Hi As Double
        Dim _Vibe6Low As Double
        Dim _Vibe7Hi As Double
        Dim _Vibe7Low As Double
        Dim _Vibe8Hi As Double
        Dim _Vibe8Low As Double
        Dim _Vibe9Hi As Double
        Dim _Vibe9Low As Double

    End Structure

    Public Structure TuningCenterButtons
        'Used for Saving Vibe1 Hi/Capture Buttons only
        Dim _GameVibe1_Hi As Boolean
        Dim _GameVibe1_Capture As Boolean

        Dim _GameVibe2_Hi As Boolean
        Dim _GameVibe2_Capture As Boolean

        Dim _GameVibe3_Hi As Boolean
        Dim _GameVibe3_Capture As Boolean

        Dim _GameVibe4_Hi As Boolean
        Dim _GameVibe4_Capture As Boolean

        Dim _GameVibe5_Hi As Boolean
        Dim _GameVibe5_Capture As Boolean

        Dim _GameVibe6_Hi As Boolean
        Dim _GameVibe6_Capture As Boolean

        Dim _GameVibe7_Hi As Boolean
        Dim _GameVibe7_Capture As Boolean

        Dim _GameVibe8_Hi As Boolean
        Dim _GameVibe8_Capture As Boolean

        Dim _GameVibe9_Hi As Boolean
        Dim _GameVibe9_Capture As Boolean

    End Structure

    ''' <summary>
    ''' Mute flag, volume and profile number for each of nine vibes, plus two collision flags and a
    ''' millisecond setting; converted under the key ProfileSettings.
    ''' </summary>
    Public Structure ProfileSettings

        Dim _MutedVibe_01 As Boolean
        Dim _VolumeVibe_01 As Integer

        Dim _MutedVibe_02 As Boolean
        Dim _VolumeVibe_02 As Integer
        Dim _MutedVibe_03 As Boolean
        Dim _VolumeVibe_03 As Integer
        Dim _MutedVibe_04 As Boolean
        Dim _VolumeVibe_04 As Integer
        Dim _MutedVibe_05 As Boolean
        Dim _VolumeVibe_05 As Integer
        Dim _MutedVibe_06 As Boolean
        Dim _VolumeVibe_06 As Integer
        Dim _MutedVibe_07 As Boolean
        Dim _VolumeVibe_07 As Integer
        Dim _MutedVibe_08 As Boolean
        Dim _VolumeVibe_08 As Integer
        Dim _MutedVibe_09 As Boolean
        Dim _VolumeVibe_09 As Integer
        Dim _ProfileVibe_01 As Integer
        Dim _ProfileVibe_02 As Integer
        Dim _ProfileVibe_03 As Integer
        Dim _ProfileVibe_04 As Integer
        Dim _ProfileVibe_05 As Integer
        Dim _ProfileVibe_06 As Integer
        Dim _ProfileVibe_07 As Integer
        Dim _ProfileVibe_08 As Integer
        Dim _ProfileVibe_09 As Integer
        Dim _Collision_LR As Boolean
        Dim _Collision_FB As Boolean
        Dim _ShiftBumpMS As Integer

    End Structure

    ''' <summary>
    ''' Nine vibe label strings; a label missing from the XML comes back as Nothing rather than an
    ''' empty string.
    ''' </summary>
    Public Structure GameLabels
        'Legacy Structure
        Dim _Vibe_01 As String
        Dim _Vibe_02 As String
        Dim _Vibe_03 As String
        Dim _Vibe_04 As String
        Dim _Vibe_05 As String
        Dim _Vibe_06 As String
        Dim _Vibe_07 As String
        Dim _Vibe_08 As String
        Dim _Vibe_09 As String

    End Structure

    ''' <summary>
    ''' Returns the XML for MyStructure, using the serializer chosen by StructureType, or an empty
    ''' string for an unlisted key. The key decides the serializer type, not MyStructure, so passing
    ''' an object of another type makes Serialize throw. Because the target is a StringWriter, the
    ''' XML declaration names utf-16 as the encoding.
    ''' </summary>
    Public Function SerializeString(ByVal StructureType As String, ByVal MyStructure As Object) As String

        ' In-memory target; closed before each normal return, including the unlisted-key return.
        Dim FileWriter As New StringWriter

        Select Case StructureType

            Case "SoundCard_Settings"

                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.SoundCard_Settings))
                x.Serialize(FileWriter, MyStructure)

            Case "VibeIDs_Settings"

                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.VibIDSettings))
                x.Serialize(FileWriter, MyStructure)


            Case "GameHiLow"

                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.GameHiLow))
                x.Serialize(FileWriter, MyStructure)

            Case "TuningCenterButtons"

                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.TuningCenterButtons))
                x.Serialize(FileWriter, MyStructure)

            Case "ProfileSettings"

                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.ProfileSettings))
                x.Serialize(FileWriter, MyStructure)

            Case "GameLabels"

                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.GameLabels))
                x.Serialize(FileWriter, MyStructure)

            ' Unknown keys end here and return an empty string without throwing. That includes the
            ' VibeIDSettings spelling, which only DeSerializeString accepts.
            Case Else

                FileWriter.Close()
                Return ""

        End Select

        Dim MyString As String = FileWriter.ToString
        FileWriter.Close()

        Return MyString

    End Function

    ''' <summary>
    ''' Parses InputString back into the structure named by StructureType and returns it as Object,
    ''' since no return type is declared, so callers must convert the result to that structure.
    ''' Every reader prohibits DTD processing, so XML that contains a DOCTYPE is rejected rather
    ''' than expanded.
    ''' </summary>
    Public Function DeSerializeString(ByVal InputString As String, ByVal StructureType As String)

        Select Case StructureType

            Case "SoundCard_Settings"

                ' On Error Resume Next sends a failed parse on to the next statement, so a bad or
                ' empty string returns a SoundCard_Settings with all-default fields instead of
                ' throwing; both VibIDSettings keys behave the same way.
                On Error Resume Next

                Dim xx As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.SoundCard_Settings))
                Dim MyReader As New StringReader(InputString)
                Dim MySoundCard As Mod_NetTools.SoundCard_Settings = xx.Deserialize(XmlReader.Create(MyReader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}))
                MyReader.Close()

                Return MySoundCard


            ' Both spellings, VibeIDSettings and VibeIDs_Settings, give the same result; only the
            ' second one is written by SerializeString.
            Case "VibeIDSettings"

                On Error Resume Next

                Dim xx As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.VibIDSettings))
                Dim MyReader As New StringReader(InputString)
                Dim VibeIDsettings As Mod_NetTools.VibIDSettings = xx.Deserialize(XmlReader.Create(MyReader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}))
                MyReader.Close()

                Return VibeIDsettings

            Case "VibeIDs_Settings"

                On Error Resume Next

                Dim xx As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.VibIDSettings))
                Dim MyReader As New StringReader(InputString)
                Dim VibeIDsettings As Mod_NetTools.VibIDSettings = xx.Deserialize(XmlReader.Create(MyReader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}))
                MyReader.Close()

                Return VibeIDsettings

            ' None of the remaining cases has an error trap, so a malformed or empty string makes
            ' Deserialize raise an exception to the caller.
            Case "GameHiLow"

                Dim xx As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.GameHiLow))
                Dim MyReader As New StringReader(InputString)
                Dim GameHiLow As Mod_NetTools.GameHiLow = xx.Deserialize(XmlReader.Create(MyReader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}))
                MyReader.Close()

                Return GameHiLow

            Case "TuningCenterButtons"

                Dim xx As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.TuningCenterButtons))
                Dim MyReader As New StringReader(InputString)
                Dim TuningCenterButtons As Mod_NetTools.TuningCenterButtons = xx.Deserialize(XmlReader.Create(MyReader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}))
                MyReader.Close()

                Return TuningCenterButtons

            Case "ProfileSettings"

                Dim xx As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.ProfileSettings))
                Dim MyReader As New StringReader(InputString)
                Dim ProfileSettings As Mod_NetTools.ProfileSettings = xx.Deserialize(XmlReader.Create(MyReader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}))
                MyReader.Close()

                Return ProfileSettings

            Case "GameLabels"

                Dim xx As New System.Xml.Serialization.XmlSerializer(GetType(Mod_NetTools.GameLabels))
                Dim MyReader As New StringReader(InputString)
                Dim GameLabels As Mod_NetTools.GameLabels = xx.Deserialize(XmlReader.Create(MyReader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit}))
                MyReader.Close()

                Return GameLabels

            ' Unlisted keys return Nothing, which a caller converting to a structure with CType
            ' receives as that structure's all-default value.
            Case Else


                Return Nothing

        End Select

    End Function

#End Region

End Module
