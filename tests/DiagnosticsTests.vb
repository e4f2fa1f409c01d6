Imports Ionic.Zip

''' <summary>
''' The Send Diagnostics step through the STARpod stand-in and the mail stand-in
''' (stubs/mail/mailserver.py, which must be running).
''' </summary>
Public Class DiagnosticsTests

    ''' <summary>
    ''' The mail stand-in's Maildir.
    ''' </summary>
    Private Const MAILDIR_NEW As String = "/tmp/starpod-mail/Maildir/new"

    ''' <summary>
    ''' The message files in the mail stand-in's Maildir.
    ''' </summary>
    Private Shared Function Mails() As String()
        ' Until the mail server has created the folder there are no messages, so the first send
        ' compares against an empty set.
        Return If(Directory.Exists(MAILDIR_NEW), Directory.GetFiles(MAILDIR_NEW), New String() {})
    End Function

    ''' <summary>
    ''' Sends the module as the chosen kind and returns the status line and the new message (Nothing
    ''' when none arrived).
    ''' </summary>
    Private Shared Function Send(ByVal kind As String, ByVal address As String) As String()
        ' These are the names present before the send, and any file found afterward counts as an
        ' arrival; this relies on each delivered message getting a new file name.
        Dim before As New HashSet(Of String)(Mails())
        Dim status As String = ""
        OnUIThread(Sub()
                       Assert.True(DravaVo.DLLWrapper.Wrapper_InitOpticsLibrary())
                       ' This is the default form instance of the fresh thread, so fields typed in
                       ' by an earlier test don't carry over.
                       Dim diagnostics = Steps.ZipAndEmailProj
                       diagnostics.Show()
                       diagnostics.ComboBox_ModuleSelect.SelectedItem = kind
                       diagnostics.TextBox_ReplyToVal.Text = address
                       diagnostics.TextBox_Remarks.Text = "Link drops after an hour"
                       diagnostics.Button_Send.PerformClick()
                       ' The status is read straight after the click, so the send is expected to
                       ' finish inside the click handler.
                       status = diagnostics.Label_StatusVal.Text
                   End Sub)
        Dim arrived = Mails().Where(Function(f) Not before.Contains(f)).ToArray()
        ' More than one new message fails the test.
        Assert.True(arrived.Length <= 1)
        ' Element 0 is the status and element 1 the message text or Nothing, so a refused send
        ' compares equal to {status, Nothing}.
        Return {status, If(arrived.Length = 1, File.ReadAllText(arrived(0)), Nothing)}
    End Function

    ''' <summary>
    ''' The page files of the ModData.bin attachment, by name.
    ''' </summary>
    Private Shared Function AttachedPages(ByVal message As String) As Dictionary(Of String, Byte())
        ' The base64 lines between the attachment's blank line and the next boundary.
        Dim lines() As String = message.Substring(message.IndexOf("name=ModData.bin")).Replace(vbCr, "").Split(vbLf)
        ' Cuts from the attachment's name, drops carriage returns, and skips the part headers up
        ' to the first blank line. It then joins the lines up to the one starting with -- with no
        ' separator, giving one base64 string. If the name is absent, IndexOf gives -1 and
        ' Substring throws.
        Dim part As String = String.Concat(lines.SkipWhile(Function(l) l <> "").Skip(1).TakeWhile(Function(l) Not l.StartsWith("--")))
        Dim pages As New Dictionary(Of String, Byte())
        ' The decoded bytes are read as a zip archive held in memory.
        Using zip As ZipFile = ZipFile.Read(New MemoryStream(Convert.FromBase64String(part)))
            For Each entry As ZipEntry In zip
                Dim data As New MemoryStream()
                entry.Extract(data)
                ' Entries are keyed by their name inside the zip; Add throws on a repeated name.
                pages.Add(entry.FileName, data.ToArray())
            Next
        End Using
        Return pages
    End Function

    ''' <summary>
    ''' The 256 bytes that a QSFP image shows with the given upper page selected.
    ''' </summary>
    Private Shared Function QSFPPage(ByVal image() As Byte, ByVal page As Integer) As Byte()
        Dim shown(255) As Byte
        ' The lower 128 bytes are the same for every page, except byte 127, which holds the
        ' selected page number.
        Array.Copy(image, shown, 128)
        shown(127) = page
        ' Upper page n sits at 128 × (n + 1) in the image: page 2 copies bytes 384 to 511 into 128
        ' to 255, and page 3 copies bytes 512 to 639.
        Array.Copy(image, 128 * (page + 1), shown, 128, 128)
        Return shown
    End Function

    Private Shared Sub AssertMailed(ByVal sent() As String, ByVal subject As String, ByVal partNumber As String, ByVal serialNumber As String)
        ' The status must read SENT..., and a message must have arrived for this send.
        Assert.Equal("SENT...", sent(0))
        Dim message As String = sent(1)
        Assert.NotNull(message)
        Assert.Contains("To: helpdesk@vendor.example", message)
        Assert.Contains("Subject: " & subject, message)
        ' The reply-to address, the remarks typed in Send and the module's part and serial numbers
        ' should all appear in the message text.
        For Each expected In {"tech@customer.example", "Link drops after an hour", partNumber, serialNumber}
            Assert.Contains(expected, message)
        Next
    End Sub

    <Fact>
    Public Sub SendMailsTheSFPPages()
        Dim image() As Byte = SFPImage()
        InsertModule(image)
        Dim sent() As String = Send("SFP", "tech@customer.example")
        AssertMailed(sent, "SFP Diagnostics", "SFP-PART-0001", "SFPSERIAL000001")
        Dim pages = AttachedPages(sent(1))
        Assert.Equal({"SFP_A0.bin", "SFP_A2.bin"}, pages.Keys.OrderBy(Function(k) k).ToArray())
        ' Page A0h is image bytes 0 to 255, and A2h is bytes 256 to 511.
        Assert.Equal(image.Take(256), pages("SFP_A0.bin"))
        Assert.Equal(image.Skip(256), pages("SFP_A2.bin"))
    End Sub

    <Fact>
    Public Sub SendMailsTheQSFPPages()
        Dim image() As Byte = QSFPImage(&H0D)
        InsertModule(image)
        Dim sent() As String = Send("QSFP", "tech@customer.example")
        AssertMailed(sent, "QSFP Diagnostics", "QSFP-PART-0001", "QSFPSERIAL00001")
        Dim pages = AttachedPages(sent(1))
        ' Only pages 00h and 02h are attached for QSFP.
        Assert.Equal({"QSFP_P0.bin", "QSFP_P2.bin"}, pages.Keys.OrderBy(Function(k) k).ToArray())
        Assert.Equal(QSFPPage(image, 0), pages("QSFP_P0.bin"))
        Assert.Equal(QSFPPage(image, 2), pages("QSFP_P2.bin"))
    End Sub

    <Fact>
    Public Sub SendMailsTheQSFPDDPages()
        Dim image() As Byte = QSFPImage(&H18)
        ' The QSFP-DD report is expected to take its part number from 148 and its serial from 166,
        ' not from QSFP's 168 and 196, so they are written here over the image's text.
        Text.Encoding.ASCII.GetBytes("QSFPDD-PART-001 ", 0, 16, image, 148)
        Text.Encoding.ASCII.GetBytes("DDSERIAL0000001 ", 0, 16, image, 166)
        InsertModule(image)
        Dim sent() As String = Send("QSFP-DD", "tech@customer.example")
        AssertMailed(sent, "QSFP-DD Diagnostics", "QSFPDD-PART-001", "DDSERIAL0000001")
        Dim pages = AttachedPages(sent(1))
        ' QSFP-DD attaches three pages, 00h, 01h and 03h, each laid out as QSFPPage builds it.
        Assert.Equal({"QSFPDD-A0.bin", "QSFPDD-A1.bin", "QSFPDD-A3.bin"}, pages.Keys.OrderBy(Function(k) k).ToArray())
        Assert.Equal(QSFPPage(image, 0), pages("QSFPDD-A0.bin"))
        Assert.Equal(QSFPPage(image, 1), pages("QSFPDD-A1.bin"))
        Assert.Equal(QSFPPage(image, 3), pages("QSFPDD-A3.bin"))
    End Sub

    <Fact>
    Public Sub SendStopsWithoutAddressModuleOrRightKind()
        InsertModule(SFPImage())
        ' An empty reply-to address stops the send before any mail goes out.
        Assert.Equal({"Error: NO EMAIL ADDRESS...", Nothing}, Send("SFP", ""))
        InsertModule(Nothing)
        ' InsertModule(Nothing) leaves no module file, so no SFP is found.
        Assert.Equal({"No SFP Device Inserted...", Nothing}, Send("SFP", "tech@customer.example"))
        InsertModule(QSFPImage(&H18))
        ' Identifier &H18 is taken as QSFP-DD and refused when QSFP is chosen.
        Assert.Equal({"Device Inserted is QSFP-DD, not QSFP...", Nothing}, Send("QSFP", "tech@customer.example"))
    End Sub

    <Fact>
    Public Sub ParsersReadTheReportFields()
        Dim diagnostics As New DravaVo.ZipAndEmailProj()
        Dim report As String = diagnostics.ParseSFP(SFPImage())
        ' Each report line gives the first and last byte in decimal, the same pair in hex, the
        ' length, the field name and its value: 20-35 is 14-23 in hex, 16 bytes.
        Assert.Contains("00-00 00-00 1 Identifier -- 0x03 -- SFP or SFP+", report)
        Assert.Contains("20-35 14-23 16 Vendor name -- OLD VENDOR      ", report)

        Dim qsfp() As Byte = QSFPImage(&H0D)
        report = diagnostics.ParseQSFP(qsfp)
        Assert.Contains("00-00 00-00 1 Identifier -- 0x0D -- QSFP+", report)
        ' QSFP fields are reported at their upper-page offsets, here 148 to 163.
        Assert.Contains("148-163 94-A3 16 Vendor name -- OLD VENDOR      ", report)
        ' Byte 2 of the image is 2 × 5 + 1 = 11, binary 1011, so bit 2 is clear and the report
        ' shows paging.
        Assert.Contains("[Flat_mem = paging]", report)
        ' Status bit 2 marks flat memory, upper page 00h only.
        qsfp(2) = &H04
        Assert.Contains("[Flat_mem = page 0 only]", diagnostics.ParseQSFP(qsfp))

        Dim page(255) As Byte
        ' Only these bytes of the QSFP-DD page are set; the rest stay zero.
        page(0) = &H18
        page(86) = 1
        page(87) = 4
        page(90) = &HFF
        Assert.Contains("00-00 00-00 1 SFF8024Identifier -- 0x18 -- QSFP-DD Double Density 8X Pluggable Transceiver", diagnostics.ParseQSFPDD(page, 0, 0))
        Assert.Contains("1 MediaInterfaceIDApp1 -- 0x04 -- 10GBASE-LR (Clause 52)", diagnostics.ParseQSFPDD(page, 0, 0))
        ' The same code 4 at byte 87 is named differently once the second and third arguments
        ' change from 0 and 0 to &H42 and &H68.
        Assert.Contains("1 MediaInterfaceIDApp1 -- 0x04 -- 40GBASE-SR4 (Clause 86)", diagnostics.ParseQSFPDD(page, &H42, &H68))
    End Sub

End Class
