''' <summary>
''' Returns the absolute change between this reading and the previous one, both multiplied by ten;
''' the first call compares against zero, and strings containing "E" count as zero.
''' </summary>
Public Class GetDif_NoTimer

    Dim OldInput As Double = 0

    Public Function GetDif(ByVal Input As String) As String

        If Input.Contains("E") Then
            Input = "0.0"
        End If

        Dim Output_Value As Double = OldInput - (Input * 10)

        OldInput = Input * 10

        If Output_Value < 0 Then
            Output_Value = Output_Value * -1 'Make Positive Value
        End If

        Return Output_Value.ToString

    End Function

End Class
