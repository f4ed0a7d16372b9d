' Part of the frm_GameVibe form: it declares WithEvents labels and buttons so their events can be
' wired with Handles clauses. It also declares a delegate type for any Sub that takes one string,
' which can be passed to Control.Invoke.
Partial Class frm_GameVibe
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_ProfileEditor As System.Windows.Forms.Button
    Friend WithEvents btn_SoundSettings As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Public Delegate Sub SetTextCallback(ByVal text As String)
End Class
