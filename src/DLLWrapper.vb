Imports HidSharp
''' <summary>
''' Class for wrapping of the STARpod V2 Optics Library
''' </summary>
''' 
Public Class DLLWrapper

    '==============================================================================
    '===================================CONSTANTS==================================
    Private Const VID As Integer = &H6765     '26453
    Private Const PID As Integer = &H800A     '32778
    Private Const READ_TIMEOUT_MS As Integer = 500
    Private Const SEND_FRAME_LENGTH As Integer = 19
    '==============================================================================
    '============================SUPPORTING PRIMITIVES=============================
    Private Const LEVEL_LOW As Byte = 0
    Private Const SFP_CHECK_GPIO_INDEX As Byte = 3
    Private Const QSFP_CHECK_GPIO_INDEX As Byte = 5
    Private Const MOD_SEL_GPIO_INDEX As Byte = 10
    '==============================================================================
    '=================================PRIVATE STATES===============================
    Private Shared _device As HidSharp.HidDevice
    Private Shared _stream As HidSharp.HidStream
    '==============================================================================

    ''' <summary>
    ''' Initializes internal states and driver
    ''' Needs to be the first function to be called before any other functions
    ''' </summary>
    ''' <returns>Result of initialization (Boolean)</returns>
    ''' <remarks></remarks>
    Public Shared Function Wrapper_InitOpticsLibrary() As Boolean
        ' Only a device matching both VID and PID is used. Init succeeds only if the stream opens
        ' and the box acknowledges driving MOD_SEL low. A stream left open by an earlier init is
        ' closed first.
        If _stream IsNot Nothing Then _stream.Close()
        _device = DeviceList.Local.GetHidDeviceOrNull(VID, PID)
        If _device IsNot Nothing Then
            If _device.TryOpen(_stream) Then
                _stream.ReadTimeout = 1000
                ' Every later call depends on this first command getting an &HF0 reply. A box that
                ' opens but rejects it makes init return False.
                If Wrapper_GPIOWrite(MOD_SEL_GPIO_INDEX, LEVEL_LOW) = True Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Internal: verifies and attempts to prepare host device for communication.
    ''' </summary>
    ''' <returns>Device is ready (Boolean)</returns>
    ''' <remarks></remarks>
    Private Shared Function IsDeviceReady() As Boolean
        ' A closed stream reports CanRead = False, so a handle that was opened and later lost is
        ' also not ready.
        If (_device Is Nothing) OrElse (_stream Is Nothing) OrElse (_stream.CanRead = False) Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets or clears a GPIO pin
    ''' </summary>
    ''' <param name="gpio_index">The ID of the GPIO pin to be written to</param>
    ''' <param name="level">The logic state to be written to the pin (HIGH/LO)</param>
    ''' <returns>Result of GPIO write operation (Boolean)</returns>
    ''' <remarks></remarks>
    Public Shared Function Wrapper_GPIOWrite(gpio_index As Byte, level As Byte) As Boolean
        ' Every command is a fixed 19-byte frame. The checksum always sits in the last byte (index
        ' 18).
        Dim sendbuffer(SEND_FRAME_LENGTH - 1) As Byte    'must send at least 19 bytes every time
        Dim readpacket() As Byte

        If IsDeviceReady() = False Then
            Return False
        End If

        'GPIO write command (&HF5)
        '-------------------------
        '#   field               length  sample value
        '-------------------------
        '0.  report index        1       &H0
        '1.  command code        1       &HF5
        '2.  data length         1       &H2
        '3.  GPIO index          1       &HA
        '4.  logic state         1       &H1     (high/low based on const. definitions)
        '5.  padding             13      &H0
        '6.  checksum            1       &HFC 
        '-------------------------

        Array.Clear(sendbuffer, 0, sendbuffer.Length)
        sendbuffer(0) = &H0                           '#0.  report index
        sendbuffer(1) = &HF5                          '#1.  command code
        sendbuffer(2) = &H2                           '#2.  data length
        sendbuffer(3) = gpio_index                    '#3.  gpio index
        sendbuffer(4) = level                         '#4.  logic state

        'calculate checksum
        Dim chk As Integer = 0
        ' Checksum is the sum of the length, index and level bytes, low byte kept. Example: 2 +
        ' &HA + 0 = 12 = &H0C.
        chk = (sendbuffer(2) + sendbuffer(3) + sendbuffer(4))
        sendbuffer(18) = chk And &HFF   'make sure checksum doesn't exceed 1 byte
        '---------------------------------------------------------------

        _stream.Write(sendbuffer)
        ' Every command here waits a fixed 200 ms between write and read.
        System.Threading.Thread.Sleep(200)

        'response packet from device
        readpacket = New Byte(63) {}
        Try
            ' Success needs both an 8-byte reply and &HF0 in byte 1; anything else counts as
            ' failure.
            If _stream.Read(readpacket) = 8 And readpacket(1) = &HF0 Then
                ' device response:
                ' respCode = \xF0: Good
                ' respCode = \x0F: Bad
                '---------------------------------------------------------------
                Return True
            End If
        Catch e As System.TimeoutException
            ' A read timeout becomes False. Other exceptions from the stream are not caught.
            Return False
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Reads a GPIO pin
    ''' </summary>
    ''' <param name="gpio_index">The ID of the GPIO pin to read from</param>
    ''' <returns>Content of the GPIO pin (Word) or error (0xFF00)</returns>
    ''' <remarks></remarks>
    Public Shared Function Wrapper_GPIORead(gpio_index As Byte) As UInt16
        Dim sendbuffer(SEND_FRAME_LENGTH - 1) As Byte
        Dim readpacket() As Byte

        If IsDeviceReady() = False Then
            ' &HFF00 is the error value. A real pin level comes from one reply byte (0-255), so it
            ' can never equal &HFF00.
            Return &HFF00
        End If

        'Clear buffer
        Array.Clear(sendbuffer, 0, sendbuffer.Length)
        sendbuffer(0) = &H0
        sendbuffer(1) = &HF6
        sendbuffer(2) = &H1
        sendbuffer(3) = gpio_index

        'calculate checksum
        Dim chk As Integer = 0
        chk = (sendbuffer(2) + sendbuffer(3))
        sendbuffer(18) = chk And &HFF 'make sure checksum doesn't exceed 1 byte
        '---------------------------------------------------------------

        _stream.Write(sendbuffer)
        System.Threading.Thread.Sleep(200)
        readpacket = New Byte(63) {}

        Try
            ' 0      -   shall always be 0
            ' 1      -   response (0xF0 = Good, 0x0F = Bad)
            ' 2      -   data length
            ' 3      -   gpio index * insert gpio level here *
            ' 4-17   -   padding
            ' 18     -   checksum 
            '---------------------------------------------------------------
            If _stream.Read(readpacket) = 8 And readpacket(1) = &HF0 Then
                ' The pin level is byte 3 of the reply, widened to UInt16.
                Return readpacket(3) 'insert gpio level here
            End If
        Catch e As System.TimeoutException
            Return &HFF00
        End Try
        Return &HFF00
    End Function

    ''' <summary>
    ''' Detects if an SFP, SFP+ or QSFP+ is connected. 
    ''' Make sure you initialize the optics library before you call this function.
    ''' </summary>
    ''' <param name="DeviceToDetect">A label that is capable of representing either SFP or QSFP+</param>
    ''' <returns>True for a module is connected, false otherwise (Boolean)</returns>
    ''' <remarks></remarks>
    Public Shared Function Wrapper_DetectDeviceInserted(DeviceToDetect As Byte) As Boolean
        ' Starting at the error value means an unrecognised DeviceToDetect reads as "not
        ' inserted".
        Dim mod_detect_status As UInt16 = &HFF00
        If DeviceToDetect = GlobalVars.DETECT_QSFP Then
            mod_detect_status = Wrapper_GPIORead(QSFP_CHECK_GPIO_INDEX)
        ElseIf DeviceToDetect = GlobalVars.DETECT_SFP Then 'must be SFP
            mod_detect_status = Wrapper_GPIORead(SFP_CHECK_GPIO_INDEX)
        End If
        If mod_detect_status <> &HFF00 Then
            ' The detect pin reads low when a module is present. A read failure also returns
            ' False, so it looks the same as an empty cage.
            If mod_detect_status = LEVEL_LOW Then
                Return True
            Else
                Return False
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Reads or writes to the specified device (Dev1, Dev2 or I2C device).
    ''' Make sure you init and select the module correctly before you call this function.
    ''' </summary>
    ''' <param name="DevID">See Id table for more help</param>
    ''' <param name="ReadWrite">READ or WRITE, referred by the constants ReadOperation and WriteOperation</param>
    ''' <param name="SFPDevAddress">When SFP mode is selected then this parameter selects either Page 0 or Page 1, otherwise this parameter is ignored</param>
    ''' <param name="XFPPageNum">When QSFP mode is selected then this parameter selects either Page 1 or Page 2, otherwise this parameter is ignored</param>
    ''' <param name="IntAdd">Internal address of the device register</param>
    ''' <param name="DataToWrite">Input number of bytes to be written</param>
    ''' <param name="BytesToRead">Input number of bytes to be read</param>
    ''' <returns>When ReadWrite is READ, then the register contents is returned as the function return value. When ReadWrite is WRITE, then this parameter is don't care</returns>
    ''' <remarks></remarks>
    Public Shared Function Wrapper_AccessDevice(DevID As Byte, ReadWrite As Byte, SFPDevAddress As Byte, XFPPageNum As Byte, IntAdd As Byte, DataToWrite As Byte, BytesToRead As Byte) As Byte()
        ' 257 elements. Indexes 0-255 hold page data at their register address; index 256 is set
        ' to 1 only after a complete read.
        Dim arrResult(256) As Byte
        Dim internalArray(1) As Byte
        Dim readIndex As Byte = 0
        Dim sendbuffer(SEND_FRAME_LENGTH - 1) As Byte

        ' A 150 ms pause comes before every access, reads and writes alike.
        System.Threading.Thread.Sleep(150)

        If IsDeviceReady() = False Then
            ' Not ready returns all zeros, the same result as a failed read.
            Return arrResult
        End If

        'add code to handle short read
        If (DevID = GlobalVars.V2SFPID Or DevID = GlobalVars.V2QSFPID) And ReadWrite = GlobalVars.V2READ Then 'read command for either SFP or QSFP
            ' Reads are split into at most two chunks of 128 or less. 0 means a full 256-byte page
            ' (128 + 128). 200 means 128 + 72. 100 means 100 + 0, a single request.
            If BytesToRead = 0 Then
                internalArray(0) = &H80
                internalArray(1) = &H80
            Else
                If (BytesToRead > 128) Then
                    internalArray(0) = &H80
                    internalArray(1) = BytesToRead - &H80
                Else
                    internalArray(0) = BytesToRead
                    internalArray(1) = &H0
                End If
            End If

            ' At most two requests per call.
            While readIndex < 2 'for now a QSFP will need 2 reads to read the entire page, SFP will need 1

                Array.Clear(sendbuffer, 0, sendbuffer.Length)

                ' An empty second chunk means the first request covered everything, so the done
                ' flag is set without sending another.
                If (readIndex = 1) And (internalArray(1) = 0) Then
                    arrResult(256) = &H1 'indicate that qsfp is done reading
                    Return arrResult
                ElseIf (readIndex = 1) Then
                    'setting up the new internal address for the 2nd read
                    IntAdd += internalArray(0)
                End If

                ' BytesToRead now holds the current chunk size. The byte-count check after the
                ' reply compares against it.
                BytesToRead = internalArray(readIndex)

                sendbuffer(0) = &H0
                sendbuffer(1) = &HF2
                sendbuffer(2) = BytesToRead

                'SFP or XFP dev address
                If (SFPDevAddress = GlobalVars.V2SFPMEMORYPAGEA0) Then
                    ' Any value other than V2SFPMEMORYPAGEA0 selects &HA2.
                    sendbuffer(3) = &HA0
                Else
                    sendbuffer(3) = &HA2
                End If

                sendbuffer(4) = IntAdd

                ' ***calculate checksum***
                Dim chk As Integer = 0
                ' Checksum covers length, device address and register, summed as an Integer so that it can
                ' pass 255 before masking.
                chk = (CInt(sendbuffer(2)) + sendbuffer(3) + sendbuffer(4))
                sendbuffer(18) = chk And &HFF   'make sure checksum doesn't exceed 1 byte

                _stream.Write(sendbuffer)
                System.Threading.Thread.Sleep(200)

                Dim readbufferbig(420) As Byte
                Dim bytesToReadTotal As Integer = 64
                Dim offset As Integer = 0

                'calculate # of bytes available between frames
                Dim BufferLen As Integer = CInt(Math.Ceiling(BytesToRead / 5)) * 8

                ' The reply comes back as 8-byte reports carrying up to 5 data bytes each.
                ' Example: 128 bytes gives Ceiling(25.6) = 26 reports = 208 bytes. That fits
                ' readbufferbig (421).
                Try
                    ' Reads of at most 64 bytes are repeated until BufferLen bytes have arrived.
                    While offset < BufferLen
                        Dim remaining As Integer = Math.Min(bytesToReadTotal, BufferLen - offset)
                        Dim readThisTime As Integer = _stream.Read(readbufferbig, offset, remaining)
                        offset += readThisTime
                    End While

                    Dim i As Integer = 0
                    Dim j As Integer = 0
                    Dim data_len As Integer = 0
                    Dim index As Integer = 0

                    While (i < BufferLen)
                        ' Only reports with status &HA0 or &HF0 carry data. Byte i+2 is the count
                        ' and the data starts at i+3; other reports are skipped.
                        If (readbufferbig(i + 1) = &HA0 Or readbufferbig(i + 1) = &HF0) Then

                            data_len = readbufferbig(i + 2)
                            index = i + 3

                            While (data_len > 0)
                                ' Data is stored at its register address. A second chunk continues
                                ' at IntAdd + 128 because j restarts at 0.
                                arrResult(IntAdd + j) = readbufferbig(index)
                                j += 1
                                index += 1
                                data_len -= 1
                            End While

                        End If
                        i += 8
                    End While

                    ' A short or long chunk clears the whole array, including data from an earlier
                    ' good chunk and the done flag.
                    If (BytesToRead <> j) Then
                        Array.Clear(arrResult, 0, arrResult.Length)
                        Return arrResult
                    Else
                        ' After the second chunk the done flag marks the full page as read.
                        If readIndex = 1 Then
                            arrResult(256) = &H1 'indicate that qsfp is done reading
                            Return arrResult
                        End If
                    End If

                Catch e As TimeoutException
                    ' A timeout also returns all zeros, so callers see it the same as a short
                    ' read.
                    Array.Clear(arrResult, 0, arrResult.Length)
                    Return arrResult
                End Try

                readIndex += 1

            End While

        ElseIf (DevID = GlobalVars.V2SFPID Or DevID = GlobalVars.V2QSFPID) And ReadWrite = GlobalVars.V2WRITE Then 'write command
            ' Single-byte write. V2SFPID picks &HA0 or &HA2; V2QSFPID always goes to &HA0.
            Array.Clear(sendbuffer, 0, sendbuffer.Length)

            sendbuffer(0) = &H0
            sendbuffer(1) = &HF1
            sendbuffer(2) = &H1

            'For DEV1 only able to communicate with I2C Dev A0
            If DevID = GlobalVars.V2SFPID Then
                If SFPDevAddress = GlobalVars.V2SFPMEMORYPAGEA0 Then
                    sendbuffer(3) = &HA0
                Else
                    sendbuffer(3) = &HA2
                End If
            Else 'Set directly to I2CDevA0
                sendbuffer(3) = &HA0
            End If

            sendbuffer(4) = IntAdd
            sendbuffer(5) = DataToWrite

            ' ***calculate checksum***
            Dim chk As Integer = 0
            ' Checksum covers length, device address, register and data byte, summed as an Integer so
            ' that it can pass 255 before masking.
            chk = (CInt(sendbuffer(2)) + sendbuffer(3) + sendbuffer(4) + sendbuffer(5))
            sendbuffer(18) = chk And &HFF   'make sure checksum doesn't exceed 1 byte

            _stream.Write(sendbuffer)
            System.Threading.Thread.Sleep(200)

            Dim readPacket(63) As Byte
            Try
                ' The same zero-filled array is returned whether or not the device acknowledges.
                ' Write status is not passed back.
                If _stream.Read(readPacket) = 8 And readPacket(1) = &HF0 Then
                    Return arrResult
                End If
            Catch e As System.TimeoutException
                Return arrResult
            End Try

            ' This extra 170 ms is only reached when the reply is not an 8-byte &HF0 packet.
            System.Threading.Thread.Sleep(170)
        End If

        ' Any other DevID/ReadWrite combination sends nothing and returns zeros.
        Return arrResult

    End Function

    ''' <summary>
    ''' WriteLength must be 13 or less, because data fills bytes 5-17 before the checksum.
    ''' BytesToWrite must hold at least WriteLength bytes, otherwise Array.Copy throws.
    ''' </summary>
    Public Shared Sub Wrapper_AccessDeviceBulkWrite(DevID As Byte, SFPDevAddress As Byte, IntAdd As Byte, BytesToWrite As Byte(), WriteLength As Byte)
        Dim sendbuffer(SEND_FRAME_LENGTH - 1) As Byte
        System.Threading.Thread.Sleep(150)
        sendbuffer(0) = &H0
        sendbuffer(1) = &HF1
        sendbuffer(2) = WriteLength

        If SFPDevAddress = GlobalVars.V2SFPMEMORYPAGEA0 Then ' address A0
            sendbuffer(3) = &HA0
        Else  ' address A2
            sendbuffer(3) = &HA2
        End If

        sendbuffer(4) = IntAdd 'internal address

        Array.Copy(BytesToWrite, 0, sendbuffer, 5, WriteLength)

        ' Sums bytes 2-17, including zero padding, in an Integer, so nothing overflows before
        ' masking. Example: 4 + &HA0 + 10 + (1+2+3+4) = 184 = &HB8.
        Dim commandBytePlusCheckSum As Integer = 0
        Dim i As Integer = 2
        While i < 18

            commandBytePlusCheckSum += sendbuffer(i)
            i += 1
        End While
        sendbuffer(18) = commandBytePlusCheckSum And &HFF     'make sure checksum doesn't exceed 1 byte

        _stream.Write(sendbuffer)
        System.Threading.Thread.Sleep(200)

        Dim readbuffer(63) As Byte

        Try
            If _stream.Read(readbuffer) = 8 And readbuffer(1) = &HF0 Then
                Return
            End If
        Catch e As System.TimeoutException
            Return
        End Try

        ' Reached only when the reply is not an 8-byte &HF0 packet.
        System.Threading.Thread.Sleep(170)
    End Sub

    '========================= QSFP SPECIFIC FUNCTIONS ================================

    ''' <summary>
    ''' Select SFF Serial Bus to communicate with the QSFP/SFP optics by writing the SFF-8436 
    ''' Register 127 in the QSFP optic (Write Operation) 
    ''' </summary>
    ''' <param name="QSFPPageNum">Selects the QSFP Page</param>
    ''' <remarks></remarks>
    Public Shared Sub Wrapper_SetQSFPPageNumber(QSFPPageNum As Byte)
        ' Writes register 127 with the page number over DevID V2QSFPID. That DevID always
        ' addresses &HA0.
        Wrapper_AccessDevice(GlobalVars.V2QSFPID, GlobalVars.V2WRITE, 0, 0, 127, QSFPPageNum, 0)
    End Sub

    ''' <summary>
    ''' Change Password for the QSFP/SFP 
    ''' </summary>
    ''' <param name="QSFPPasswordStartAddress">Selects the SFF-8436 register address to store the password</param>
    ''' <param name="QSFPPasswordBytes">must be an array of 4 bytes each containing a correct hex value of the password</param>
    ''' <remarks></remarks>
    Public Shared Sub Wrapper_SetQSFPPassword(QSFPPasswordStartAddress As Byte, QSFPPasswordBytes As Byte())
        ' The 4 password bytes go to &HA0 starting at QSFPPasswordStartAddress.
        Wrapper_AccessDeviceBulkWrite(GlobalVars.V2QSFPID, GlobalVars.V2SFPMEMORYPAGEA0, QSFPPasswordStartAddress, QSFPPasswordBytes, 4)
    End Sub

End Class
