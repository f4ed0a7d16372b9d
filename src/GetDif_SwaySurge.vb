''' <summary>
''' Works like the 25 ms variant: it takes the absolute change of ten times each reading and holds a
''' rising peak, but the hold lasts until a call finds more than 50 ms elapsed. Each held value is
''' then pushed into a six-slot buffer that the constructor seeds with zeros, and the mean of the
''' six slots is returned, so a lone spike of 6 comes back as 1. The Output field ends each call
''' holding that mean, so a call made during a hold re-enters the previous mean rather than the
''' peak.
''' </summary>
Public Class GetDif_SwaySurge

    Dim OldInput As Double = 0
    Dim Output As Double = 0
    Dim OldOutputValue As Double = 0

    Dim MyTimer As New System.Diagnostics.Stopwatch

    Dim Vibe_ArrayList As System.Collections.ArrayList

    Public Sub New()

        Vibe_ArrayList = New System.Collections.ArrayList(5)

        For i As Integer = 0 To 5
            Vibe_ArrayList.Add(0.0)
        Next

    End Sub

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
            If MyTimer.ElapsedMilliseconds > 50 Then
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

        Vibe_ArrayList.RemoveAt(0)
        Vibe_ArrayList.Insert(5, Output)

        Dim RunningTotal As Double = 0
        'This is a Simple Moving Arithmetic Mean
        For i As Integer = 0 To 5
            RunningTotal = RunningTotal + CDbl(Vibe_ArrayList.Item(i))
        Next
        Output = RunningTotal / 6

        Return Output.ToString

    End Function

End Class
