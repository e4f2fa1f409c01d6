Imports DravaVo

Public Class TypeStepTests

    Private Shared Function Ascii(ByVal value As String) As Byte()
        Return Text.Encoding.ASCII.GetBytes(value)
    End Function

    Private Shared Function Sum(ByVal image() As Byte, ByVal first As Integer, ByVal last As Integer) As Byte
        ' Adds the bytes from first to last inclusive as Integers and keeps the low 8 bits: bytes
        ' 10 and 250 give 260 And &HFF = 4.
        Return image.Skip(first).Take(last - first + 1).Sum(Function(b) CInt(b)) And &HFF
    End Function

    ''' <summary>
    ''' Chooses the type on the SFP type step, presses Proceed and returns the coding message.
    ''' </summary>
    Private Shared Function CodeSFP(ByVal typeName As String) As String
        Dim message As String = ""
        OnUIThread(Sub()
                       ' Opened on this new thread before the step reads the module.
                       Assert.True(DLLWrapper.Wrapper_InitOpticsLibrary())
                       Dim typeStep = Steps.SFPDropDownOptions
                       typeStep.Show()
                       typeStep.ComboBox_SelectSFPType.SelectedItem = typeName
                       typeStep.Button_Proceed.PerformClick()
                       ' Both are checked once the click returns, so coding is expected to have
                       ' finished and the step to be reset by then.
                       Assert.True(typeStep.Button_Proceed.Enabled)
                       Assert.False(typeStep.ProgressBar1.Visible)
                       message = typeStep.Label_SFPAutoCodingMessage.Text
                   End Sub)
        Return message
    End Function

    <Fact>
    Public Sub ProceedCodesTheSFPAsTheChosenType()
        Dim image() As Byte = SFPImage()
        Dim modulePath As String = InsertModule(image)
        Assert.Equal("Coding complete...", CodeSFP("Cisco"))
        Dim coded() As Byte = File.ReadAllBytes(modulePath)
        ' The type name replaces the 16-byte vendor name at 20 to 35, padded with spaces.
        Assert.Equal(Ascii("Cisco           "), coded.Skip(20).Take(16))
        ' Byte 63 must be the low byte of the sum of bytes 0 to 62, recomputed after the name
        ' changed.
        Assert.Equal(Sum(coded, 0, 62), coded(63))
        ' Every other byte (0 to 19, 36 to 62, and 64 on) must be as before.
        Assert.Equal(image.Take(20), coded.Take(20))
        Assert.Equal(image.Skip(36).Take(27), coded.Skip(36).Take(27))
        Assert.Equal(image.Skip(64), coded.Skip(64))

        Dim qsfp() As Byte = QSFPImage(&H0D)
        modulePath = InsertModule(qsfp)
        ' With a QSFP image in the cage, the step gives this message and the file is not written.
        Assert.Equal("No SFP Device Inserted...", CodeSFP("Cisco"))
        Assert.Equal(qsfp, File.ReadAllBytes(modulePath))
    End Sub

    <Fact>
    Public Sub HPTypesShowTheSerialNumberWarning()
        InsertModule(SFPImage())
        OnUIThread(Sub()
                       Dim typeStep = Steps.SFPDropDownOptions
                       typeStep.Show()
                       ' Picking this type alone shows the warning, without pressing Proceed;
                       ' picking another type hides it again and leaves the sub-type list hidden.
                       typeStep.ComboBox_SelectSFPType.SelectedItem = "HP_10G"
                       Assert.True(typeStep.Label_HPWarningTop.Visible)
                       typeStep.ComboBox_SelectSFPType.SelectedItem = "Cisco"
                       Assert.False(typeStep.Label_HPWarningTop.Visible)
                       Assert.False(typeStep.ComboBox_SFPSubType.Visible)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Chooses each type in turn on the QSFP type step, shown and with its messages handled, as a
    ''' user does (the list drops over the sub-type list and closes before the type changes), then
    ''' the sub-type, presses Proceed and returns the coding message.
    ''' </summary>
    Private Shared Function CodeQSFP(ByVal typeNames() As String, Optional ByVal subType As String = Nothing) As String
        Dim message As String = ""
        OnUIThread(Sub()
                       Assert.True(DLLWrapper.Wrapper_InitOpticsLibrary())
                       Dim typeStep = Steps.QSFPDropDown
                       typeStep.Show()
                       For Each typeName As String In typeNames
                           typeStep.ComboBox_SelectSFPType.DroppedDown = True
                           Application.DoEvents()
                           typeStep.ComboBox_SelectSFPType.DroppedDown = False
                           ' SelectedItem is set only after DroppedDown is False, and the
                           ' following DoEvents lets the change's messages run before the next
                           ' type is picked.
                           typeStep.ComboBox_SelectSFPType.SelectedItem = typeName
                           Application.DoEvents()
                       Next
                       ' With no sub-type given, the list is left as the type changes made it.
                       If subType IsNot Nothing Then
                           typeStep.ComboBox_QSFPSubType.SelectedItem = subType
                       End If
                       typeStep.Button_Proceed.PerformClick()
                       Assert.True(typeStep.Button_Proceed.Enabled)
                       Assert.False(typeStep.ProgressBar1.Visible)
                       message = typeStep.Label_XFPAutoCodingMessage.Text
                   End Sub)
        Return message
    End Function

    <Fact>
    Public Sub ProceedCodesTheQSFPAsTheChosenTypeAndSubType()
        Dim image() As Byte = QSFPImage(&H0D)
        Dim modulePath As String = InsertModule(image)
        Assert.Equal("Coding complete...", CodeQSFP({"Juniper 40G"}, "40G LR (1x40G)"))
        Dim coded() As Byte = File.ReadAllBytes(modulePath)
        ' The type name fills 148 to 163 and the sub-type fills 168 to 183, each padded to 16 with
        ' spaces.
        Assert.Equal(Ascii("Juniper 40G     "), coded.Skip(148).Take(16))
        Assert.Equal(Ascii("40G LR (1x40G)  "), coded.Skip(168).Take(16))
        ' Byte 191 must equal the low byte of the sum of bytes 128 to 190.
        Assert.Equal(Sum(coded, 128, 190), coded(191))
        ' Unchanged ranges: 0 to 147, 164 to 167 between the two names, 184 to 190 up to the sum,
        ' and 192 on.
        Assert.Equal(image.Take(148), coded.Take(148))
        Assert.Equal(image.Skip(164).Take(4), coded.Skip(164).Take(4))
        Assert.Equal(image.Skip(184).Take(7), coded.Skip(184).Take(7))
        Assert.Equal(image.Skip(192), coded.Skip(192))

        ' Another type after "Juniper 40G" empties the sub-type list, which is still painted.
        Assert.Equal("Coding complete...", CodeQSFP({"Juniper 40G", "Mellanox", "Dell"}))
        ' Only the last type chosen, with no sub-type, ends up in the name field.
        Assert.Equal(Ascii("Dell            "), File.ReadAllBytes(modulePath).Skip(148).Take(16))
    End Sub

    <Fact>
    Public Sub ProceedLeavesAnEmptyCageOrAQSFPDDAlone()
        Dim sfp() As Byte = SFPImage()
        Dim modulePath As String = InsertModule(sfp)
        ' An SFP image makes the QSFP step refuse and leave the file as it was.
        Assert.Equal("No QSFP Device Inserted...", CodeQSFP({"Cisco"}))
        Assert.Equal(sfp, File.ReadAllBytes(modulePath))

        Dim qsfpdd() As Byte = QSFPImage(&H18)
        modulePath = InsertModule(qsfpdd)
        ' Identifier &H18 is refused as QSFP-DD, and the file is again unchanged.
        Assert.Equal("Device Inserted is QSFP-DD, not QSFP...", CodeQSFP({"Cisco"}))
        Assert.Equal(qsfpdd, File.ReadAllBytes(modulePath))
    End Sub

End Class
