' Stand-in for the STARpod USB box behind HidSharp's API (assembly and namespace HidSharp), with
' only the members that DLLWrapper calls. There is no USB device here: the box's side of
' DLLWrapper's frames is done on a module file named by the environment variable
' STARPOD_MODULE. A 512-byte file is an SFP (device address A0h, then A2h, 256 bytes each); a
' 640-byte file is a QSFP or QSFP-DD (lower page 00h-7Fh, then upper pages 00h to 03h of 128
' bytes; register 127 selects the upper page that registers 128-255 show). STARPOD_MODULE unset:
' no box is plugged in. A name of a file that does not exist: the box with an empty cage.

Public Class DeviceList

    Public Shared ReadOnly Property Local As New DeviceList()

    Public Function GetHidDeviceOrNull(ByVal vendorID As Integer, ByVal productID As Integer) As HidDevice
        Dim modulePath As String = Environment.GetEnvironmentVariable("STARPOD_MODULE")
        If String.IsNullOrEmpty(modulePath) Or vendorID <> &H6765 Or productID <> &H800A Then
            Return Nothing
        End If
        Return New HidDevice(modulePath)
    End Function

End Class

Public Class HidDevice

    Private ReadOnly modulePath As String

    Friend Sub New(ByVal modulePath As String)
        Me.modulePath = modulePath
    End Sub

    Public Function TryOpen(ByRef stream As HidStream) As Boolean
        stream = New HidStream(modulePath)
        Return True
    End Function

End Class

Public Class HidStream

    Private Const REPORT_LENGTH As Integer = 8
    Private Const GOOD As Byte = &HF0
    Private Const BAD As Byte = &H0F
    Private Const SFP_SIZE As Integer = 512
    Private Const QSFP_SIZE As Integer = 640
    Private Const SFP_DETECT_PIN As Byte = 3
    Private Const QSFP_DETECT_PIN As Byte = 5
    Private Const PAGE_SELECT_REGISTER As Integer = 127

    Private ReadOnly modulePath As String
    Private ReadOnly replies As New Queue(Of Byte())

    Friend Sub New(ByVal modulePath As String)
        Me.modulePath = modulePath
    End Sub

    Public Property ReadTimeout As Integer

    Private closed As Boolean

    Public ReadOnly Property CanRead As Boolean
        Get
            Return Not closed
        End Get
    End Property

    Public Sub Close()
        closed = True
    End Sub

    ''' <summary>
    ''' Takes one 19-byte command frame and queues the box's 8-byte reports for it.
    ''' </summary>
    Public Sub Write(ByVal frame() As Byte)
        Dim sum As Integer = 0
        For i As Integer = 2 To 17
            sum += frame(i)
        Next
        If frame(18) <> (sum And &HFF) Then
            Reply(BAD)
            Return
        End If

        Dim memory() As Byte = If(IO.File.Exists(modulePath), IO.File.ReadAllBytes(modulePath), New Byte() {})
        Select Case frame(1)
            Case &HF5 ' GPIO write
                Reply(GOOD)
            Case &HF6 ' GPIO read: a detect pin reads low while its kind of module is in the cage
                Dim low As Boolean = (frame(3) = SFP_DETECT_PIN And memory.Length = SFP_SIZE) Or
                                     (frame(3) = QSFP_DETECT_PIN And memory.Length = QSFP_SIZE)
                Reply(GOOD, 1, If(low, 0, 1))
            Case &HF2 ' read: frame(2) bytes from device address frame(3) at register frame(4)
                Dim data(frame(2) - 1) As Byte
                For i As Integer = 0 To data.Length - 1
                    Dim offset As Integer = MemoryOffset(memory, frame(3), (frame(4) + i) And &HFF)
                    If offset < 0 Then
                        Reply(BAD)
                        Return
                    End If
                    data(i) = memory(offset)
                Next
                For i As Integer = 0 To data.Length - 1 Step 5
                    Dim count As Integer = Math.Min(5, data.Length - i)
                    Dim report(REPORT_LENGTH - 1) As Byte
                    report(1) = GOOD
                    report(2) = count
                    Array.Copy(data, i, report, 3, count)
                    replies.Enqueue(report)
                Next
            Case &HF1 ' write: frame(2) bytes (1 to 13) from frame byte 5 on, at register frame(4)
                If frame(2) < 1 Or frame(2) > 13 Then
                    Reply(BAD)
                    Return
                End If
                For i As Integer = 0 To frame(2) - 1
                    ' Each byte goes in before the next is placed, so a page select takes effect at once.
                    Dim offset As Integer = MemoryOffset(memory, frame(3), (frame(4) + i) And &HFF)
                    If offset < 0 Then
                        Reply(BAD)
                        Return
                    End If
                    memory(offset) = frame(5 + i)
                Next
                IO.File.WriteAllBytes(modulePath, memory)
                Reply(GOOD)
            Case Else
                Reply(BAD)
        End Select
    End Sub

    ''' <summary>
    ''' Where a device address and register sit in the module file; -1 where there is no such
    ''' memory (empty cage, another device, or an upper page past 03h).
    ''' </summary>
    Private Shared Function MemoryOffset(ByVal memory() As Byte, ByVal devAddress As Byte, ByVal register As Integer) As Integer
        Dim offset As Integer = -1
        If memory.Length = SFP_SIZE And (devAddress = &HA0 Or devAddress = &HA2) Then
            offset = If(devAddress = &HA2, 256, 0) + register
        ElseIf memory.Length = QSFP_SIZE And devAddress = &HA0 Then
            offset = If(register < 128, register, register + 128 * memory(PAGE_SELECT_REGISTER))
        End If
        Return If(offset < memory.Length, offset, -1)
    End Function

    Private Sub Reply(ByVal status As Byte, ParamArray data() As Byte)
        Dim report(REPORT_LENGTH - 1) As Byte
        report(1) = status
        Array.Copy(data, 0, report, 2, data.Length)
        replies.Enqueue(report)
    End Sub

    Public Function Read(ByVal buffer() As Byte) As Integer
        Return Read(buffer, 0, buffer.Length)
    End Function

    ''' <summary>
    ''' Gives the next 8-byte report; with none waiting, the read times out.
    ''' </summary>
    Public Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
        If replies.Count = 0 Then
            Throw New TimeoutException()
        End If
        Dim report() As Byte = replies.Dequeue()
        Dim length As Integer = Math.Min(count, report.Length)
        Array.Copy(report, 0, buffer, offset, length)
        Return length
    End Function

End Class
