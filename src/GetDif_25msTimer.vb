''' <summary>
''' Turns a stream of numeric strings into the absolute change between successive readings,
''' multiplied by ten, with a short peak hold. A change larger than the last output restarts a
''' stopwatch and is passed straight through. Smaller changes are ignored until a later call finds
''' more than 25 ms elapsed and stops the stopwatch. Strings containing "E" count as zero.
''' </summary>
Public Class GetDif_25msTimer

    Dim Output As Double = 0
    Dim OldOutputValue As Double = 0

    Dim OldInput As Double = 0

    Dim MyTimer As New System.Diagnostics.Stopwatch

    Public Function GetDif(ByVal Input As String) As String

        If Input.Contains("E") Then
            Input = "0.0"
        End If

        Dim Input_Value As Double = Input * 10
        Dim Output_DUT As Double = OldInput - Input_Value

        If Output_DUT < 0 Then
            Output_DUT = Output_DUT * -1 'Make Positive Value
        End If

        OldInput = Input_Value

        If MyTimer.IsRunning Then
            If MyTimer.ElapsedMilliseconds > 25 Then
                MyTimer.Stop()
            End If
        End If

            If Output_DUT > OldOutputValue Then
                MyTimer.Restart()
                Output = Output_DUT
            Else
                If MyTimer.IsRunning = False Then
                    Output = Output_DUT
                End If
            End If

            OldOutputValue = Output

            Return Output.ToString

    End Function

End Class
