' Stand-in for the HidLibrary package (the registry does not serve it) and for the USB HID device
' it reaches: only the members Form1 calls. The device's program memory is the file device.bin in
' the working folder, and the device is plugged in while that file exists. Reports are 65 bytes,
' byte 0 the report id. The device answers two commands, each write with one read:
'   &H33 with a length in bytes 2-3 (high byte first): the next writes carry that many bytes,
'        64 a report in bytes 1-64, and then become the memory;
'   &H34: the first answers the memory's length in bytes 2-3, each further one the next 64 bytes
'        of memory in bytes 1-64, until all of it has been sent.
Namespace Global.HidLibrary

    Public Class HidDevices
        Public Shared Function Enumerate(ByVal vendorId As Integer, ByVal ParamArray productIds As Integer()) As HidDevice()
            If IO.File.Exists(HidDevice.Memory) Then Return {New HidDevice()}
            Return {}
        End Function
    End Class

    Public Class HidDeviceCapabilities
        Public ReadOnly Property InputReportByteLength As Integer = 65
        Public ReadOnly Property OutputReportByteLength As Integer = 65
    End Class

    Public Class HidDeviceData
        Public Property Data As Byte()
    End Class

    Public Class HidDevice
        Friend Const Memory As String = "device.bin"
        Public ReadOnly Property Capabilities As New HidDeviceCapabilities
        Public Property IsOpen As Boolean
        Private reply(64) As Byte
        Private received As List(Of Byte) ' Nothing unless a &H33 transfer is under way
        Private expected As Integer
        Private stored As Byte() ' the memory being sent; Nothing until a &H34 is answered with its length
        Private sent As Integer

        Public Sub OpenDevice()
            IsOpen = True
        End Sub

        Public Sub CloseDevice()
            IsOpen = False
        End Sub

        Public Sub Write(ByVal data As Byte())
            If Not IO.File.Exists(Memory) Then Throw New IO.IOException("The device is not connected.")
            reply = New Byte(64) {}
            If received IsNot Nothing Then
                received.AddRange(data.Skip(1).Take(64))
                If received.Count >= expected Then
                    IO.File.WriteAllBytes(Memory, received.Take(expected).ToArray())
                    received = Nothing
                End If
            ElseIf data(1) = &H33 Then
                expected = data(2) * 256 + data(3)
                received = New List(Of Byte)
            ElseIf data(1) = &H34 Then
                If stored Is Nothing Then
                    stored = IO.File.ReadAllBytes(Memory)
                    reply(2) = CByte(stored.Length \ 256)
                    reply(3) = CByte(stored.Length Mod 256)
                    sent = 0
                Else
                    Array.Copy(stored, sent, reply, 1, Math.Min(64, stored.Length - sent))
                    sent += 64
                    If sent >= stored.Length Then stored = Nothing
                End If
            End If
        End Sub

        Public Function Read() As HidDeviceData
            Return New HidDeviceData With {.Data = reply}
        End Function
    End Class

End Namespace
