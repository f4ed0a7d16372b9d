' Loads an audio plugin assembly by name from the per-user local application data folder, and
' keeps one instance of its plugin type in the public field. Before loading, it stops the note of
' any plugin already held. Any load or type failure shows messages and ends the whole application.
Imports GameVibe_PluginAPI

Namespace GameVibe_Interface
Public Class Plugin_GameVibe
    Public GameVibe_plugin As IPlugin_GameVibe

    Public Sub load_GameDashPlugin(ByVal Name As String)

        ' Stops the current plugin's note before the field is replaced by a new instance.
        If GameVibe_plugin IsNot Nothing Then
            GameVibe_plugin.StopNote_GameVibe()
        End If

        Try
            Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\GameVibe\AudioPlugins\" & Name & "_GameVibePlugin.dll")
            ' For an assembly named A, the type looked up is A.GameVibePlugin. If that type is
            ' absent, t is Nothing and IsAssignableFrom returns False, which leads to the
            ' invalid-plugin branch.
            Dim t As Type = asm.GetType(asm.GetName().Name & ".GameVibePlugin")
            If GetType(IPlugin_GameVibe).IsAssignableFrom(t) Then
                GameVibe_plugin = DirectCast(Activator.CreateInstance(t), GameVibe_PluginAPI.IPlugin_GameVibe)
            Else
                MsgBox(Name & "_GameVibePlugin.dll - is Not a valid GameVibe plugin!", MsgBoxStyle.Exclamation, "Not a valid GameVibe plugin")
                MsgBox("GameVibe is closing", MsgBoxStyle.Exclamation, Name & "_GameVibePlugin.dll is not valid")
                End
            End If

        Catch ex As Exception

            MsgBox(Name & "_GameVibePlugin.dll - is Not a valid GameVibe plugin!", MsgBoxStyle.Exclamation, "Not a valid GameVibe plugin")
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Message - " & Name & "_GameVibePlugin.dll")
            MsgBox("GameVibe is closing", MsgBoxStyle.Exclamation, Name & "_GameVibePlugin.dll is not valid")
            End
        End Try
    End Sub


End Class
End Namespace
