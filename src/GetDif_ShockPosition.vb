''' <summary>
''' Adds up the absolute movement of a reading while it keeps moving in one direction, restarts from
''' zero on each reversal, and drops to zero when the reading is unchanged. For example, readings 1,
''' 3, 2 return 1, 3 and then 1, because the fall clears the total before adding 1. Values are not
''' scaled, and strings containing "E" count as zero.
''' </summary>
Public Class GetDif_ShockPosition

    Dim Output_Value As Double = 0
    Dim ValueIsPositive As Boolean = True
    Dim OldInput_Value As Double = 0

    Public Function GetDif(ByVal Input As String) As String

        If Input.Contains("E") Then
            Input = "0.0"
        End If

        Dim Input_Value As Double = Input
        Dim Output_Value_Step1 As Double = Input_Value - OldInput_Value

        If Output_Value_Step1 > 0 Then
            If ValueIsPositive = False Then
                ValueIsPositive = True
                Output_Value = 0
            End If
            Output_Value = Output_Value + Output_Value_Step1
        ElseIf Output_Value_Step1 < 0 Then
            If ValueIsPositive = True Then
                ValueIsPositive = False
                Output_Value = 0
            End If
            Output_Value = Output_Value + (Output_Value_Step1 * -1)
        Else
            Output_Value = 0
        End If

        OldInput_Value = Input_Value

        Return Output_Value.ToString

    End Function

End Class
