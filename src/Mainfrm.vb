''' <summary>
''' Checks a binary file for the binary file step and writes its pages to the module. It is not a
''' screen of its own: each time it is shown it hides, shows a ProgressDialog in its place and
''' writes the kept pages on a worker thread, then goes back to the binary file step.
''' </summary>
''' <remarks>
''' The file is a run of page records, each a 128-byte header block followed by as many 128-byte
''' data blocks as its BytesToWrite bytes need. Header bytes, in BinaryFileSinglePageContents'
''' field order: 0 ValidDataPage; 1 MemoryPageType; 2 CustomPasswordFlag; 3-6
''' CustomPasswordStartAddress; 7-10 CustomPassword; 11 WriteStartAddress; 12-13 BytesToWrite
''' (low byte first).
''' </remarks>
Public Class Mainfrm
    Inherits System.Windows.Forms.Form

    Private Const BLOCK_SIZE As Integer = 128
    ''' <summary>
    ''' A page is written only when its ValidDataPage holds this code.
    ''' </summary>
    Private Const KnownValidDataPageCode As Byte = &HBE
    ''' <summary>
    ''' MemoryPageType beyond the SFP pages (V2SFPMEMORYPAGEA0, V2SFPMEMORYPAGEA2): the QSFP/QSFP-DD
    ''' lower page, then upper pages 00h to 03h.
    ''' </summary>
    Private Const QSFP_LOWER_PAGE As Byte = 2
    Private Const QSFP_UPPER_PAGE_00 As Byte = 3
    Private Const QSFP_UPPER_PAGE_03 As Byte = 6
    Private Const NO_PASSWORD As Byte = &HFF
    Private Const CUSTOM_PASSWORD As Byte = &H1
    ''' <summary>
    ''' Data bytes fill frame bytes 5-17 of Wrapper_AccessDeviceBulkWrite.
    ''' </summary>
    Private Const MAX_BYTES_PER_FRAME As Integer = 13

    Private fileName As String = ""
    Private pages As New List(Of BinaryFileSinglePageContents)

    Public Sub New()
        ' The warning step places this form, and the progress dialog takes its location.
        Me.StartPosition = FormStartPosition.Manual
    End Sub

    ''' <summary>
    ''' Reads the file and keeps its pages for the write. Returns 0 for a good file, else the
    ''' binary file step's error code: 1 size, 2 page type, 7 password flag, 3 past address 255,
    ''' 6 QSFP/QSFP-DD start address, 4 incomplete data, 5 too many pages.
    ''' </summary>
    Public Function CheckFileAndLoadContents(ByVal strFileName As String) As Byte
        Dim fileBytes() As Byte = IO.File.ReadAllBytes(strFileName)
        Dim filePages As New List(Of BinaryFileSinglePageContents)
        Dim offset As Integer = 0

        If fileBytes.Length = 0 Or fileBytes.Length Mod BLOCK_SIZE <> 0 Then
            Return 1
        End If

        While offset < fileBytes.Length
            Dim page As New BinaryFileSinglePageContents()
            page.ValidDataPage = fileBytes(offset)
            page.MemoryPageType = fileBytes(offset + 1)
            page.CustomPasswordFlag = fileBytes(offset + 2)
            Array.Copy(fileBytes, offset + 3, page.CustomPasswordStartAddress, 0, 4)
            Array.Copy(fileBytes, offset + 7, page.CustomPassword, 0, 4)
            page.WriteStartAddress = fileBytes(offset + 11)
            page.BytesToWrite = fileBytes(offset + 12) + fileBytes(offset + 13) * 256

            If page.MemoryPageType > QSFP_UPPER_PAGE_03 Then
                Return 2
            End If
            If page.CustomPasswordFlag <> NO_PASSWORD And page.CustomPasswordFlag <> CUSTOM_PASSWORD Then
                Return 7
            End If
            If page.WriteStartAddress + page.BytesToWrite > 256 Then
                Return 3
            End If
            If (page.MemoryPageType >= QSFP_UPPER_PAGE_00 And page.WriteStartAddress < 128) Or
               (page.MemoryPageType = QSFP_LOWER_PAGE And page.WriteStartAddress + page.BytesToWrite > 128) Then
                Return 6
            End If
            offset += BLOCK_SIZE
            If fileBytes.Length - offset < page.BytesToWrite Then
                Return 4
            End If
            Array.Copy(fileBytes, offset, page.DataBytesForWriting, 0, page.BytesToWrite)
            offset += CInt(Math.Ceiling(page.BytesToWrite / BLOCK_SIZE)) * BLOCK_SIZE
            filePages.Add(page)
        End While

        ' The first page tells the module kind: SFP has pages A0h and A2h, QSFP and QSFP-DD the
        ' lower page and upper pages 00h to 03h.
        If filePages.Count > If(IsSFPPage(filePages(0)), 2, 5) Then
            Return 5
        End If

        fileName = strFileName
        pages = filePages
        Return 0
    End Function

    Private Shared Function IsSFPPage(ByVal page As BinaryFileSinglePageContents) As Boolean
        Return page.MemoryPageType = V2SFPMEMORYPAGEA0 Or page.MemoryPageType = V2SFPMEMORYPAGEA2
    End Function

    Private Sub Mainfrm_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible = False Then
            Return
        End If
        Me.Hide()

        Dim dialog As New ProgressDialog()
        dialog.Location = Me.Location
        dialog.Show()

        ' Default form instances are per thread, so the worker is handed the ones taken here.
        Dim sfpStep As SFPDropDownOptions = SFPDropDownOptions
        Dim qsfpStep As QSFPDropDown = QSFPDropDown
        Dim fileStep As LicenseKey = LicenseKey
        Dim worker As New Threading.Thread(Sub() WritePages(dialog, sfpStep, qsfpStep, fileStep))
        worker.IsBackground = True
        worker.Start()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread: writes every page marked KnownValidDataPageCode, then closes the
    ''' dialog and shows the binary file step with the outcome.
    ''' </summary>
    Private Sub WritePages(ByVal dialog As ProgressDialog, ByVal sfpStep As SFPDropDownOptions, ByVal qsfpStep As QSFPDropDown, ByVal fileStep As LicenseKey)
        Dim status As String = "No device inserted..."
        Dim isSFP As Boolean = IsSFPPage(pages(0))
        Dim inserted As Byte = If(isSFP, sfpStep.DetectDeviceInserted(), qsfpStep.DetectDeviceInserted())

        If inserted <> 0 Then
            For Each page As BinaryFileSinglePageContents In pages
                If page.ValidDataPage <> KnownValidDataPageCode Then
                    Continue For
                End If
                ' A QSFP page always sits at device address A0h; its upper pages are selected by
                ' page number.
                Dim devAddress As Byte = If(isSFP, page.MemoryPageType, V2SFPMEMORYPAGEA0)
                If page.CustomPasswordFlag = CUSTOM_PASSWORD Then
                    If isSFP Then
                        Wrapper_AccessDeviceBulkWrite(V2SFPID, devAddress, page.CustomPasswordStartAddress(0), page.CustomPassword, 4)
                    Else
                        Wrapper_SetQSFPPassword(page.CustomPasswordStartAddress(0), page.CustomPassword)
                    End If
                End If
                If page.MemoryPageType >= QSFP_UPPER_PAGE_00 Then
                    Wrapper_SetQSFPPageNumber(page.MemoryPageType - QSFP_UPPER_PAGE_00)
                End If

                Dim written As Integer = 0
                While written < page.BytesToWrite
                    Dim length As Integer = Math.Min(MAX_BYTES_PER_FRAME, page.BytesToWrite - written)
                    Dim frameBytes(length - 1) As Byte
                    Array.Copy(page.DataBytesForWriting, written, frameBytes, 0, length)
                    Wrapper_AccessDeviceBulkWrite(If(isSFP, V2SFPID, V2QSFPID), devAddress, page.WriteStartAddress + written, frameBytes, length)
                    dialog.UpdateProgress(page.WriteStartAddress + written)
                    written += length
                End While
                Threading.Thread.Sleep(AFTER_WRITE_DELAY_MS)
            Next
            status = "Write complete..."
        End If

        dialog.Close()
        fileStep.ShowMe(fileName)
        fileStep.Invoke(New MethodInvoker(Sub() fileStep.Label_StatusMessage.Text = status))
    End Sub

End Class
