Imports DravaVo

''' <summary>
''' Each test builds a file of page records, then either checks it through
''' Mainfrm.CheckFileAndLoadContents or writes it to a module through the steps, and compares the
''' module file byte by byte with the image it started from.
''' </summary>
Public Class BinaryFileTests

    ''' <summary>
    ''' One page record: its 128-byte header, then its data padded to whole 128-byte blocks.
    ''' </summary>
    Private Shared Function Record(ByVal pageType As Byte, ByVal start As Byte, ByVal data() As Byte,
                                   Optional ByVal passwordFlag As Byte = &HFF, Optional ByVal passwordAt As Byte = 0,
                                   Optional ByVal valid As Byte = &HBE, Optional ByVal bytesToWrite As Integer = -1) As Byte()
        ' A negative count, the default, declares exactly the data's length. Declaring more than
        ' the data carries is how the size-mismatch case below is built.
        If bytesToWrite < 0 Then
            bytesToWrite = data.Length
        End If
        ' Header layout used here: byte 0 is the validity mark, 1 the page type, 2 and 3
        ' passwordFlag and passwordAt, 7 to 10 four fixed bytes, 11 the start offset, and 12 and
        ' 13 the byte count.
        Dim header(127) As Byte
        header(0) = valid
        header(1) = pageType
        header(2) = passwordFlag
        header(3) = passwordAt
        header(7) = &H11 : header(8) = &H22 : header(9) = &H33 : header(10) = &H44
        header(11) = start
        ' The count is stored low byte first: 200 gives &HC8 and 0, and 300 gives &H2C and 1.
        header(12) = bytesToWrite And &HFF
        header(13) = bytesToWrite >> 8
        ' Rounds the data up to whole blocks, zero-filled: 10 or 128 bytes give one 128-byte
        ' block, 130 bytes give two, and an empty array gives none, because Ceiling(0) * 128 - 1
        ' is -1.
        Dim blocks(CInt(Math.Ceiling(data.Length / 128)) * 128 - 1) As Byte
        data.CopyTo(blocks, 0)
        Return header.Concat(blocks).ToArray()
    End Function

    Private Shared Function Data(ByVal count As Integer, ByVal seed As Byte) As Byte()
        ' Each byte steps by 3 from the seed and wraps at 256, so seed 1 gives 1, 4, 7 and so on,
        ' and bytes copied to the wrong place show up.
        Return Enumerable.Range(0, count).Select(Function(i) CByte((seed + i * 3) And &HFF)).ToArray()
    End Function

    ''' <summary>
    ''' Writes the records, one after another, to a new file and returns its path.
    ''' </summary>
    Private Shared Function SaveFile(ByVal records()() As Byte) As String
        ' GetTempFileName creates an empty file with a unique name; WriteAllBytes then replaces
        ' its contents with the records joined end to end.
        Dim fileName As String = Path.GetTempFileName()
        File.WriteAllBytes(fileName, records.SelectMany(Function(r) r).ToArray())
        Return fileName
    End Function

    Private Shared Function Check(ByVal ParamArray records()() As Byte) As Byte
        ' A new Mainfrm per call, so each check starts from a fresh form; the result is the
        ' check's code, 0 when the file is accepted.
        Return New Mainfrm().CheckFileAndLoadContents(SaveFile(records))
    End Function

    <Fact>
    Public Sub CheckFileGivesEachErrorCode()
        ' 100 bytes, shorter than one 128-byte header, is expected to give 1.
        Assert.Equal(1, Check(New Byte(99) {}))
        ' Page type 7 gives 2, while types 0 to 6 all pass in the last case.
        Assert.Equal(2, Check(Record(7, 0, Data(10, 1))))
        ' A flag of 2 gives 7, while the default &HFF and the 1 used in the write test are
        ' accepted.
        Assert.Equal(7, Check(Record(0, 0, Data(10, 1), passwordFlag:=2)))
        ' Start 250 with 10 bytes of data gives 3.
        Assert.Equal(3, Check(Record(0, 250, Data(10, 1))))
        ' Type 3 at start 100 and type 2 at start 120 both give 6, though type 2 at 0 and type 3
        ' at 128 pass in the last case.
        Assert.Equal(6, Check(Record(3, 100, Data(10, 1))))
        Assert.Equal(6, Check(Record(2, 120, Data(10, 1))))
        ' 200 bytes declared but only 100 carried, in one 128-byte block, gives 4.
        Assert.Equal(4, Check(Record(0, 0, Data(100, 1), bytesToWrite:=200)))
        ' A second record of page type 1 in the same file gives 5.
        Assert.Equal(5, Check(Record(0, 0, Data(10, 1)), Record(1, 0, Data(10, 1)), Record(1, 20, Data(10, 1))))
        ' Types 2 to 6 once each give 0; type 6 starts at 200 with 56 bytes, ending exactly at
        ' byte 255.
        Assert.Equal(0, Check(Record(2, 0, Data(10, 1)), Record(3, 128, Data(128, 1)), Record(4, 128, Data(10, 1)),
                              Record(5, 128, Data(10, 1)), Record(6, 200, Data(56, 1))))
    End Sub

    ''' <summary>
    ''' Writes the file through the binary file step, the warning step's Yes and Mainfrm, and
    ''' returns the binary file step's status line.
    ''' </summary>
    Private Shared Function WriteThroughSteps(ByVal ParamArray records()() As Byte) As String
        Dim fileName As String = SaveFile(records)
        Dim status As String = ""
        OnUIThread(Sub()
                       ' Opened on each new UI thread before the step touches the module.
                       Assert.True(DLLWrapper.Wrapper_InitOpticsLibrary())
                       Dim fileStep = Steps.LicenseKey
                       fileStep.ShowMe(fileName)
                       fileStep.Button5.PerformClick()
                       ' Clicking Button5 with an acceptable file is expected to raise the warning
                       ' step; the 100-byte case in the next test shows that a rejected file never
                       ' does.
                       Assert.True(Steps.warning.Visible)
                       Steps.warning.Button5.PerformClick()
                       ' The status is read only once the step is visible again with text in it,
                       ' pumping messages for up to 60 seconds; And evaluates both sides on every
                       ' pass.
                       Assert.True(PumpUntil(Function() fileStep.Visible And fileStep.Label_StatusMessage.Text <> ""))
                       status = fileStep.Label_StatusMessage.Text
                   End Sub)
        Return status
    End Function

    <Fact>
    Public Sub WritesAnSFPFileToTheModule()
        Dim image() As Byte = SFPImage()
        Dim modulePath As String = InsertModule(image)

        OnUIThread(Sub()
                       Dim fileStep = Steps.LicenseKey
                       fileStep.ShowMe(SaveFile({New Byte(99) {}}))
                       fileStep.Button5.PerformClick()
                       Assert.Equal("Invalid file size...", fileStep.Label_StatusMessage.Text)
                       Assert.False(Steps.warning.Visible)
                   End Sub)

        Dim lower() As Byte = Data(20, 5)
        Dim upper() As Byte = Data(10, 9)
        ' The first record's 20 bytes should land at 30 to 49, and its header bytes 7 to 10 at 120
        ' to 123 because of flag 1 and offset 120. The type-1 record should land at 100 of the
        ' second 256-byte half, that is 356 to 365.
        Assert.Equal("Write complete...", WriteThroughSteps(Record(0, 30, lower, passwordFlag:=1, passwordAt:=120), Record(1, 100, upper)))
        Dim written() As Byte = File.ReadAllBytes(modulePath)
        Assert.Equal(lower, written.Skip(30).Take(20))
        Assert.Equal(New Byte() {&H11, &H22, &H33, &H44}, written.Skip(120).Take(4))
        Assert.Equal(upper, written.Skip(256 + 100).Take(10))
        ' Only the bytes before 30 and from 366 on are compared with the original image.
        Assert.Equal(image.Take(30), written.Take(30))
        Assert.Equal(image.Skip(256 + 110), written.Skip(256 + 110))
    End Sub

    <Fact>
    Public Sub WritesAQSFPUpperPageAfterSelectingIt()
        Dim image() As Byte = QSFPImage(&H0D)
        Dim modulePath As String = InsertModule(image)
        Dim upper01() As Byte = Data(12, 7)
        ' Type 4 at start 130 is expected at image offset 258: upper page 01h begins at 256 in the
        ' image, and 130 is 2 bytes into the upper half. The second record has 0 in its validity
        ' byte and should be skipped.
        Assert.Equal("Write complete...", WriteThroughSteps(Record(4, 130, upper01), Record(2, 10, Data(5, 1), valid:=0)))
        Dim written() As Byte = File.ReadAllBytes(modulePath)
        Assert.Equal(upper01, written.Skip(256 + 2).Take(12))
        ' Byte 127, the page-select byte, is left out because selecting page 01h changes it. Bytes
        ' 10 to 14, where the skipped record would go, must be unchanged.
        Assert.Equal(image.Take(127), written.Take(127))
        ' Upper page 00h must stay as it was.
        Assert.Equal(image.Skip(128).Take(128), written.Skip(128).Take(128))
    End Sub

    <Fact>
    Public Sub WritesNothingWithoutAModuleOfTheFilesKind()
        Dim image() As Byte = QSFPImage(&H0D)
        Dim modulePath As String = InsertModule(image)
        ' The type-0 record doesn't match the QSFP module, so the write is refused with this
        ' status and the module file must be left untouched.
        Assert.Equal("No device inserted...", WriteThroughSteps(Record(0, 30, Data(20, 5))))
        Assert.Equal(image, File.ReadAllBytes(modulePath))
    End Sub

End Class
