' Stand-in for Managed DirectX's Microsoft.DirectX.DirectSound device enumeration, a Windows-only
' library. It lists the primary driver first (empty GUID), then one device per ALSA card named in
' /proc/asound/cards, then numbered stand-in devices until there are two cards. Each GUID is made
' from the device's name, so it stays the same from run to run. It plays nothing.
Imports System.Collections.Generic
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

Public Structure DeviceInformation
    Public Description As String
    Public DriverGuid As Guid
End Structure

Public Class DevicesCollection
    Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of DeviceInformation)

    Public Sub New()
        MyBase.New(New List(Of DeviceInformation))
        Items.Add(New DeviceInformation With {.Description = "Primary Sound Driver", .DriverGuid = Guid.Empty})
        If File.Exists("/proc/asound/cards") Then
            For Each line As String In File.ReadAllLines("/proc/asound/cards")
                Dim card As Match = Regex.Match(line, "^\s*\d+\s+\[.*\]:.* - (.+)$")
                If card.Success Then AddDevice(card.Groups(1).Value.Trim())
            Next
        End If
        While Count < 3
            AddDevice("Stand-in Sound Card " & Count)
        End While
    End Sub

    Private Sub AddDevice(ByVal Description As String)
        Dim hash As Byte() = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(Description))
        Items.Add(New DeviceInformation With {.Description = Description, .DriverGuid = New Guid(hash)})
    End Sub

End Class
