' Holds the designer-side part of a form that shows nine numbered vibe channels, each with an
' input label, a game-limits label and a capture button, plus one focus button. Alongside the
' controls it keeps per-instance state: a flag for capturing high/low game limits, mouse-drag
' position fields, three colors for on-high, on-low and off button states, and a tuning-center
' button structure.
Imports Microsoft.DirectX.DirectSound

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_HiLow
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is disposed only on an explicit dispose (disposing True) and only when
            ' it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All controls are declared WithEvents so handlers can attach with Handles clauses; the
    ''' numbering order here has no effect on behavior.
    ''' </summary>
    Friend WithEvents lbl_Vibe1_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe2_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe9_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe3_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe4_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe5_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe6_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe7_Input As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe8_Input As System.Windows.Forms.Label
    ''' <summary>
    ''' The nine game-limits labels pair by number with the input labels above.
    ''' </summary>
    Friend WithEvents lbl_Vibe8_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe7_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe6_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe5_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe4_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe3_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe9_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe2_GameLimits As System.Windows.Forms.Label
    Friend WithEvents lbl_Vibe1_GameLimits As System.Windows.Forms.Label
    ''' <summary>
    ''' The nine capture buttons also pair by number with the labels above.
    ''' </summary>
    Friend WithEvents btn_GameVibe9_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe8_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe7_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe6_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe5_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe4_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe3_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe2_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_GameVibe1_Capture As System.Windows.Forms.Button
    Friend WithEvents btn_Focus As System.Windows.Forms.Button

    ' Flag to capture High/Low game limits.
    Dim CaptureHiLow As Boolean = False

    'Frame Drag vars
    Dim frm_drag As Boolean
    Dim frm_mousex As Integer
    Dim frm_mousey As Integer
    Dim frm_point As Point

    'Colors for Tuning Center vibe buttons.
    Dim TuningCenter_Color_On_Hi_Buttons As Color = Color.PaleGreen     'Green On Color.
    Dim TuningCenter_Color_On_Low_Buttons As Color = Color.PowderBlue   'Blue On Color.
    Dim TuningCenter_Color_Off_Buttons As Color = Color.PaleVioletRed  'Red Off Color.

    Dim WriteHiLowButtons As Boolean = False
    ''' <summary>
    ''' Created at field initialization, so each form instance gets its own structure before the
    ''' constructor body runs.
    ''' </summary>
    Dim Struct_TuningCenter As New Mod_NetTools.TuningCenterButtons()

End Class
