Imports DravaVo

Public Class DLLWrapperTests

    <Fact>
    Public Sub ReadsWholePagesAndShortReadsAtTheirAddresses()
        Dim image() As Byte = SFPImage()
        InsertModule(image)
        Assert.True(DLLWrapper.Wrapper_InitOpticsLibrary())

        ' A whole-page read returns 257 bytes: the 256 bytes of page A2h, which are image bytes
        ' 256 to 511, then 1 in byte 256.
        Dim page() As Byte = DLLWrapper.Wrapper_AccessDevice(GlobalVars.V2SFPID, GlobalVars.V2READ, GlobalVars.V2SFPMEMORYPAGEA2, 0, 0, 0, 0)
        Assert.Equal(image.Skip(256), page.Take(256))
        Assert.Equal(1, page(256))

        ' Reading 2 bytes from &H8A still returns 257 bytes, with only &H8A and &H8B filled, the
        ' rest zero, and byte 256 again 1.
        page = DLLWrapper.Wrapper_AccessDevice(GlobalVars.V2SFPID, GlobalVars.V2READ, GlobalVars.V2SFPMEMORYPAGEA0, 0, &H8A, 0, 2)
        Dim expected(256) As Byte
        expected(&H8A) = image(&H8A)
        expected(&H8B) = image(&H8B)
        expected(256) = 1
        Assert.Equal(expected, page)
    End Sub

    <Fact>
    Public Sub ReadWithNoBoxGivesZeros()
        UnplugBox()
        Assert.False(DLLWrapper.Wrapper_InitOpticsLibrary())
        ' With no box, all 257 bytes are zero, including the last byte that the reads above give
        ' as 1.
        Assert.Equal(New Byte(256) {}, DLLWrapper.Wrapper_AccessDevice(GlobalVars.V2SFPID, GlobalVars.V2READ, GlobalVars.V2SFPMEMORYPAGEA0, 0, 0, 0, 0))
        Assert.False(DLLWrapper.Wrapper_DetectDeviceInserted(GlobalVars.DETECT_SFP))
    End Sub

    <Fact>
    Public Sub DetectionFollowsTheModuleKind()
        For Each kind In {New With {.Image = SFPImage(), .SFP = True, .QSFP = False},
                          New With {.Image = QSFPImage(&H0D), .SFP = False, .QSFP = True},
                          New With {.Image = CType(Nothing, Byte()), .SFP = False, .QSFP = False}}
            ' With Nothing the module file is deleted: the box still opens, but neither kind is
            ' detected.
            InsertModule(kind.Image)
            Assert.True(DLLWrapper.Wrapper_InitOpticsLibrary())
            Assert.Equal(kind.SFP, DLLWrapper.Wrapper_DetectDeviceInserted(GlobalVars.DETECT_SFP))
            Assert.Equal(kind.QSFP, DLLWrapper.Wrapper_DetectDeviceInserted(GlobalVars.DETECT_QSFP))
        Next
    End Sub

    <Fact>
    Public Sub Crc32OfTheCheckString()
        ' CBF43926 is the well-known CRC-32 check value of the ASCII digits 1 to 9.
        Assert.Equal(&HCBF43926UI, Crc32.ComputeChecksum(Text.Encoding.ASCII.GetBytes("123456789")))
    End Sub

End Class
