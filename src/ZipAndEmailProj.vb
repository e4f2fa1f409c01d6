Imports System.IO

Imports System.Net
Imports System.Net.Mail
Imports Ionic.Zip

''' <summary>
''' This form reads the inserted module's pages through the device wrapper, writes them to temp
''' files, zips them and mails the archive with a decoded report in the body.
''' </summary>
Public Class ZipAndEmailProj

    ''' <summary>
    ''' Runs once when the form first loads, before the user can click anything. It colours the
    ''' input controls, fills the footer and version labels, restyles both arrow buttons and picks
    ''' the first module type, so every later handler starts from a known look and selection.
    ''' </summary>
    Private Sub ZipAndEmailProj_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'This hex code is the main color theme
        ComboBox_ModuleSelect.BackColor = System.Drawing.ColorTranslator.FromHtml("#121a23")
        ' The reply-to box gets the same background as the module combo box, so all input fields
        ' share one theme.
        TextBox_ReplyToVal.BackColor = System.Drawing.ColorTranslator.FromHtml("#121a23")
        ' A light foreground is paired with the dark background so that typed text stays readable;
        ' the default black text would almost vanish.
        TextBox_ReplyToVal.ForeColor = System.Drawing.ColorTranslator.FromHtml("#bfc2c2")
        ' The remarks box gets the same colour pair as the reply-to box, because both are
        ' free-text inputs that end up in the mail body.
        TextBox_Remarks.BackColor = System.Drawing.ColorTranslator.FromHtml("#121a23")
        TextBox_Remarks.ForeColor = System.Drawing.ColorTranslator.FromHtml("#bfc2c2")

        ' The status label uses the same light foreground as the text boxes, so progress and error
        ' messages written by Send stay readable on the form.
        Label_Status.ForeColor = System.Drawing.ColorTranslator.FromHtml("#bfc2c2")

        ' The footer label is set to pure white, which keeps it apart from the grey text used for
        ' the inputs and the status.
        Label_BottomLeft1.ForeColor = System.Drawing.ColorTranslator.FromHtml("#ffffff")

        ' The footer text is fixed here. ControlChars.NewLine is the carriage return and line feed
        ' pair, so the two sentences appear as separate paragraphs with one blank line between
        ' them.
        Label_BottomLeft1.Text = "Insert your transceiver into STARPOD to send diagnostics file to Dravavo for support." + ControlChars.NewLine + ControlChars.NewLine + "To request for support, please contact helpdesk@vendor-tech.example"


        'Software version here
        Label_SoftwareVersion.Text = VersionNumber


        ' FlatAppearance colours take effect only with FlatStyle.Flat. Transparent hover and press
        ' colours keep the button image from being covered when the pointer moves over or clicks
        ' it.
        Button_LeftArrow.FlatStyle = FlatStyle.Flat
        ' A border width of zero removes the outline that a flat button would otherwise draw
        ' around its image.
        Button_LeftArrow.FlatAppearance.BorderSize = 0
        ' Without this, pressing the button would fill it with the default pressed colour and hide
        ' the arrow image for as long as the mouse button is down.
        Button_LeftArrow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        ' This does the same for hovering, so moving the pointer over the arrow leaves the image
        ' unchanged.
        Button_LeftArrow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        ' The button's own background is transparent as well, so the form background shows around
        ' the image when the pointer is elsewhere.
        Button_LeftArrow.BackColor = System.Drawing.Color.Transparent

        ' The right arrow gets exactly the same five settings as the left one, so both navigation
        ' buttons look and react alike.
        Button_RightArrow.FlatStyle = FlatStyle.Flat
        ' The border is removed here too, as on the left arrow.
        Button_RightArrow.FlatAppearance.BorderSize = 0
        ' The pressed colour is transparent, which keeps the image visible while the button is
        ' clicked.
        Button_RightArrow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        ' The hover colour is transparent, which keeps the image visible while the pointer rests
        ' on it.
        Button_RightArrow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        ' The background is transparent, matching the left arrow so the two buttons look the same
        ' when idle.
        Button_RightArrow.BackColor = System.Drawing.Color.Transparent

        ' This guarantees a defined selection. With DropDownList and no selection the text would
        ' be empty, and Send would take the QSFP-DD path.
        ComboBox_ModuleSelect.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Expects at least 128 bytes, since indexes up to 127 are read. Bytes 128 and above are
    ''' ignored.
    ''' </summary>
    Public Function ParseSFP(ByVal SFPbytes() As Byte) As String
        ' The whole report is built in this one string. Each field appends its label, its raw hex,
        ' a " -- " separator, its decoded text and a line break, in ascending address order, so
        ' the order of the blocks below is the order of the report.
        Dim parsedstring As String
        ' Every report line reads: decimal byte range, hex byte range, length in bytes, field
        ' name, then the raw value and its meaning, each after " -- ". For example, "12-12 0C-0C 1
        ' BR, Nominal".
        parsedstring = "00-00 00-00 1 Identifier -- 0x" & SFPbytes(0).ToString("X2") & " -- "
        ' Only byte 0 is tested here. The arms are checked from the top, and the first match
        ' supplies the text.
        Select Case SFPbytes(0)
            ' "Case Is = 0" compares the selected byte with 0; each arm below follows this same
            ' pattern for its own value.
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "GBIC"
            Case Is = 2
                parsedstring = parsedstring & "Module soldered to motherboard (ex: SFF)"
            Case Is = 3
                parsedstring = parsedstring & "SFP or SFP+"
            Case Is = 4
                parsedstring = parsedstring & "300 pin XBI"
            Case Is = 5
                parsedstring = parsedstring & "XENPAK"
            Case Is = 6
                parsedstring = parsedstring & "XFP"
            Case Is = 7
                parsedstring = parsedstring & "XFF"
            ' The Else arm catches every value not listed above, which is both 8 to 127 and 128 to
            ' 255. The inner If then splits them.
            Case Else
                ' Values 8 to 127 match no arm and add no text, so the line ends right after the
                ' separator.
                If SFPbytes(0) >= 128 And SFPbytes(0) <= 255 Then
                    ' For example, 0x80 lands in the Else arm, passes the range test and prints
                    ' "Vendor specific".
                    parsedstring = parsedstring & "Vendor specific"
                End If
        End Select
        ' Each field adds its own line break, so even a field that decoded no text keeps its own
        ' report line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' The extended identifier follows the same layout as byte 0: label, raw hex, then one
        ' decoded phrase.
        parsedstring = parsedstring & "01-01 01-01 1 Ext. Identifier -- 0x" & SFPbytes(1).ToString("X2") & " -- "
        ' Values 0 to 7 have fixed texts, and everything else falls to the Else arm below.
        Select Case SFPbytes(1)
            Case Is = 0
                parsedstring = parsedstring & "GBIC definition is not specified or the GBIC definition is not compliant with a defined MOD_DEF. See product specification for details."
            Case Is = 1
                parsedstring = parsedstring & "GBIC is compliant with MOD_DEF 1"
            Case Is = 2
                parsedstring = parsedstring & "GBIC is compliant with MOD_DEF 2"
            Case Is = 3
                parsedstring = parsedstring & "GBIC is compliant with MOD_DEF 3"
            Case Is = 4
                parsedstring = parsedstring & "GBIC/SFP function is defined by two-wire interface ID only"
            Case Is = 5
                parsedstring = parsedstring & "GBIC is compliant with MOD_DEF 5"
            Case Is = 6
                parsedstring = parsedstring & "GBIC is compliant with MOD_DEF 6"
            Case Is = 7
                parsedstring = parsedstring & "GBIC is compliant with MOD_DEF 7"
            ' This arm takes 8 to 255 in one branch.
            Case Else
                ' A Byte never exceeds 255, so every value from 8 up reads as Unallocated.
                If SFPbytes(1) >= 8 And SFPbytes(1) <= 255 Then
                    parsedstring = parsedstring & "Unallocated"
                End If
        End Select
        ' The line break closes the Ext. Identifier line before the connector field starts.
        parsedstring = parsedstring & System.Environment.NewLine

        ' The connector byte is matched by single values and by ranges. Reserved appears twice
        ' because the code list has a gap, 14 to 31 and 37 to 127, around the values 32 to 36.
        parsedstring = parsedstring & "02-02 02-02 1 Connector -- 0x" & SFPbytes(2).ToString("X2") & " -- "
        ' The arms run in ascending order, and each value from 0 to 255 meets exactly one of them.
        Select Case SFPbytes(2)
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "SC (Subscriber Connector)"
            Case Is = 2
                parsedstring = parsedstring & "Fibre Channel Style 1 copper connector"
            Case Is = 3
                parsedstring = parsedstring & "Fibre Channel Style 2 copper connector"
            Case Is = 4
                parsedstring = parsedstring & "BNC/TNC (Bayonet/Threaded Neill-Concelman)"
            Case Is = 5
                parsedstring = parsedstring & "Fibre Channel coax headers"
            Case Is = 6
                parsedstring = parsedstring & "Fiber Jack"
            Case Is = 7
                parsedstring = parsedstring & "LC (Lucent Connector)"
            Case Is = 8
                parsedstring = parsedstring & "MT-RJ (Mechanical Transfer - Registered Jack)"
            Case Is = 9
                parsedstring = parsedstring & "MU (Multiple Optical)"
            Case Is = 10
                parsedstring = parsedstring & "SG"
            Case Is = 11
                parsedstring = parsedstring & "Optical Pigtail"
            Case Is = 12
                parsedstring = parsedstring & "MPO 1x12 (Multifiber Parallel Optic)"
            Case Is = 13
                parsedstring = parsedstring & "MPO 2x16"
            ' A "Case 14 To 31" range matches both end values, so 14 and 31 are reserved as well.
            Case 14 To 31
                parsedstring = parsedstring & "Reserved"
            Case Is = 32
                parsedstring = parsedstring & "HSSDC II (High Speed Serial Data Connector)"
            Case Is = 33
                parsedstring = parsedstring & "Copper pigtail"
            Case Is = 34
                parsedstring = parsedstring & "RJ45 (Registered Jack)"
            Case Is = 35
                parsedstring = parsedstring & "No separable connector"
            Case Is = 36
                parsedstring = parsedstring & "MXC 2x16"
            ' This range covers everything between the last named code, 36, and the vendor range,
            ' which starts at 128.
            Case 37 To 127
                parsedstring = parsedstring & "Reserved"
            ' The trailing comparison always holds for a Byte, so this arm covers 128 to 255.
            Case Is >= 128 And SFPbytes(2) <= 255
                parsedstring = parsedstring & "Vendor specific"
        End Select
        ' This ends the connector line. The eight bitmap fields that follow build their lines in a
        ' different way.
        parsedstring = parsedstring & System.Environment.NewLine


        ' Bytes 3 to 10 are bit fields rather than single codes, so each prints a list of
        ' bracketed names, one per set bit. A zero byte leaves nothing after the separator.
        parsedstring = parsedstring & "03-03 03-03 1 Transceiver(3) -- 0x" & SFPbytes(3).ToString("X2") & " -- "
        ' The table is ordered from bit 0 upward. Reordering it would attach the names to the
        ' wrong bits.
        Dim Transceiver3PortType() As String = {"[1X Copper Passive]", "[1X Copper Active]", "[1X LX]", "[1X SX]", "[10G Base-SR]", "[10G Base-LR]", "[10G Base-LRM]", "[10G Base-ER]"}
        ' Bit i selects entry i, with bit 0 the least significant. For example, 0x12 sets bits 1
        ' and 4 and prints "[1X Copper Active]" and "[10G Base-SR]". The same mapping is used by
        ' every bit-table loop in this file.
        For i As Byte = 0 To 7
            ' Shifting right by i moves bit i to position 0, and And 1 keeps only that bit. The
            ' result is nonzero only when the bit is set.
            If ((SFPbytes(3) >> i) And 1) <> 0 Then
                ' Each name is preceded by a space, so several set bits print as a space-separated
                ' list.
                parsedstring = parsedstring & " " & Transceiver3PortType(i)
            End If
        Next
        ' The line ends here whether or not any bit printed a name.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 4 uses the same bit-to-name loop, with SONET and ESCON names.
        parsedstring = parsedstring & "04-04 04-04 1 Transceiver(4) -- 0x" & SFPbytes(4).ToString("X2") & " -- "
        ' Bits 3 and 4 are printed by name as reach specifier bits; their combined meaning is not
        ' worked out here.
        Dim Transceiver4PortType() As String = {"[OC-48, short reach*2]", "[OC-48, intermediate reach *2]", "[OC-48, long reach*2]", "[SONET reach specifier bit 2]", "[SONET reach specifier bit 1]", "[OC-192, short reach *2]", "[ESCON SMF, 1310nm Laser]", "[ESCON MMF, 1310nm LED]"}
        ' The loop runs over all eight bits, so every entry in the table can be printed.
        For i As Byte = 0 To 7
            If ((SFPbytes(4) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & Transceiver4PortType(i)
            End If
        Next
        ' This closes the Transceiver(4) line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 5 holds more SONET codes in the same bitmap layout.
        parsedstring = parsedstring & "05-05 05-05 1 Transceiver(5) -- 0x" & SFPbytes(5).ToString("X2") & " -- "
        ' Entries 3 and 7 read "[Unallocated]", and the loop still prints them when those bits are
        ' set, so a stray bit is visible in the report.
        Dim Transceiver5PortType() As String = {"[OC-3, short reach *2]", "[OC-3, single mode, inter. reach *2]", "[OC-3, single mode, long reach *2]", "[Unallocated]", "[OC-12, short reach *2]", "[OC-12, single mode, inter. reach *2]", "[OC-12, single mode, long reach *2]", "[Unallocated]"}
        ' Every bit from 0 to 7 is tested, the unallocated ones included.
        For i As Byte = 0 To 7
            If ((SFPbytes(5) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & Transceiver5PortType(i)
            End If
        Next
        ' This closes the Transceiver(5) line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 6 lists Ethernet codes, one per bit.
        parsedstring = parsedstring & "06-06 06-06 1 Transceiver(6) -- 0x" & SFPbytes(6).ToString("X2") & " -- "
        ' For example, 0x01 prints only "[1000BASE-SX]", and 0x09 adds "[1000BASE-T]" from bit 3.
        Dim Transceiver6PortType() As String = {"[1000BASE-SX]", "[1000BASE-LX *3]", "[1000BASE-CX]", "[1000BASE-T]", "[100BASE-LX/LX10]", "[100BASE-FX]", "[BASE-BX10 *3]", "[BASE-PX *3]"}
        ' The loop covers all eight bits.
        For i As Byte = 0 To 7
            If ((SFPbytes(6) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & Transceiver6PortType(i)
            End If
        Next
        ' This closes the Transceiver(6) line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 7 mixes link length and transmitter technology names in one bitmap.
        parsedstring = parsedstring & "07-07 07-07 1 Transceiver(7) -- 0x" & SFPbytes(7).ToString("X2") & " -- "
        ' The three low bits name technologies and the five high bits name distances. For example,
        ' 0x40 prints "[short distance (S)]".
        Dim Transceiver7PortType() As String = {"[Electrical inter-enclosure (EL)]", "[Longwave laser (LC) *6]", "[Shortwave laser, linear Rx (SA) *7]", "[medium distance (M)]", "[long distance (L)]", "[intermediate distance (I)]", "[short distance (S)]", "[very long distance (V)]"}
        ' All eight bits are tested.
        For i As Byte = 0 To 7
            If ((SFPbytes(7) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & Transceiver7PortType(i)
            End If
        Next
        ' This closes the Transceiver(7) line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 8 continues the technology list and adds the cable type bits.
        parsedstring = parsedstring & "08-08 08-08 1 Transceiver(8) -- 0x" & SFPbytes(8).ToString("X2") & " -- "
        ' Bits 0 and 1 are unallocated but are still printed when set. For example, 0x04 prints
        ' "[Passive Cable *8]".
        Dim Transceiver8PortType() As String = {"[Unallocated]", "[Unallocated]", "[Passive Cable *8]", "[Active Cable *8]", "[Longwave laser (LL) *5]", "[Shortwave laser with OFC (SL) *4]", "[Shortwave laser w/o OFC (SN) *7]", "[Electrical intra-enclosure (EL)]"}
        ' All eight bits are tested, the unallocated ones included.
        For i As Byte = 0 To 7
            If ((SFPbytes(8) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & Transceiver8PortType(i)
            End If
        Next
        ' This closes the Transceiver(8) line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 9 names the transmission media, one per bit.
        parsedstring = parsedstring & "09-09 09-09 1 Transceiver(9) -- 0x" & SFPbytes(9).ToString("X2") & " -- "
        ' Bit 1 is unallocated and still printed when set. For example, 0x0C prints both multimode
        ' entries.
        Dim Transceiver9PortType() As String = {"[Single Mode (SM)]", "[Unallocated]", "[Multimode, 50um (M5, M5E)]", "[Multimode, 62.5um (M6)]", "[Video Coax (TV)]", "[Miniature Coax (MI)]", "[Twisted Pair (TP)]", "[Twin Axial Pair (TW)]"}
        ' All eight bits are tested.
        For i As Byte = 0 To 7
            If ((SFPbytes(9) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & Transceiver9PortType(i)
            End If
        Next
        ' This closes the Transceiver(9) line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 10 is the first field whose decimal and hex labels differ ("10" against "0A");
        ' every later label keeps both forms.
        parsedstring = parsedstring & "10-10 0A-0A 1 Transceiver(10) -- 0x" & SFPbytes(10).ToString("X2") & " -- "
        ' The speeds do not rise with the bit number. For example, bit 3 is 3200 and bit 4 is 400,
        ' so 0x18 prints "[3200 MBytes/sec]" then "[400 MBytes/sec]".
        Dim Transceiver10PortType() As String = {"[100 MBytes/sec]", "[Unallocated]", "[200 MBytes/sec]", "[3200 MBytes/sec]", "[400 MBytes/sec]", "[1600 MBytes/sec]", "[800 MBytes/sec]", "[1200 MBytes/sec]"}
        ' The names are printed in bit order, not speed order.
        For i As Byte = 0 To 7
            If ((SFPbytes(10) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & Transceiver10PortType(i)
            End If
        Next
        ' This closes the Transceiver(10) line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Encoding is a single code again, so it goes back to a Select on the whole byte.
        parsedstring = parsedstring & "11-11 0B-0B 1 Encoding -- 0x" & SFPbytes(11).ToString("X2") & " -- "
        ' Values 0 to 8 are named, and all higher values share one arm.
        Select Case SFPbytes(11)
            Case Is = 0
                parsedstring = parsedstring & "Unspecified"
            Case Is = 1
                parsedstring = parsedstring & "8B/10B"
            Case Is = 2
                parsedstring = parsedstring & "4B/5B"
            Case Is = 3
                parsedstring = parsedstring & "NRZ"
            Case Is = 4
                parsedstring = parsedstring & "Manchester"
            Case Is = 5
                parsedstring = parsedstring & "SONET Scrambled"
            Case Is = 6
                parsedstring = parsedstring & "64B/66B"
            Case Is = 7
                parsedstring = parsedstring & "256B/257B (transcoded FEC-enabled data)"
            Case Is = 8
                parsedstring = parsedstring & "PAM4"
            ' The comparison is grouped as "Is >= (9 And (SFPbytes(11) <= 255))". The inner test
            ' is True, which is -1, and 9 And -1 is 9, so the arm matches 9 to 255.
            Case Is >= 9 And SFPbytes(11) <= 255
                parsedstring = parsedstring & "Reserved"
        End Select
        ' This closes the encoding line. The next field is the nominal bit rate.
        parsedstring = parsedstring & System.Environment.NewLine

        ' The byte counts in units of 100 MBd. For example, 0x67 = 103 gives 10300 MBd.
        parsedstring = parsedstring & "12-12 0C-0C 1 BR, Nominal -- 0x" & SFPbytes(12).ToString("X2") & " -- " & (SFPbytes(12) * 100) & " MBd" & System.Environment.NewLine

        ' The rate identifier is another whole-byte code, with its own table below.
        parsedstring = parsedstring & "13-13 0D-0D 1 Rate Identifier -- 0x" & SFPbytes(13).ToString("X2") & " -- "
        ' The odd values from 3 to 15 all map to the same "Unspecified *" text.
        Select Case SFPbytes(13)
            Case Is = 0
                parsedstring = parsedstring & "Unspecified"
            Case Is = 1
                parsedstring = parsedstring & "SFF-8079 (4/2/1G Rate_Select & AS0/AS1)"
            Case Is = 2
                parsedstring = parsedstring & "SFF-8431 (8/4/2G Rx Rate_Select only)"
            Case Is = 3
                parsedstring = parsedstring & "Unspecified *"
            Case Is = 4
                parsedstring = parsedstring & "SFF-8431 (8/4/2G Tx Rate_Select only)"
            Case Is = 5
                parsedstring = parsedstring & "Unspecified *"
            Case Is = 6
                parsedstring = parsedstring & "SFF-8431 (8/4/2G Independent Rx & Tx Rate_select)"
            Case Is = 7
                parsedstring = parsedstring & "Unspecified *"
            Case Is = 8
                parsedstring = parsedstring & "FC-PI-5 (16/8/4G Rx Rate_select only) High=16G only, Low=8G/4G"
            Case Is = 9
                parsedstring = parsedstring & "Unspecified *"
            Case Is = 10
                parsedstring = parsedstring & "FC-PI-5 (16/8/4G Independent Rx, Tx Rate_select) High=16G only, Low=8G/4G"
            Case Is = 11
                parsedstring = parsedstring & "Unspecified *"
            Case Is = 12
                parsedstring = parsedstring & "FC-PI-6 (32/16/8G Independent Rx, Tx Rate_Select) High=32G only, Low = 16G/8G"
            Case Is = 13
                parsedstring = parsedstring & "Unspecified *"
            Case Is = 14
                ' This entry contains embedded line breaks, so one field spans four report lines.
                parsedstring = parsedstring & "10/8G Rx and Tx Rate_Select controlling the operation or locking modes of the internal signal" & System.Environment.NewLine & "conditioner, retimer or CDR, according to the logic table defined in Table 10-2, High Bit Rate" & System.Environment.NewLine & "(10G) =9.95-11.3 Gb/s; Low Bit Rate (8G) = 8.5 Gb/s. In this mode, the default value of bit 110.3" & System.Environment.NewLine & "(Soft Rate Select RS(0), Table 9-11) and of bit 118.3 (Soft Rate Select RS(1), Table 10-1) is 1."
            Case Is = 15
                parsedstring = parsedstring & "Unspecified *"
            ' This uses the same grouping as the encoding arm: it reduces to Is >= 16, so 16 to
            ' 255 print Unallocated.
            Case Is >= 16 And SFPbytes(13) <= 255
                parsedstring = parsedstring & "Unallocated"
        End Select
        ' This closes the rate identifier line, including the multi-line text for value 14.
        parsedstring = parsedstring & System.Environment.NewLine


        ' The value is whole kilometres. For example, 0x0A prints 10 km.
        parsedstring = parsedstring & "14-14 0E-0E 1 Length(SMF,km) -- 0x" & SFPbytes(14).ToString("X2") & " -- " & SFPbytes(14).ToString & " km of single mode fiber" & System.Environment.NewLine

        ' The value is in 100 m units. For example, 0x0A gives 1000 m.
        parsedstring = parsedstring & "15-15 0F-0F 1 Length (SMF) -- 0x" & SFPbytes(15).ToString("X2") & " -- " & (SFPbytes(15) * 100) & " m of single mode fiber" & System.Environment.NewLine
        ' The value is in 10 m units. For example, 0x08 gives 80 m. Bytes 17 to 19 use the same
        ' scale.
        parsedstring = parsedstring & "16-16 10-10 1 Length (50um) -- 0x" & SFPbytes(16).ToString("X2") & " -- " & (SFPbytes(16) * 10) & " m of 50um multimode OM2 fiber" & System.Environment.NewLine
        ' The product is computed as an Integer, so 0xFF gives 2550 m rather than overflowing a
        ' Byte. The same holds for bytes 16, 19 and the OM4 part of byte 18.
        parsedstring = parsedstring & "17-17 11-11 1 Length (62.5um) -- 0x" & SFPbytes(17).ToString("X2") & " -- " & (SFPbytes(17) * 10) & " m of 62.5um multimode OM1 fiber" & System.Environment.NewLine
        ' One byte serves two media, so both readings are printed: 10 m units for OM4 and 1 m
        ' units for copper. For example, 0x05 prints 50 m and 5 m.
        parsedstring = parsedstring & "18-18 12-12 1 Length (OM4 or copper cable) -- 0x" & SFPbytes(18).ToString("X2") & " -- " & "[" & (SFPbytes(18) * 10) & " m of 50um multimode OM4]" & " [" & SFPbytes(18).ToString & " m of copper]" & System.Environment.NewLine
        ' OM3 uses the same 10 m units as bytes 16 and 17. For example, 0x1E = 30 gives 300 m.
        parsedstring = parsedstring & "19-19 13-13 1 Length (OM3) -- 0x" & SFPbytes(19).ToString("X2") & " -- " & (SFPbytes(19) * 10) & " m of 50um multimode OM3" & System.Environment.NewLine

        ' The ASCII text is printed as read, with no trimming. Any padding or non-printable bytes
        ' stay in the line. The same applies to part number, revision, serial and date code.
        parsedstring = parsedstring & "20-35 14-23 16 Vendor name -- " & System.Text.Encoding.ASCII.GetString(SFPbytes, 20, 16) & System.Environment.NewLine

        ' Byte 36 is another whole-byte code and is decoded with a Select.
        parsedstring = parsedstring & "36-36 24-24 1 Transceiver -- 0x" & SFPbytes(36).ToString("X2") & " -- "
        ' Values 0 to 26 are named, and 27 and up fall to the last arm.
        Select Case SFPbytes(36)
            Case Is = 0
                parsedstring = parsedstring & "Unspecified"
            Case Is = 1
                parsedstring = parsedstring & "100G AOC (Active Optical Cable) or 25GAUI C2M AOC. Providing a worst BER of 5 × 10^(-5)"
            Case Is = 2
                parsedstring = parsedstring & "100GBASE-SR4 or 25GBASE-SR"
            Case Is = 3
                parsedstring = parsedstring & "100GBASE-LR4"
            Case Is = 4
                parsedstring = parsedstring & "100GBASE-ER4"
            Case Is = 5
                parsedstring = parsedstring & "100GBASE-SR10"
            Case Is = 6
                parsedstring = parsedstring & "100G CWDM4"
            Case Is = 7
                parsedstring = parsedstring & "100G PSM4 Parallel SMF *"
            Case Is = 8
                parsedstring = parsedstring & "100G ACC (Active Copper Cable) or 25GAUI C2M ACC. Providing a worst BER of 5 × 10^(-5)"
            Case Is = 9
                parsedstring = parsedstring & "Obsolete (assigned before 100G CWDM4 MSA required FEC)"
            Case Is = 10
                parsedstring = parsedstring & "Reserved"
            Case Is = 11
                parsedstring = parsedstring & "100GBASE-CR4 or 25GBASE-CR CA-L"
            Case Is = 12
                parsedstring = parsedstring & "25GBASE-CR CA-S"
            Case Is = 13
                parsedstring = parsedstring & "25GBASE-CR CA-N"
            ' Both 14 and 15 fall in this range and print Reserved.
            Case 14 To 15
                parsedstring = parsedstring & "Reserved"
            Case Is = 16
                parsedstring = parsedstring & "40GBASE-ER4"
            Case Is = 17
                parsedstring = parsedstring & "4 x 10GBASE-SR"
            Case Is = 18
                parsedstring = parsedstring & "40G PSM4 Parallel SMF"
            Case Is = 19
                parsedstring = parsedstring & "G959.1 profile P1I1-2D1 (10709 MBd, 2km, 1310nm SM)"
            Case Is = 20
                parsedstring = parsedstring & "G959.1 profile P1S1-2D2 (10709 MBd, 40km, 1550nm SM)"
            Case Is = 21
                parsedstring = parsedstring & "G959.1 profile P1L1-2D2 (10709 MBd, 80km, 1550nm SM)"
            Case Is = 22
                parsedstring = parsedstring & "10GBASE-T with SFI electrical interface"
            Case Is = 23
                parsedstring = parsedstring & "100G CLR4"
            Case Is = 24
                parsedstring = parsedstring & "100G AOC or 25GAUI C2M AOC. Providing a worst BER of 10^(-12) or below"
            Case Is = 25
                parsedstring = parsedstring & "100G ACC or 25GAUI C2M ACC. Providing a worst BER of 10^(-12) or below"
            Case Is = 26
                parsedstring = parsedstring & "2 lambda DWDM 100G"
            ' Like the other open-ended arms, this reduces to Is >= 27, so every value from 27 up
            ' prints Reserved.
            Case Is >= 27 And SFPbytes(36) <= 255
                parsedstring = parsedstring & "Reserved"
        End Select
        ' This closes the byte 36 line. The OUI follows.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 39 is printed first, so the hex reads in reverse of memory order. For example,
        ' bytes 37-39 = 01 02 03 print 0x030201.
        parsedstring = parsedstring & "37-39 25-27 3 Vendor OUI -- 0x" & SFPbytes(39).ToString("X2") & SFPbytes(38).ToString("X2") & SFPbytes(37).ToString("X2") & System.Environment.NewLine
        ' The part number is taken as 16 raw ASCII characters from offset 40.
        ' Encoding.ASCII.GetString throws if the array holds fewer than 56 bytes, so a short read
        ' fails here rather than printing a shorter string.
        parsedstring = parsedstring & "40-55 28-37 16 Vendor PN -- " & System.Text.Encoding.ASCII.GetString(SFPbytes, 40, 16) & System.Environment.NewLine
        ' The revision field is four characters at offset 56, printed without trimming.
        parsedstring = parsedstring & "56-59 38-3B 4 Vendor rev -- " & System.Text.Encoding.ASCII.GetString(SFPbytes, 56, 4) & System.Environment.NewLine
        ' Bytes 60 and 61 are printed as two separate raw hex lines, not combined into one number.
        parsedstring = parsedstring & "60-60 3C-3C 1 Wavelength -- 0x" & SFPbytes(60).ToString("X2") & System.Environment.NewLine
        ' This is the second wavelength byte, shown on its own line in the same raw form.
        parsedstring = parsedstring & "61-61 3D-3D 1 Wavelength -- 0x" & SFPbytes(61).ToString("X2") & System.Environment.NewLine
        ' Byte 62 is shown only as raw hex.
        parsedstring = parsedstring & "62-62 3E-3E 1 Unallocated -- 0x" & SFPbytes(62).ToString("X2") & System.Environment.NewLine
        ' The stored checksum is shown as it is read. This decoder does not recompute it, unlike
        ' ParseQSFPDD.
        parsedstring = parsedstring & "63-63 3F-3F 1 CC_BASE -- 0x" & SFPbytes(63).ToString("X2") & System.Environment.NewLine

        ' The raw hex shows byte 65 first, so the printed value matches the 16-bit word built
        ' below. For example, bytes 64 = 0x1A and 65 = 0x00 print 0x001A.
        parsedstring = parsedstring & "64-65 40-41 2 Options -- 0x" & SFPbytes(65).ToString("X2") & SFPbytes(64).ToString("X2") & " -- "

        ' Several entries contain embedded line breaks, so a single set bit can add several report
        ' lines.
        Dim SFP_Options() As String = {"[Linear Receiver Output Implemented (see SFF-8431)." & System.Environment.NewLine & "Value of zero identifies a conventional limiting (or unspecified) receiver output. Value of one identifies" & System.Environment.NewLine & "a linear receiver output.]", "[Power Level Declaration (see SFF-8431)." & System.Environment.NewLine & "Value of zero identifies Power Level 1 (or unspecified) requirements." & System.Environment.NewLine & "Value of one identifies Power Level 2 requirement." & System.Environment.NewLine & "See Table 8-7 and Table 10-1 for control, status, timing." & System.Environment.NewLine & "See Bit 5 for Power Level 3 declaration.]", "[Cooled Transceiver Declaration (see SFF-8431)." & System.Environment.NewLine & "Value of zero identifies a conventional uncooled (or unspecified) laser implementation. Value of one" & System.Environment.NewLine & "identifies a cooled laser transmitter implementation.]", "[Retimer or CDR indicator. A value of 1 indicates that the transceiver has an internal retimer or Clock" & System.Environment.NewLine & "and Data Recovery (CDR) circuit.]", "[Paging implemented indicator. A value of 1 indicates that paging is implemented and byte 127d of" & System.Environment.NewLine & "device address A2h is used for page selection.]", "[High Power Level Declaration (see SFF-8431 Addendum)" & System.Environment.NewLine & "Value of zero identifies standard Power Levels 1 and 2 as indicated by bit 1." & System.Environment.NewLine & "Value of one identifies Power Level 3 requirement.]", "[Unallocated]", "[Unallocated]", "[Unallocated]", "[Loss of Signal implemented, signal as defined in SFP MSA" & System.Environment.NewLine & "(often called ""Rx_LOS"").]", "[Loss of Signal implemented, signal inverted from standard definition in SFP MSA (often called ""Signal" & System.Environment.NewLine & "Detect"")." & System.Environment.NewLine & "NOTE: This is not standard SFP/GBIC behavior and should be avoided, since non-interoperable" & System.Environment.NewLine & "behavior results.]", "[TX_FAULT signal implemented. (See SFP MSA)]", "[TX_DISABLE is implemented and disables the high speed serial output.]", "[RATE_SELECT functionality is implemented" & System.Environment.NewLine & "NOTE: Lack of implementation does not indicate lack of simultaneous compliance with multiple" & System.Environment.NewLine & "standard rates. Compliance with particular standards should be determined from Transceiver Code" & System.Environment.NewLine & "Section (Table 5-3). Refer to Table 5-6 for Rate_Select functionality type identifiers.]", "[Tunable transmitter technology. A value of 1 indicates that the transmitter wavelength/frequency is" & System.Environment.NewLine & "tunable in accordance with SFF-8690.]", "[Receiver decision threshold implemented. A value of 1 indicates that RDT is implemented.]"}
        ' The 16-bit word is needed because the table below has 16 entries, one for each bit of
        ' bytes 64 and 65 together.
        Dim SFP_Options_short As Int16
        ' Byte 65 is the high half and byte 64 the low half. The shift is done in Int16, so a high
        ' byte of 0x80 or more makes the word negative. The bit tests are unaffected because the
        ' shift keeps the sign bits above the bit that is read.
        SFP_Options_short = (CShort(SFPbytes(65)) << 8) Or SFPbytes(64)
        ' Entry i of SFP_Options is printed when bit i of the combined word is set, for all 16
        ' bits. For example, bytes 65 = 0x00 and 64 = 0x1A give 0x001A, which prints entries 1,
        ' 3 and 4.
        For i As Byte = 0 To 15
            If ((SFP_Options_short >> i) And 1) <> 0 Then
                ' Some entries contain line breaks, so the output continues on new lines and then
                ' resumes with the next bracket.
                parsedstring = parsedstring & " " & SFP_Options(i)
            End If
        Next
        ' This closes the options block, which may already span several lines.
        parsedstring = parsedstring & System.Environment.NewLine
        ' The maximum and minimum bit-rate margins are shown only as raw hex, with no conversion.
        parsedstring = parsedstring & "66-66 42-42 1 BR, max -- 0x" & SFPbytes(66).ToString("X2") & System.Environment.NewLine

        ' This is the second raw margin byte. Like byte 66, it is not scaled.
        parsedstring = parsedstring & "67-67 43-43 1 BR, min -- 0x" & SFPbytes(67).ToString("X2") & System.Environment.NewLine

        ' The serial number is 16 ASCII characters at offset 68, the same offset Button_Send uses
        ' for the mail heading.
        parsedstring = parsedstring & "68-83 44-53 16 Vendor SN -- " & System.Text.Encoding.ASCII.GetString(SFPbytes, 68, 16) & System.Environment.NewLine
        ' The date code is split as two-character year, month and day, followed by two lot
        ' characters. The values are printed as stored, without checking.
        parsedstring = parsedstring & "84-91 54-5B 8 Date code -- YY=" & System.Text.Encoding.ASCII.GetString(SFPbytes, 84, 2) & " MM=" & System.Text.Encoding.ASCII.GetString(SFPbytes, 86, 2)
        ' This finishes the date code line. Day and lot are appended, so the four parts share one
        ' line.
        parsedstring = parsedstring & " DD=" & System.Text.Encoding.ASCII.GetString(SFPbytes, 88, 2) & " LotCode=" & System.Text.Encoding.ASCII.GetString(SFPbytes, 90, 2) & System.Environment.NewLine

        ' Byte 92 uses the bit-table style, but its loop skips the two lowest bits.
        parsedstring = parsedstring & "92-92 5C-5C 1 Diagnostic Monitoring Type -- 0x" & SFPbytes(92).ToString("X2") & " -- "

        ' Entries 0 and 1 exist only so that the table index matches the bit number. The loop
        ' never reaches them.
        Dim SFPDiagOpts() As String = {"[Unallocated]", "[Unallocated]", "[Address change required see section above, ""addressing modes""]", "[Received power measurement type" & System.Environment.NewLine & "0 = OMA, 1 = average power]", "[Externally calibrated]", "[Internally calibrated]", "[Digital diagnostic monitoring implemented (described in this document). Must be '1' for compliance" & System.Environment.NewLine & "with this document.]", "[Reserved for legacy diagnostic implementations. Must be '0' for compliance with this document.]"}
        ' Bits 0 and 1 are skipped, so only entries 2 to 7 can be printed.
        For i As Byte = 2 To 7
            ' The shift-and-mask test is the same as in the other tables. Bit 2 is the first one
            ' examined.
            If ((SFPbytes(92) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & SFPDiagOpts(i)
            End If
        Next
        ' This closes the diagnostic type line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 93 uses a full eight-bit table.
        parsedstring = parsedstring & "93-93 5D-5D 1 Enhanced Options -- 0x" & SFPbytes(93).ToString("X2") & " -- "
        ' Entry 0 reads "[Unallocated]" and is still printed if bit 0 is set, because this loop
        ' starts at 0.
        Dim SFPEnhancedOpts() As String = {"[Unallocated]", "[Optional soft Rate Select control implemented per SFF-8431]", "[Optional Application Select control implemented per SFF-8079]", "[Optional soft RATE_SELECT control and monitoring implemented]", "[Optional soft RX_LOS monitoring implemented]", "[Optional soft TX_FAULT monitoring implemented]", "[Optional soft TX_DISABLE control and monitoring implemented]", "[Optional Alarm/warning flags implemented for all monitored quantities (see Table 9-12)]"}
        ' Unlike byte 92, no bits are skipped here.
        For i As Byte = 0 To 7
            If ((SFPbytes(93) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & SFPEnhancedOpts(i)
            End If
        Next
        ' This closes the enhanced options line before the compliance field.
        parsedstring = parsedstring & System.Environment.NewLine
        ' The line break inside the label puts "Compliance" and the value on a second line.
        parsedstring = parsedstring & "94-94 5E-5E 1 SFF-8472" & System.Environment.NewLine & "Compliance -- 0x" & SFPbytes(94).ToString("X2") & " -- "
        ' Values 0 to 8 each name a revision, and 9 and up print Unallocated.
        Select Case SFPbytes(94)
            Case Is = 0
                parsedstring = parsedstring & "Digital diagnostic functionality not included or undefined."
            Case Is = 1
                parsedstring = parsedstring & "Includes functionality described in Rev 9.3 of SFF-8472."
            Case Is = 2
                parsedstring = parsedstring & "Includes functionality described in Rev 9.5 of SFF-8472."
            Case Is = 3
                parsedstring = parsedstring & "Includes functionality described in Rev 10.2 of SFF-8472."
            Case Is = 4
                parsedstring = parsedstring & "Includes functionality described in Rev 10.4 of SFF-8472."
            Case Is = 5
                parsedstring = parsedstring & "Includes functionality described in Rev 11.0 of SFF-8472."
            Case Is = 6
                parsedstring = parsedstring & "Includes functionality described in Rev 11.3 of SFF-8472."
            Case Is = 7
                parsedstring = parsedstring & "Includes functionality described in Rev 11.4 of SFF-8472."
            Case Is = 8
                parsedstring = parsedstring & "Includes functionality described in Rev 12.0 of SFF-8472."
            ' This reduces to Is >= 9, in the same way as the other open-ended arms.
            Case Is >= 9 And SFPbytes(94) <= 255
                parsedstring = parsedstring & "Unallocated"
        End Select
        ' This closes the compliance line.
        parsedstring = parsedstring & System.Environment.NewLine
        ' The extended checksum is shown raw. Nothing in this decoder checks it against the data.
        parsedstring = parsedstring & "95-95 5F-5F 1 CC_EXT -- 0x" & SFPbytes(95).ToString("X2") & System.Environment.NewLine
        ' BitConverter joins bytes with "-". Replacing each "-" with "-0x" after the leading "0x"
        ' prefixes every byte. For example, 01 02 becomes 0x01-0x02.
        parsedstring = parsedstring & "96-127 60-7F 32 Vendor Specific -- 0x" & System.BitConverter.ToString(SFPbytes, 96, 32).Replace("-", "-0x") & System.Environment.NewLine

        ' The finished report is returned for Button_Send to place in the mail body. Nothing is
        ' written to the form or to a file here.
        Return parsedstring
    End Function

    ''' <summary>
    ''' Expects the lower page in 0-127 and upper page 00h in 128-255. Indexes up to 223 are read,
    ''' so at least 224 bytes are needed.
    ''' </summary>
    Public Function ParseQSFP(ByVal QSFPbytes() As Byte) As String
        ' The QSFP report is built the same way as the SFP one, but it covers offsets 0 to 118 and
        ' 128 to 223, so two pages' worth of data is expected in one array.
        Dim parsedstring As String
        ' The label format matches ParseSFP: decimal range, hex range, byte count and name.
        parsedstring = "00-00 00-00 1 Identifier -- 0x" & QSFPbytes(0).ToString("X2") & " -- "
        ' This table goes past the SFP one, up to QSFP+ at 13.
        Select Case QSFPbytes(0)
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "GBIC"
            Case Is = 2
                parsedstring = parsedstring & "Module/connector soldered to motherboard"
            Case Is = 3
                parsedstring = parsedstring & "SFP"
            Case Is = 4
                parsedstring = parsedstring & "300 pin XBI"
            Case Is = 5
                parsedstring = parsedstring & "XENPAK"
            Case Is = 6
                parsedstring = parsedstring & "XFP"
            Case Is = 7
                parsedstring = parsedstring & "XFF"
            Case Is = 8
                parsedstring = parsedstring & "XFP-E"
            Case Is = 9
                parsedstring = parsedstring & "XPAK"
            Case Is = 10
                parsedstring = parsedstring & "X2"
            Case Is = 11
                parsedstring = parsedstring & "DWDM-SFP"
            Case Is = 12
                parsedstring = parsedstring & "QSFP"
            Case Is = 13
                parsedstring = parsedstring & "QSFP+"
            ' Values 14 to 127 share the Reserved text here.
            Case 14 To 127
                parsedstring = parsedstring & "Reserved"
            ' This reduces to Is >= 128 and covers the vendor range.
            Case Is >= 128 And QSFPbytes(0) <= 255
                parsedstring = parsedstring & "Vendor Specific"
        End Select
        ' This closes the identifier line before the status bytes.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 1 appears only in the raw hex. Only the three low bits of byte 2 are decoded.
        parsedstring = parsedstring & "01-02 01-02 2 Status -- 0x" & QSFPbytes(2).ToString("X2") & QSFPbytes(1).ToString("X2") & " -- "
        ' Each of the three status bits prints one of two texts, so this line always holds exactly
        ' three brackets.
        If (QSFPbytes(2) And 1) = 1 Then
            parsedstring = parsedstring & " [Data_Not_Ready = HIGH]"
        Else
            parsedstring = parsedstring & " [Data_Not_Ready = LOW]"
        End If
        ' Bit 1 is tested with the mask 2, and the result is compared with the mask itself.
        If (QSFPbytes(2) And 2) = 2 Then
            parsedstring = parsedstring & " [IntL = HIGH]"
        Else
            parsedstring = parsedstring & " [IntL = LOW]"
        End If
        ' Bit 2 is tested with the mask 4. A set bit is reported as flat memory with page 0 only.
        If (QSFPbytes(2) And 4) = 4 Then
            parsedstring = parsedstring & " [Flat_mem = page 0 only]"
        Else
            parsedstring = parsedstring & " [Flat_mem = paging]"
        End If
        ' This closes the status line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' The interrupt flag bytes are latched indicator bitmaps, printed with the same
        ' bit-to-name loop as the SFP tables.
        parsedstring = parsedstring & "03-03 03-03 1 Interrupt Flags(3) -- 0x" & QSFPbytes(3).ToString("X2") & " -- "
        ' Bits 0 to 3 are the four receive channels and bits 4 to 7 the four transmit channels, so
        ' 0x11 flags Rx1 and Tx1.
        Dim QSFPInterrupt3() As String = {"[L-Rx1 LOS]", "[L-Rx2 LOS]", "[L-Rx3 LOS]", "[L-Rx4 LOS]", "[L-Tx1 LOS]", "[L-Tx2 LOS]", "[L-Tx3 LOS]", "[L-Tx4 LOS]"}
        For i As Byte = 0 To 7
            If ((QSFPbytes(3) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPInterrupt3(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 4 only defines transmit faults in its low four bits.
        parsedstring = parsedstring & "04-04 04-04 1 Interrupt Flags(4) -- 0x" & QSFPbytes(4).ToString("X2") & " -- "
        ' The table has four entries, and the loop stops at bit 3 to stay inside it.
        Dim QSFPInterrupt4() As String = {"[L-Tx1 Fault]", "[L-Tx2 Fault]", "[L-Tx3 Fault]", "[L-Tx4 Fault]"}
        ' Bits 4 to 7 of byte 4 are not examined.
        For i As Byte = 0 To 3
            If ((QSFPbytes(4) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPInterrupt4(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 5 is printed raw with a fixed Reserved label and is not decoded.
        parsedstring = parsedstring & "05-05 05-05 1 Interrupt Flags(5) -- 0x" & QSFPbytes(5).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "06-06 06-06 1 Interrupt Flags(6) -- 0x" & QSFPbytes(6).ToString("X2") & " -- "
        ' Entries 1 to 3 are placeholders, present only so that the indexes line up with bit
        ' numbers.
        Dim QSFPInterrupt6() As String = {"[Initialization complete flag]", "[Reserved]", "[Reserved]", "[Reserved]", "[L-Temp Low Warning]", "[L-Temp High Warning]", "[L-Temp Low Alarm]", "[L-Temp High Alarm]"}
        For i As Byte = 0 To 7
            ' Bits 1 to 3 are reserved and never printed.
            If (i = 0 Or i > 3) And ((QSFPbytes(6) >> i) And 1) <> 0 Then
                ' Only bit 0 and the temperature bits 4 to 7 reach this line.
                parsedstring = parsedstring & " " & QSFPInterrupt6(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "07-07 07-07 1 Interrupt Flags(7) -- 0x" & QSFPbytes(7).ToString("X2") & " -- "
        ' Entries 0 to 3 are placeholders and are never printed.
        Dim QSFPInterrupt7() As String = {"[Reserved]", "[Reserved]", "[Reserved]", "[Reserved]", "[L-Vcc Low Warning]", "[L-Vcc High Warning]", "[L-Vcc Low Alarm]", "[L-Vcc High Alarm]"}
        For i As Byte = 0 To 7
            ' Only bits 4 to 7 are decoded. The lower four are reserved.
            If i > 3 And ((QSFPbytes(7) >> i) And 1) <> 0 Then
                ' Only the supply-voltage warning and alarm names can appear.
                parsedstring = parsedstring & " " & QSFPInterrupt7(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine
        ' Byte 8 gets a fixed Vendor Specific label and no decoding.
        parsedstring = parsedstring & "08-08 08-08 1 Interrupt Flags(8) -- 0x" & QSFPbytes(8).ToString("X2") & " -- Vendor Specific"
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "09-09 09-09 1 Interrupt Flags(9) -- 0x" & QSFPbytes(9).ToString("X2") & " -- "

        ' Each byte holds two channels. The upper nibble is the lower-numbered channel, so bits
        ' 4-7 are Rx1 and bits 0-3 are Rx2.
        Dim QSFPInterrupt9() As String = {"[L-Rx2 Power Low]", "[L-Rx2 Power High Warning]", "[L-Rx2 Power Low Alarm]", "[L-Rx2 Power High Alarm]", "[L-Rx1 Power Low Warning]", "[L-Rx1 Power High Warning]", "[L-Rx1 Power Low Alarm]", "[L-Rx1 Power High Alarm]"}
        ' The loop prints both channel halves. For example, 0x81 prints "[L-Rx2 Power Low]" from
        ' bit 0 and "[L-Rx1 Power High Alarm]" from bit 7.
        For i As Byte = 0 To 7
            If ((QSFPbytes(9) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPInterrupt9(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "10-10 0A-0A 1 Interrupt Flags(10) -- 0x" & QSFPbytes(10).ToString("X2") & " -- "
        ' Bits 4-7 are Rx3 and bits 0-3 are Rx4.
        Dim QSFPInterrupt10() As String = {"[L-Rx4 Power low warning]", "[L-Rx4 Power high Warning]", "[L-Rx4 Power low Alarm]", "[L-Rx4 Power High Alarm]", "[L-Rx3 Power Low Warning]", "[L-Rx3 Power High Warning]", "[L-Rx3 Power Low Alarm]", "[L-Rx3 Power High Alarm]"}
        ' The same two-channel layout applies. For example, 0x10 prints only "[L-Rx3 Power Low
        ' Warning]".
        For i As Byte = 0 To 7
            If ((QSFPbytes(10) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPInterrupt10(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "11-11 0B-0B 1 Interrupt Flags(11) -- 0x" & QSFPbytes(11).ToString("X2") & " -- "
        ' Bits 4-7 are Tx1 bias and bits 0-3 are Tx2 bias.
        Dim QSFPInterrupt11() As String = {"[L-Tx2 Bias Low Warning]", "[L-Tx2 Bias High Warning]", "[L-Tx2 Bias Low Alarm]", "[L-Tx2 Bias High Alarm]", "[L-Tx1 Bias Low Warning]", "[L-Tx1 Bias high Warning]", "[L-Tx1 Bias Low Alarm]", "[L-Tx1 Bias High Alarm]"}
        ' For example, 0x80 prints only "[L-Tx1 Bias High Alarm]".
        For i As Byte = 0 To 7
            If ((QSFPbytes(11) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPInterrupt11(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "12-12 0C-0C 1 Interrupt Flags(12) -- 0x" & QSFPbytes(12).ToString("X2") & " -- "
        ' Bits 4-7 are Tx3 bias and bits 0-3 are Tx4 bias.
        Dim QSFPInterrupt12() As String = {"[L-Tx4 Bias Low Warning]", "[L-Tx4 Bias High Warning]", "[L-Tx4 Bias Low Alarm]", "[L-Tx4 Bias High Alarm]", "[L-Tx3 Bias Low Warning]", "[L-Tx3 Bias High Warning]", "[L-Tx3 Bias Low Alarm]", "[L-Tx3 Bias High Alarm]"}
        ' For example, 0x01 prints only "[L-Tx4 Bias Low Warning]".
        For i As Byte = 0 To 7
            If ((QSFPbytes(12) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPInterrupt12(i)
            End If
        Next

        ' This line break closes byte 12's line. It sits after the loop, separated by a blank
        ' line, but it belongs to that field.
        parsedstring = parsedstring & System.Environment.NewLine
        ' Reserved pairs are printed high byte first, so bytes 13 = 0x01 and 14 = 0x02 show
        ' 0x0201.
        parsedstring = parsedstring & "13-14 0D-0E 2 Interrupt Flags(13-14) -- 0x" & QSFPbytes(14).ToString("X2") & QSFPbytes(13).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine
        ' This follows the same reserved pattern for bytes 15 and 16.
        parsedstring = parsedstring & "15-16 0F-10 2 Interrupt Flags(15-16) -- 0x" & QSFPbytes(16).ToString("X2") & QSFPbytes(15).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine
        ' Bytes 17 and 18 are also shown only as raw hex.
        parsedstring = parsedstring & "17-18 11-12 2 Interrupt Flags(17-18) -- 0x" & QSFPbytes(18).ToString("X2") & QSFPbytes(17).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine
        ' Three bytes are printed, from 21 down to 19, all under a Vendor Specific label.
        parsedstring = parsedstring & "19-21 13-15 2 Interrupt Flags(19-21) -- 0x" & QSFPbytes(21).ToString("X2") & QSFPbytes(20).ToString("X2") & QSFPbytes(19).ToString("X2") & " -- Vendor Specific"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Monitor values in this decoder are shown as raw MSB and LSB only, with no scaling.
        parsedstring = parsedstring & "22-22 16-16 1 Temperature MSB -- 0x" & QSFPbytes(22).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        ' Each half of the temperature word gets its own line. The two are never joined into one
        ' value.
        parsedstring = parsedstring & "23-23 17-17 1 Temperature LSB -- 0x" & QSFPbytes(23).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine

        ' The reserved monitor pair is printed high byte first.
        parsedstring = parsedstring & "24-25 18-19 2 Module Monitors(24-25) -- 0x" & QSFPbytes(25).ToString("X2") & QSFPbytes(24).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' The supply voltage is split into MSB and LSB lines, like temperature.
        parsedstring = parsedstring & "26-26 1A-1A 1 Supply Voltage MSB -- 0x" & QSFPbytes(26).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "27-27 1B-1B 1 Supply Voltage LSB -- 0x" & QSFPbytes(27).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine

        ' Bytes 28 and 29 follow the reserved pattern.
        parsedstring = parsedstring & "28-29 1C-1D 2 Module Monitors(28-29) -- 0x" & QSFPbytes(29).ToString("X2") & QSFPbytes(28).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine
        ' Four vendor bytes are printed from 33 down to 30.
        parsedstring = parsedstring & "30-33 1E-21 4 Module Monitors(30-33) -- 0x" & QSFPbytes(33).ToString("X2") & QSFPbytes(32).ToString("X2") & QSFPbytes(31).ToString("X2") & QSFPbytes(30).ToString("X2") & " -- Vendor Specific"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Rx power for channels 1 to 4 occupies bytes 34 to 41, two bytes per channel, each byte
        ' on its own line.
        parsedstring = parsedstring & "34-34 22-22 1 Rx1 Power MSB -- 0x" & QSFPbytes(34).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "35-35 23-23 1 Rx1 Power LSB -- 0x" & QSFPbytes(35).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "36-36 24-24 1 Rx2 Power MSB -- 0x" & QSFPbytes(36).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "37-37 25-25 1 Rx2 Power LSB -- 0x" & QSFPbytes(37).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "38-38 26-26 1 Rx3 Power MSB -- 0x" & QSFPbytes(38).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "39-39 27-27 1 Rx3 Power LSB -- 0x" & QSFPbytes(39).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "40-40 28-28 1 Rx4 Power MSB -- 0x" & QSFPbytes(40).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "41-41 29-29 1 Rx4 Power LSB -- 0x" & QSFPbytes(41).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        ' Tx bias for channels 1 to 4 follows at bytes 42 to 49 with the same MSB and LSB layout.
        parsedstring = parsedstring & "42-42 2A-2A 1 Tx1 Bias MSB -- 0x" & QSFPbytes(42).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "43-43 2B-2B 1 Tx1 Bias LSB -- 0x" & QSFPbytes(43).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "44-44 2C-2C 1 Tx2 Bias MSB -- 0x" & QSFPbytes(44).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "45-45 2D-2D 1 Tx2 Bias LSB -- 0x" & QSFPbytes(45).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "46-46 2E-2E 1 Tx3 Bias MSB -- 0x" & QSFPbytes(46).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "47-47 2F-2F 1 Tx3 Bias LSB -- 0x" & QSFPbytes(47).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "48-48 30-30 1 Tx4 Bias MSB -- 0x" & QSFPbytes(48).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "49-49 31-31 1 Tx4 Bias LSB -- 0x" & QSFPbytes(49).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine

        ' The label and "0x" are written first, and the loop then appends the bytes.
        parsedstring = parsedstring & "50-57 32-39 8 Channel Monitor(50-57) -- 0x"
        ' Multi-byte blocks are printed from the highest address down. For example, bytes 50-57 =
        ' 01 to 08 print 0x0807060504030201.
        For i As Integer = 57 To 50 Step -1
            ' Each byte is added as two hex digits with no separator, so the result reads as one
            ' long number.
            parsedstring = parsedstring & QSFPbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine
        ' The next reserved block is printed high to low, like bytes 50 to 57.
        parsedstring = parsedstring & "58-65 3A-41 8 Channel Monitor(58-65) -- 0x"
        For i As Integer = 65 To 58 Step -1
            parsedstring = parsedstring & QSFPbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine
        ' Sixteen vendor bytes are printed from 81 down to 66.
        parsedstring = parsedstring & "66-81 42-51 16 Channel Monitor(66-81) -- 0x"
        For i As Integer = 81 To 66 Step -1
            parsedstring = parsedstring & QSFPbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Vendor Specific"
        parsedstring = parsedstring & System.Environment.NewLine
        ' The loop covers bytes 85 down to 82, four bytes in all.
        parsedstring = parsedstring & "82-85 52-55 8 Reserved -- 0x"
        For i As Integer = 85 To 82 Step -1
            parsedstring = parsedstring & QSFPbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 86 holds the transmit-disable controls, one bit per channel.
        parsedstring = parsedstring & "86-86 56-56 1 Control(86) -- 0x" & QSFPbytes(86).ToString("X2") & " -- "
        Dim QSFPControl86() As String = {"[Tx1 Disable]", "[Tx2 Disable]", "[Tx3 Disable]", "[Tx4 Disable]"}
        ' Only bits 0 to 3 are read, which matches the four table entries.
        For i As Byte = 0 To 3
            If ((QSFPbytes(86) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPControl86(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 87 carries two bits per receive channel, so the decoding is done differently below.
        parsedstring = parsedstring & "87-87 57-57 1 Control(87) -- 0x" & QSFPbytes(87).ToString("X2") & " -- "
        ' Each entry is an unfinished bracket. The loop closes it after writing the two bit
        ' values.
        Dim QSFPControl87() As String = {"[Rx1_Rate_select MSB/LSB = ", "[Rx2_Rate_select MSB/LSB = ", "[Rx3_Rate_select MSB/LSB = ", "[Rx4_Rate_select MSB/LSB = "}
        ' Four passes of two bits each cover the whole byte.
        For i As Byte = 0 To 3
            parsedstring = parsedstring & " " & QSFPControl87(i)
            ' For channel i+1, bit 2i+1 is the MSB and bit 2i the LSB. For example, 0x0B gives Rx1
            ' 1/1, Rx2 1/0, and Rx3 and Rx4 0/0.
            If ((QSFPbytes(87) >> ((i * 2) + 1)) And 1) <> 0 Then
                ' The MSB is written first, followed by "/", and the LSB below closes the bracket.
                parsedstring = parsedstring & "1/"
            Else
                parsedstring = parsedstring & "0/"
            End If
            If ((QSFPbytes(87) >> (i * 2)) And 1) <> 0 Then
                parsedstring = parsedstring & "1]"
            Else
                parsedstring = parsedstring & "0]"
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 88 is the transmit counterpart of byte 87.
        parsedstring = parsedstring & "88-88 58-58 1 Control(88) -- 0x" & QSFPbytes(88).ToString("X2") & " -- "
        Dim QSFPControl88() As String = {"[Tx1_Rate_select MSB/LSB = ", "[Tx2_Rate_select MSB/LSB = ", "[Tx3_Rate_select MSB/LSB = ", "[Tx4_Rate_select MSB/LSB = "}
        For i As Byte = 0 To 3
            parsedstring = parsedstring & " " & QSFPControl88(i)
            ' This uses the same bit layout as byte 87. For example, 0x0B gives Tx1 1/1, Tx2 1/0,
            ' and Tx3 and Tx4 0/0.
            If ((QSFPbytes(88) >> ((i * 2) + 1)) And 1) <> 0 Then
                parsedstring = parsedstring & "1/"
            Else
                parsedstring = parsedstring & "0/"
            End If
            If ((QSFPbytes(88) >> (i * 2)) And 1) <> 0 Then
                parsedstring = parsedstring & "1]"
            Else
                parsedstring = parsedstring & "0]"
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine


        ' The application select bytes run in reverse channel order, with Rx4 first at byte 89.
        parsedstring = parsedstring & "89-89 59-59 1 Rx4_Application_Select -- 0x" & QSFPbytes(89).ToString("X2")
        ' This closes the Rx4 line. Each application select byte is shown as raw hex only.
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "90-90 5A-5A 1 Rx3_Application_Select -- 0x" & QSFPbytes(90).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "91-91 5B-5B 1 Rx2_Application_Select -- 0x" & QSFPbytes(91).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "92-92 5C-5C 1 Rx1_Application_Select -- 0x" & QSFPbytes(92).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 93 holds the power controls.
        parsedstring = parsedstring & "93-93 5D-5D 1 Control(93) -- 0x" & QSFPbytes(93).ToString("X2") & " -- "
        Dim QSFPControl93() As String = {"[Power override]", "[Power set]"}
        ' Only bits 0 and 1 of byte 93 are decoded.
        For i As Byte = 0 To 1
            If ((QSFPbytes(93) >> i) And 1) <> 0 Then
                ' For example, 0x03 prints "[Power override]" and "[Power set]".
                parsedstring = parsedstring & " " & QSFPControl93(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' The transmit application select bytes run in the same reverse order, with Tx4 first at
        ' byte 94.
        parsedstring = parsedstring & "94-94 5E-5E 1 Tx4_Application_Select -- 0x" & QSFPbytes(94).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "95-95 5F-5F 1 Tx3_Application_Select -- 0x" & QSFPbytes(95).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "96-96 60-60 1 Tx2_Application_Select -- 0x" & QSFPbytes(96).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        parsedstring = parsedstring & "97-97 61-61 1 Tx1_Application_Select -- 0x" & QSFPbytes(97).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine


        ' Only two reserved bytes are printed here, high byte first.
        parsedstring = parsedstring & "98-99 62-63 2 Reserved -- 0x"
        For i As Integer = 99 To 98 Step -1
            parsedstring = parsedstring & QSFPbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine


        ' Bytes 100 to 104 are masks that mirror the flag layout of bytes 3 to 7. Entry names
        ' carry "M-" where the flags carry "L-".
        parsedstring = parsedstring & "100-100 64-64 1 Module and Channel Masks(100) -- 0x" & QSFPbytes(100).ToString("X2") & " -- "
        Dim QSFPMasks100() As String = {"[M-Rx1 LOS]", "[M-Rx2 LOS]", "[M-Rx3 LOS]", "[M-Rx4 LOS]", "[M-Tx1 LOS]", "[M-Tx2 LOS]", "[M-Tx3 LOS]", "[M-Tx4 LOS]"}
        ' The bit loop is the same as for byte 3.
        For i As Byte = 0 To 7
            If ((QSFPbytes(100) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPMasks100(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 101 masks the four transmit faults, mirroring byte 4.
        parsedstring = parsedstring & "101-101 65-65 1 Module and Channel Masks(101) -- 0x" & QSFPbytes(101).ToString("X2") & " -- "
        Dim QSFPMasks101() As String = {"[M-Tx1 Fault]", "[M-Tx2 Fault]", "[M-Tx3 Fault]", "[M-Tx4 Fault]"}
        ' Bits 4 to 7 are not examined, as with byte 4.
        For i As Byte = 0 To 3
            If ((QSFPbytes(101) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPMasks101(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 102 is printed raw with a fixed Reserved label.
        parsedstring = parsedstring & "102-102 66-66 1 Module and Channel Masks(102) -- 0x" & QSFPbytes(102).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 103 mirrors the flag layout of byte 6.
        parsedstring = parsedstring & "103-103 67-67 1 Module and Channel Masks(103) -- 0x" & QSFPbytes(103).ToString("X2") & " -- "
        Dim QSFPMasks103() As String = {"[M-Initialization complete flag]", "[Reserved]", "[Reserved]", "[Reserved]", "[M-Temp Low Warning]", "[M- Temp High Warning]", "[M-Temp Low Alarm]", "[M-Temp High Alarm]"}
        For i As Byte = 0 To 7
            ' This uses the same reserved-bit rule as byte 6: bit 0 and bits 4 to 7 only.
            If (i = 0 Or i > 3) And ((QSFPbytes(103) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPMasks103(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 104 mirrors byte 7, so only the voltage mask bits can print.
        parsedstring = parsedstring & "104-104 68-68 1 Module and Channel Masks(104) -- 0x" & QSFPbytes(104).ToString("X2") & " -- "
        Dim QSFPMasks104() As String = {"[Reserved]", "[Reserved]", "[Reserved]", "[Reserved]", "[M-Vcc Low Warning]", "[M-Vcc High Warning]", "[M-Vcc Low alarm]", "[M-Vcc High alarm]"}
        For i As Byte = 0 To 7
            ' Bits 0 to 3 are skipped, as they are for byte 7.
            If i > 3 And ((QSFPbytes(104) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPMasks104(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' The two vendor mask bytes are printed high byte first.
        parsedstring = parsedstring & "105-106 69-6A 2 Module and Channel Masks(105-106) -- 0x" & QSFPbytes(106).ToString("X2") & QSFPbytes(105).ToString("X2") & " -- Vendor Specific"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Twelve bytes are printed from 118 down to 107. Bytes 119 to 127 get no report line.
        parsedstring = parsedstring & "107-118 6B-76 12 Reserved -- 0x"
        For i As Integer = 118 To 107 Step -1
            parsedstring = parsedstring & QSFPbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine


        ' Upper page 00h starts here at offset 128. Its identifier is decoded again independently
        ' of byte 0.
        parsedstring = parsedstring & "128-128 80-80 1 Identifier -- 0x" & QSFPbytes(128).ToString("X2") & " -- "
        ' Upper page 00h repeats the identifier at 128, and it is decoded with the same table as
        ' byte 0. A mismatch with byte 0 shows up as two different texts.
        Select Case QSFPbytes(128)
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "GBIC"
            Case Is = 2
                parsedstring = parsedstring & "Module/connector soldered to motherboard"
            Case Is = 3
                parsedstring = parsedstring & "SFP"
            Case Is = 4
                parsedstring = parsedstring & "300 pin XBI"
            Case Is = 5
                parsedstring = parsedstring & "XENPAK"
            Case Is = 6
                parsedstring = parsedstring & "XFP"
            Case Is = 7
                parsedstring = parsedstring & "XFF"
            Case Is = 8
                parsedstring = parsedstring & "XFP-E"
            Case Is = 9
                parsedstring = parsedstring & "XPAK"
            Case Is = 10
                parsedstring = parsedstring & "X2"
            Case Is = 11
                parsedstring = parsedstring & "DWDM-SFP"
            Case Is = 12
                parsedstring = parsedstring & "QSFP"
            Case Is = 13
                parsedstring = parsedstring & "QSFP+"
            Case 14 To 127
                parsedstring = parsedstring & "Reserved"
            Case Is >= 128 And QSFPbytes(128) <= 255
                parsedstring = parsedstring & "Vendor Specific"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine
        ' Only some bits of byte 129 are decoded. Bits 2 to 4 each print one of two texts, and the
        ' power class comes from the top two bits.
        parsedstring = parsedstring & "129-129 81-81 1 Ext. Identifier -- 0x" & QSFPbytes(129).ToString("X2") & " -- "

        ' Bits 2, 3 and 4 are decoded, and bits 0, 1 and 5 are not.
        If ((QSFPbytes(129) >> 2) And 1) = 1 Then
            ' A set bit 2 prints the receive CDR text. The transmit CDR is bit 3, below.
            parsedstring = parsedstring & " [CDR present in RX]"
        Else
            parsedstring = parsedstring & " [No CDR in RX]"
        End If

        If ((QSFPbytes(129) >> 3) And 1) = 1 Then
            parsedstring = parsedstring & " [CDR present in TX]"
        Else
            parsedstring = parsedstring & " [No CDR in TX]"
        End If

        If ((QSFPbytes(129) >> 4) And 1) = 1 Then
            parsedstring = parsedstring & " [CLEI code present in Page 02h]"
        Else
            parsedstring = parsedstring & " [No CLEI code present in Page 02h]"
        End If
        ' Bits 7-6 give the power class. For example, 0x40 is class 2 and 0xC0 is class 4. All
        ' four values have a text.
        If ((QSFPbytes(129) >> 6) And 3) = 0 Then
            ' This case is both top bits clear, which is any value below 0x40.
            parsedstring = parsedstring & " [Power Class 1 Module (1.5W max. Power consumption)]"
        ElseIf ((QSFPbytes(129) >> 6) And 3) = 1 Then
            parsedstring = parsedstring & " [Power Class 2 Module (2.0W max. Power consumption)]"
        ElseIf ((QSFPbytes(129) >> 6) And 3) = 2 Then
            parsedstring = parsedstring & " [Power Class 3 Module (2.5W max. Power consumption)]"
        ElseIf ((QSFPbytes(129) >> 6) And 3) = 3 Then
            parsedstring = parsedstring & " [Power Class 4 Module (3.5W max. Power consumption)]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' This connector table is shorter than the SFP one: 13 is already Reserved, and there is
        ' no MPO 2x16 or MXC entry.
        parsedstring = parsedstring & "130-130 82-82 1 Connector -- 0x" & QSFPbytes(130).ToString("X2") & " -- "

        ' The arms are checked in ascending order and each value meets exactly one.
        Select Case QSFPbytes(130)
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "SC"
            Case Is = 2
                parsedstring = parsedstring & "FC Style 1 copper connector"
            Case Is = 3
                parsedstring = parsedstring & "FC Style 2 copper connector"
            Case Is = 4
                parsedstring = parsedstring & "BNC/TNC"
            Case Is = 5
                parsedstring = parsedstring & "FC coax headers"
            Case Is = 6
                parsedstring = parsedstring & "Fiberjack"
            Case Is = 7
                parsedstring = parsedstring & "LC"
            Case Is = 8
                parsedstring = parsedstring & "MT-RJ"
            Case Is = 9
                parsedstring = parsedstring & "MU"
            Case Is = 10
                parsedstring = parsedstring & "SG"
            Case Is = 11
                parsedstring = parsedstring & "Optical Pigtail"
            Case Is = 12
                parsedstring = parsedstring & "MPO"
            ' Values 13 to 31 share the Reserved text.
            Case 13 To 31
                parsedstring = parsedstring & "Reserved"
            Case Is = 32
                parsedstring = parsedstring & "HSSDC II"
            Case Is = 33
                parsedstring = parsedstring & "Copper pigtail"
            Case Is = 34
                parsedstring = parsedstring & "RJ45"
            Case Is = 35
                parsedstring = parsedstring & "No separable connector"
            Case 36 To 127
                parsedstring = parsedstring & "Reserved"
            ' This reduces to Is >= 128 for the vendor range.
            Case Is >= 128 And QSFPbytes(130) <= 255
                parsedstring = parsedstring & "Vendor specific"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 131 is a bitmap of Ethernet compliance codes.
        parsedstring = parsedstring & "131-131 83-83 1 10/40G Ethernet Compliance Code -- 0x" & QSFPbytes(131).ToString("X2") & " -- "
        ' The table has seven entries, for bits 0 to 6.
        Dim QSFP10G40GCompliance131() As String = {"[40G Active Cable (XLPPI)]", "[40GBASE-LR4]", "[40GBASE-SR4]", "[40GBASE-CR4]", "[10GBASE-SR]", "[10GBASE-LR]", "[10GBASE-LRM]"}
        ' Bits 0 to 6 only; bit 7 has no entry.
        For i As Byte = 0 To 6
            If ((QSFPbytes(131) >> i) And 1) <> 0 Then
                ' For example, 0x04 prints only "[40GBASE-SR4]".
                parsedstring = parsedstring & " " & QSFP10G40GCompliance131(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 132 uses only its low four bits.
        parsedstring = parsedstring & "132-132 84-84 1 SONET Compliance codes -- 0x" & QSFPbytes(132).ToString("X2") & " -- "
        Dim QSFPSonetCompliance132() As String = {"[OC 48 short reach]", "[OC 48, intermediate reach]", "[OC 48, long reach]", "[40G OTN (OTU3B/OTU3C)]"}
        ' Bits 4 to 7 are not examined.
        For i As Byte = 0 To 3
            If ((QSFPbytes(132) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPSonetCompliance132(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 133 has a six-entry table, but only its last two entries can appear.
        parsedstring = parsedstring & "133-133 85-85 1 SAS/SATA compliance codes -- 0x" & QSFPbytes(133).ToString("X2") & " -- "
        Dim QSFPSasSataCompliance133() As String = {"[Reserved]", "[Reserved]", "[Reserved]", "[Reserved)]", "[SAS 3.0G]", "[SAS 6.0G]"}
        For i As Byte = 0 To 5
            ' Only bits 4 and 5 are printed. The reserved entries 0 to 3 are skipped.
            If i > 3 And ((QSFPbytes(133) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPSasSataCompliance133(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 134 lists the Gigabit Ethernet codes in bits 0 to 3.
        parsedstring = parsedstring & "134-134 86-86 1 Gigabit Ethernet Compliant codes -- 0x" & QSFPbytes(134).ToString("X2") & " -- "
        Dim QSFPGigECompliance134() As String = {"[1000BASE-SX]", "[1000BASE-LX]", "[1000BASE-CX]", "[1000BASE-T]"}
        ' The upper four bits are not examined.
        For i As Byte = 0 To 3
            If ((QSFPbytes(134) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPGigECompliance134(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine


        ' Two bytes share one line. The hex shows byte 136 first, then the names from 135 and 136
        ' follow in that order.
        parsedstring = parsedstring & "135-136 87-88 2 Fibre Channel link length/Transmitter Technology -- 0x" & QSFPbytes(136).ToString("X2") & QSFPbytes(135).ToString("X2") & " -- "
        ' The entries follow bit order, with the reserved bit 2 in its place.
        Dim QSFPFiberChanLenLSB135() As String = {"[Electrical inter-enclosure (EL)]", "[Longwave laser (LC)]", "[Reserved]", "[Medium (M)]", "[Long distance (L)]", "[Intermediate distance (I)]", "[Short distance (S)]", "[Very long distance (V)]"}
        For i As Byte = 0 To 7
            ' Bit 2 is reserved in byte 135 and is skipped.
            If i <> 2 And ((QSFPbytes(135) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPFiberChanLenLSB135(i)
            End If
        Next

        ' Byte 136 is appended to the same line as byte 135, using bits 4 to 7 only.
        Dim QSFPFiberChanLenMSB136() As String = {"[Reserved]", "[Reserved]", "[Reserved]", "[Reserved]", "[Longwave Laser (LL)]", "[Shortwave laser w OFC (SL)]", "[Shortwave laser w/o OFC (SN)]", "[Electrical intra-enclosure]"}
        ' Bit 4 and up of byte 136 are decoded, so the lower four entries are placeholders.
        For i As Byte = 0 To 7
            If i > 3 And ((QSFPbytes(136) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPFiberChanLenMSB136(i)
            End If
        Next
        ' This single line break ends the combined 135 and 136 line.
        parsedstring = parsedstring & System.Environment.NewLine


        ' Byte 137 is a full eight-bit media table, and every bit can print.
        parsedstring = parsedstring & "137-137 89-89 1 Fibre Channel transmission media -- 0x" & QSFPbytes(137).ToString("X2") & " -- "
        Dim QSFPFiberChanTran137() As String = {"[Single Mode (SM)]", "[Multi-mode 50um (OM3)]", "[Multi-mode 50m (M5)]", "[Multi-mode 62.5m (M6)]", "[Video Coax (TV)]", "[Miniature Coax (MI)]", "[Shielded Twisted Pair (TP)]", "[Twin Axial Pair (TW)]"}
        For i As Byte = 0 To 7
            ' For example, 0x01 prints "[Single Mode (SM)]".
            If ((QSFPbytes(137) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPFiberChanTran137(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine


        ' Byte 138 lists Fibre Channel speeds, which do not rise with bit order.
        parsedstring = parsedstring & "138-138 8A-8A 1 Fibre Channel Speed -- 0x" & QSFPbytes(138).ToString("X2") & " -- "
        Dim QSFPFiberChanSpeed138() As String = {"[100 Mbytes/Sec]", "[Reserved]", "[200 Mbytes/Sec]", "[Reserved]", "[400 Mbytes/Sec]", "[1600 Mbytes/Sec]", "[800 Mbytes/Sec]", "[1200 Mbytes/Sec]"}
        For i As Byte = 0 To 7
            ' Bits 1 and 3 are reserved and skipped.
            If i <> 1 And i <> 3 And ((QSFPbytes(138) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPFiberChanSpeed138(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' This code table differs from ParseSFP's: here 4 is SONET Scrambled and 6 is Manchester,
        ' so the two parsers cannot share one table.
        parsedstring = parsedstring & "139-139 8B-8B 1 Encoding -- 0x" & QSFPbytes(139).ToString("X2") & " -- "
        ' Values 0 to 6 are named.
        Select Case QSFPbytes(139)
            Case Is = 0
                parsedstring = parsedstring & "Unspecified"
            Case Is = 1
                parsedstring = parsedstring & "8B10B"
            Case Is = 2
                parsedstring = parsedstring & "4B5B"
            Case Is = 3
                parsedstring = parsedstring & "NRZ"
            Case Is = 4
                parsedstring = parsedstring & "SONET Scrambled"
            Case Is = 5
                parsedstring = parsedstring & "64B66B"
            Case Is = 6
                parsedstring = parsedstring & "Manchester"
            ' This reduces to Is >= 7, so 7 to 255 print Reserved.
            Case Is >= 7 And QSFPbytes(139) <= 255
                parsedstring = parsedstring & "Reserved"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine

        ' The value is in 100 Mb/s units. For example, 0x67 gives 10300.
        parsedstring = parsedstring & "140-140 8C-8C 1 BR, nominal -- 0x" & QSFPbytes(140).ToString("X2") & " -- " & (QSFPbytes(140) * 100) & " Megabits per second"
        ' This closes the nominal bit-rate line, whose value is already multiplied out.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Only bit 0 of byte 141 is decoded.
        parsedstring = parsedstring & "141-141 8D-8D 1 Extended RateSelect Compliance -- 0x" & QSFPbytes(141).ToString("X2") & " -- "
        If (QSFPbytes(141) And 1) <> 0 Then
            parsedstring = parsedstring & " [QSFP+ Rate Select Version 1 = HIGH]"
        Else
            parsedstring = parsedstring & " [QSFP+ Rate Select Version 1 = LOW]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine


        ' The single-mode length is printed as the plain byte value in kilometres, with no
        ' scaling.
        parsedstring = parsedstring & "142-142 8E-8E 1 Length (Standard SM Fiber) -- 0x" & QSFPbytes(142).ToString("X2") & " -- " & QSFPbytes(142).ToString & " kilometers"
        parsedstring = parsedstring & System.Environment.NewLine
        ' OM3 length is in 2 m units. For example, 0x32 = 50 gives 100 meters.
        parsedstring = parsedstring & "143-143 8F-8F 1 Length (OM3) -- 0x" & QSFPbytes(143).ToString("X2") & " -- " & (QSFPbytes(143) * 2) & " meters"
        ' This closes the OM3 line, whose value is the byte doubled.
        parsedstring = parsedstring & System.Environment.NewLine
        ' OM2 and OM1 lengths are whole meters.
        parsedstring = parsedstring & "144-144 90-90 1 Length (OM2) -- 0x" & QSFPbytes(144).ToString("X2") & " -- " & QSFPbytes(144).ToString & " meters"
        ' This closes the OM2 line.
        parsedstring = parsedstring & System.Environment.NewLine
        ' OM1 uses the same whole-meter reading as OM2.
        parsedstring = parsedstring & "145-145 91-91 1 Length (OM1) -- 0x" & QSFPbytes(145).ToString("X2") & " -- " & QSFPbytes(145).ToString & " meters"
        parsedstring = parsedstring & System.Environment.NewLine

        ' The copper length is printed in meters first. The special case for 255 is appended after
        ' it.
        parsedstring = parsedstring & "146-146 92-92 1 Length (Copper) -- 0x" & QSFPbytes(146).ToString("X2") & " -- " & QSFPbytes(146).ToString & " meters"
        ' A value of 255 means the length exceeds 254 m, not exactly 255 m.
        If QSFPbytes(146) = 255 Then
            parsedstring = parsedstring & " [Supports more than 254 meters]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 147 combines four two-way bits with a four-bit technology code in the upper nibble.
        parsedstring = parsedstring & "147-147 93-93 1 Device tech -- 0x" & QSFPbytes(147).ToString("X2") & " -- "

        ' Bit 0 is tested directly with And 1.
        If (QSFPbytes(147) And 1) = 1 Then
            parsedstring = parsedstring & " [Transmitter tunable]"
        Else
            parsedstring = parsedstring & " [Transmitter not tunable]"
        End If
        ' Bit 1 chooses between the APD and PIN detector texts.
        If ((QSFPbytes(147) >> 1) And 1) = 1 Then
            parsedstring = parsedstring & " [APD detector]"
        Else
            parsedstring = parsedstring & " [Pin detector]"
        End If

        ' Bit 2 chooses between cooled and uncooled.
        If ((QSFPbytes(147) >> 2) And 1) = 1 Then
            parsedstring = parsedstring & " [Cooled transmitter]"
        Else
            parsedstring = parsedstring & " [Uncooled transmitter device]"
        End If

        ' Bit 3 chooses whether wavelength control is reported.
        If ((QSFPbytes(147) >> 3) And 1) = 1 Then
            parsedstring = parsedstring & " [Active wavelength control]"
        Else
            parsedstring = parsedstring & " [No wavelength control]"
        End If

        ' A space is added here because the Select arms below add their bracket with no leading
        ' space.
        parsedstring = parsedstring & " "
        ' The upper nibble selects the transmitter technology. All 16 values have a text, so this
        ' part is never empty.
        Select Case QSFPbytes(147) >> 4
            Case Is = 0
                parsedstring = parsedstring & "[850 nm VCSEL]"
            Case Is = 1
                parsedstring = parsedstring & "[1310 nm VCSEL]"
            Case Is = 2
                parsedstring = parsedstring & "[1550 nm VCSEL]"
            Case Is = 3
                parsedstring = parsedstring & "[1310 nm FP]"
            Case Is = 4
                parsedstring = parsedstring & "[1310 nm DFB]"
            Case Is = 5
                parsedstring = parsedstring & "[1550 nm DFB]"
            Case Is = 6
                parsedstring = parsedstring & "[1310 nm EML]"
            Case Is = 7
                parsedstring = parsedstring & "[1550 nm EML]"
            Case Is = 8
                parsedstring = parsedstring & "[Others]"
            Case Is = 9
                parsedstring = parsedstring & "[1490 nm DFB]"
            Case Is = 10
                parsedstring = parsedstring & "[Copper cable unequalized]"
            Case Is = 11
                parsedstring = parsedstring & "[Copper cable passive equalized]"
            Case Is = 12
                parsedstring = parsedstring & "[Copper cable, near and far end limiting active equalizers]"
            Case Is = 13
                parsedstring = parsedstring & "[Copper cable, far end limiting active equalizers]"
            Case Is = 14
                parsedstring = parsedstring & "[Copper cable, near end limiting active equalizers]"
            Case Is = 15
                parsedstring = parsedstring & "[Copper cable, linear active equalizers]"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine

        ' The vendor name is read as 16 ASCII characters at offset 148 and printed untrimmed.
        parsedstring = parsedstring & "148-163 94-A3 16 Vendor name -- " & System.Text.Encoding.ASCII.GetString(QSFPbytes, 148, 16) & System.Environment.NewLine
        ' Only the three lowest bits of byte 164 are decoded.
        parsedstring = parsedstring & "164-164 A4-A4 1 Extended Module -- 0x" & QSFPbytes(164).ToString("X2") & " -- "

        ' Only bits 0 to 2 of byte 164 are decoded.
        Dim QSFPExtmodule164() As String = {"[SDR]", "[DDR]", "[QDR]"}
        ' The loop stops at bit 2, which matches the three table entries.
        For i As Byte = 0 To 2
            If ((QSFPbytes(164) >> i) And 1) <> 0 Then
                parsedstring = parsedstring & " " & QSFPExtmodule164(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' The OUI is printed highest byte first, like the SFP decoder. For example, bytes 165 to
        ' 167 = 01 02 03 print 0x030201.
        parsedstring = parsedstring & "165-167 A5-A7 3 Vendor OUI -- 0x" & QSFPbytes(167).ToString("X2") & QSFPbytes(166).ToString("X2") & QSFPbytes(165).ToString("X2") & System.Environment.NewLine
        ' The part number is read at 168, the same offset Button_Send uses for the mail heading.
        parsedstring = parsedstring & "168-183 A8-B7 16 Vendor PN -- " & System.Text.Encoding.ASCII.GetString(QSFPbytes, 168, 16) & System.Environment.NewLine
        ' The revision is only two characters here, where the SFP field has four.
        parsedstring = parsedstring & "184-185 B8-B9 2 Vendor Rev -- " & System.Text.Encoding.ASCII.GetString(QSFPbytes, 184, 2) & System.Environment.NewLine
        ' The wavelength word is printed high byte first and is not converted to nanometres.
        parsedstring = parsedstring & "186-187 BA-BB 2 Wavelength -- 0x" & QSFPbytes(187).ToString("X2") & QSFPbytes(186).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        ' The tolerance word is also printed raw, high byte first.
        parsedstring = parsedstring & "188-189 BC-BD 2 Wavelength tolerance -- 0x" & QSFPbytes(189).ToString("X2") & QSFPbytes(188).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        ' Zero means the default of 70C. Any other value is printed in whole degrees.
        If QSFPbytes(190) = 0 Then
            parsedstring = parsedstring & "190-190 BE-BE 1 Max case temp. -- 0x" & QSFPbytes(190).ToString("X2") & " -- 70C"
        Else
            ' For example, 0x55 = 85 prints "85C".
            parsedstring = parsedstring & "190-190 BE-BE 1 Max case temp. -- 0x" & QSFPbytes(190).ToString("X2") & " -- " & QSFPbytes(190).ToString & "C"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' The checksum byte is shown as read, with no recalculation.
        parsedstring = parsedstring & "191-191 BF-BF 1 CC_BASE -- 0x" & QSFPbytes(191).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 192 gets a fixed Reserved label.
        parsedstring = parsedstring & "192-192 C0-C0 1 Options(192) -- 0x" & QSFPbytes(192).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Only bit 0 of byte 193 is decoded.
        parsedstring = parsedstring & "193-193 C1-C1 1 Options(193) -- 0x" & QSFPbytes(193).ToString("X2") & " -- "
        If (QSFPbytes(193) And 1) = 1 Then
            parsedstring = parsedstring & " [RX output amplitude programming implemented]"
        Else
            parsedstring = parsedstring & " [RX output amplitude programming not implemented]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' Bits 0 to 3 of byte 194 each print one of two texts, so four brackets always appear.
        parsedstring = parsedstring & "194-194 C2-C2 1 Options(194) -- 0x" & QSFPbytes(194).ToString("X2") & " -- "
        If (QSFPbytes(194) And 1) = 1 Then
            parsedstring = parsedstring & " [Tx Squelch implemented]"
        Else
            parsedstring = parsedstring & " [Tx Squelch not implemented]"
        End If

        ' Bit 1 chooses between the squelch disable texts.
        If ((QSFPbytes(194) >> 1) And 1) = 1 Then
            parsedstring = parsedstring & " [Tx Squelch Disable implemented]"
        Else
            parsedstring = parsedstring & " [Tx Squelch Disable not implemented]"
        End If

        ' Bit 2 chooses between the output disable texts.
        If ((QSFPbytes(194) >> 2) And 1) = 1 Then
            parsedstring = parsedstring & " [Rx Output Disable capable implemented]"
        Else
            parsedstring = parsedstring & " [Rx Output Disable capable not implemented]"
        End If

        ' Bit 3 is the last bit of byte 194 that is decoded.
        If ((QSFPbytes(194) >> 3) And 1) = 1 Then
            parsedstring = parsedstring & " [Rx Squelch Disable implemented]"
        Else
            parsedstring = parsedstring & " [Rx Squelch Disable not implemented]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "195-195 C3-C3 1 Options(195) -- 0x" & QSFPbytes(195).ToString("X2") & " -- "
        ' Bit 0 of byte 195 is not decoded.
        If ((QSFPbytes(195) >> 1) And 1) = 1 Then
            parsedstring = parsedstring & " [Tx Loss of Signal implemented]"
        Else
            parsedstring = parsedstring & " [Tx Loss of Signal not implemented]"
        End If

        ' Here a clear bit still prints a capability: squelch reduces OMA instead of average
        ' power.
        If ((QSFPbytes(195) >> 2) And 1) = 1 Then
            parsedstring = parsedstring & " [Tx Squelch implemented to reduce Pave]"
        Else
            parsedstring = parsedstring & " [Tx Squelch implemented to reduce OMA]"
        End If

        ' Bit 3 reports whether the transmit fault signal is present.
        If ((QSFPbytes(195) >> 3) And 1) = 1 Then
            parsedstring = parsedstring & " [Tx_FAULT signal implemented]"
        Else
            parsedstring = parsedstring & " [Tx_FAULT signal not implemented]"
        End If

        ' Bit 4 reports the transmit disable capability.
        If ((QSFPbytes(195) >> 4) And 1) = 1 Then
            parsedstring = parsedstring & " [Tx_DISABLE is implemented and disables the serial output.]"
        Else
            parsedstring = parsedstring & " [Tx_DISABLE is not implemented]"
        End If

        ' Bit 5 reports whether rate selection needs active control.
        If ((QSFPbytes(195) >> 5) And 1) = 1 Then
            parsedstring = parsedstring & " [active control of the select bits in the upper memory table is required to change rates]"
        Else
            parsedstring = parsedstring & " [no control of the rate select bits in the upper memory table is required]"
        End If

        ' Bits 6 and 7 report whether pages 01 and 02 exist.
        If ((QSFPbytes(195) >> 6) And 1) = 1 Then
            parsedstring = parsedstring & " [Memory page 01 provided:, is implemented]"
        Else
            parsedstring = parsedstring & " [Memory page 01 provided:, is not implemented]"
        End If

        If ((QSFPbytes(195) >> 7) And 1) = 1 Then
            parsedstring = parsedstring & " [Memory page 02 provided:, is implemented]"
        Else
            parsedstring = parsedstring & " [Memory page 02 provided:, is not implemented]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine
        ' The serial number at 196 matches the offset Button_Send uses for the mail heading.
        parsedstring = parsedstring & "196-211 C4-D3 16 Vendor SN -- " & System.Text.Encoding.ASCII.GetString(QSFPbytes, 196, 16) & System.Environment.NewLine
        ' The QSFP date code is printed as one eight-character string, not split into parts as in
        ' ParseSFP.
        parsedstring = parsedstring & "212-219 D4-DB 8 Date Code -- " & System.Text.Encoding.ASCII.GetString(QSFPbytes, 212, 8) & System.Environment.NewLine
        parsedstring = parsedstring & "220-220 DC-DC 1 Diagnostic Monitoring Type -- 0x" & QSFPbytes(220).ToString("X2") & " -- "
        ' Only bit 3 of byte 220 is decoded. It chooses between average power and OMA.
        If ((QSFPbytes(220) >> 3) And 1) = 1 Then
            parsedstring = parsedstring & " [Received power measurements type: Average Power]"
        Else
            parsedstring = parsedstring & " [Received power measurements type: OMA]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "221-221 DD-DD 1 Enhanced Options -- 0x" & QSFPbytes(221).ToString("X2") & " -- "
        ' Bits 2 and 3 of byte 221 are decoded, and each prints one of two texts.
        If ((QSFPbytes(221) >> 2) And 1) = 1 Then
            parsedstring = parsedstring & " [module supports rate selection using application select table mechanism]"
        Else
            parsedstring = parsedstring & " [the module does not support application select and page 01 does not exist]"
        End If
        If ((QSFPbytes(221) >> 3) And 1) = 1 Then
            parsedstring = parsedstring & " [rate selection is implemented using extended rate selection]"
        Else
            parsedstring = parsedstring & " [module does not support rate selection]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 222 is printed raw with a fixed Reserved label.
        parsedstring = parsedstring & "222-222 DE-DE 1 Reserved -- 0x" & QSFPbytes(222).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine
        ' The extended checksum is shown raw and is not recalculated.
        parsedstring = parsedstring & "223-223 DF-DF 1 CC_EXT -- 0x" & QSFPbytes(223).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine

        ' The report covers offsets 0 to 118 and 128 to 223, and is returned to Button_Send for
        ' the mail body.
        Return parsedstring
    End Function

    ''' <summary>
    ''' Expects all 256 bytes of lower page 0 and upper page 00h. The two extra bytes come from page
    ''' 01h offsets 0x8A and 0x8B, and they only choose which media interface table is used.
    ''' </summary>
    Public Function ParseQSFPDD(ByVal QSFPDDbytes() As Byte, ByVal A1_0x8A As Byte, ByVal A1_0x8B As Byte) As String

        ' The tables object is used only inside the application descriptor loop, where a code byte
        ' is passed to it for a text.
        Dim tables As New SFF8024CodeTables()
        Dim parsedstring As String
        ' The QSFP-DD report uses the same label format as the other parsers but names its fields
        ' differently.
        parsedstring = "00-00 00-00 1 SFF8024Identifier -- 0x" & QSFPDDbytes(0).ToString("X2") & " -- "
        ' This identifier list is the longest of the three parsers, running to 38.
        Select Case QSFPDDbytes(0)
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "GBIC"
            Case Is = 2
                parsedstring = parsedstring & "Module/connector soldered to motherboard (using SFF-8472)"
            Case Is = 3
                parsedstring = parsedstring & "SFP/SFP+/SFP28 and later with SFF-8472 management interface"
            Case Is = 4
                parsedstring = parsedstring & "300 pin XBI"
            Case Is = 5
                parsedstring = parsedstring & "XENPAK"
            Case Is = 6
                parsedstring = parsedstring & "XFP"
            Case Is = 7
                parsedstring = parsedstring & "XFF"
            Case Is = 8
                parsedstring = parsedstring & "XFP-E"
            Case Is = 9
                parsedstring = parsedstring & "XPAK"
            Case Is = 10
                parsedstring = parsedstring & "X2"
            Case Is = 11
                parsedstring = parsedstring & "DWDM-SFP/SFP+ (not using SFF-8472)"
            Case Is = 12
                parsedstring = parsedstring & "QSFP (INF-8438)"
            Case Is = 13
                parsedstring = parsedstring & "QSFP+ or later with SFF-8636 or SFF-8436 management interface (SFF-8436, SFF-8635, SFF-8665, SFF-8685 et al.) 1"
            Case Is = 14
                parsedstring = parsedstring & "CXP or later"
            Case Is = 15
                parsedstring = parsedstring & "Shielded Mini Multilane HD 4X"
            Case Is = 16
                parsedstring = parsedstring & "Shielded Mini Multilane HD 8X"
            Case Is = 17
                parsedstring = parsedstring & "QSFP28 or later with SFF-8636 management interface (SFF-8665 et al.) 2"
            Case Is = 18
                parsedstring = parsedstring & "CXP2 (aka CXP28) or later"
            Case Is = 19
                parsedstring = parsedstring & "CDFP (Style 1/Style2) INF-TA-1003"
            Case Is = 20
                parsedstring = parsedstring & "Shielded Mini Multilane HD 4X Fanout Cable"
            Case Is = 21
                parsedstring = parsedstring & "Shielded Mini Multilane HD 8X Fanout Cable"
            Case Is = 22
                parsedstring = parsedstring & "CDFP (Style 3) INF-TA-1003"
            Case Is = 23
                parsedstring = parsedstring & "microQSFP"
            Case Is = 24
                parsedstring = parsedstring & "QSFP-DD Double Density 8X Pluggable Transceiver"
            Case Is = 25
                parsedstring = parsedstring & "OSFP 8X Pluggable Transceiver"
            Case Is = 26
                parsedstring = parsedstring & "SFP-DD Double Density 2X Pluggable Transceiver with SFP-DD Management Interface Specification"
            Case Is = 27
                parsedstring = parsedstring & "DSFP Dual Small Form Factor Pluggable Transceiver"
            Case Is = 28
                parsedstring = parsedstring & "x4 MiniLink/OcuLink"
            Case Is = 29
                parsedstring = parsedstring & "x8 MiniLink"
            Case Is = 30
                parsedstring = parsedstring & "QSFP+ or later with Common Management Interface Specification (CMIS)"
            Case Is = 31
                parsedstring = parsedstring & "SFP-DD Double Density 2X Pluggable Transceiver with Common Management Interface Specification (CMIS)"
            Case Is = 32
                parsedstring = parsedstring & "SFP+ and later with Common Management Interface Specification (CMIS)"
            Case Is = 33
                parsedstring = parsedstring & "OSFP-XD with Common Management interface Specification (CMIS)"
            Case Is = 34
                parsedstring = parsedstring & "OIF-ELSFP with Common Management interface Specification (CMIS)"
            Case Is = 35
                parsedstring = parsedstring & "CDFP (x4 PCIe) SFF-TA-1032 with Common Management interface Specification (CMIS)"
            Case Is = 36
                parsedstring = parsedstring & "CDFP (x8 PCIe) SFF-TA-1032 with Common Management interface Specification (CMIS)"
            Case Is = 37
                parsedstring = parsedstring & "CDFP (x16 PCIe) SFF-TA-1032 with Common Management interface Specification (CMIS)"
            Case Is = 38
                parsedstring = parsedstring & "XPO"
            ' Values 39 to 127 share the Reserved text.
            Case 39 To 127
                parsedstring = parsedstring & "Reserved"
            ' This reduces to Is >= 128 for the vendor range.
            Case Is >= 128 And QSFPDDbytes(0) <= 255
                parsedstring = parsedstring & "Vendor Specific"
        End Select
        ' This closes the identifier line before the revision field.
        parsedstring = parsedstring & System.Environment.NewLine

        ' The upper nibble is the major revision and the lower nibble the minor. For example, 0x52
        ' prints 5.2.
        parsedstring = parsedstring & "01-01 01-01 1 CmisRevision -- 0x" & QSFPDDbytes(1).ToString("X2") & " -- " & ((QSFPDDbytes(1) >> 4).ToString) & "." & (QSFPDDbytes(1) And &HF).ToString
        ' This closes the revision line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 2 mixes single bits with a two-bit speed field.
        parsedstring = parsedstring & "02-02 02-02 1 Management Characteristics(2) -- 0x" & QSFPDDbytes(2).ToString("X2") & " -- "
        ' A set bit 7 means flat memory, and a clear bit means paged memory.
        If ((QSFPDDbytes(2) >> 7) And 1) = 1 Then
            parsedstring = parsedstring & " [MemoryModel: Flat memory (Page 00h supported only)]"
        Else
            parsedstring = parsedstring & " [MemoryModel: Paged memory (Pages 00h-02h, 10h-11h supported)]"
        End If
        ' Bit 6 reports whether reconfiguration must go step by step.
        If ((QSFPDDbytes(2) >> 6) And 1) = 1 Then
            parsedstring = parsedstring & " [SteppedConfigOnly: Module supports only step-by-step reconfiguration]"
        Else
            parsedstring = parsedstring & " [SteppedConfigOnly: Module supports intervention-free reconfiguration]"
        End If
        ' Bits 3-2 give the management interface speed. Values 2 and 3 are reported as Reserved.
        Select Case (QSFPDDbytes(2) >> 2) And &H3
            Case Is = 0
                parsedstring = parsedstring & " [MciMaxSpeed: Module supports up to 400 kHz]"
            Case Is = 1
                parsedstring = parsedstring & " [MciMaxSpeed: Module supports up to 1 MHz]"
            ' Case Else takes both 2 and 3.
            Case Else
                parsedstring = parsedstring & " [MciMaxSpeed: Reserved]"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 3 packs a three-bit state field above a one-bit interrupt status.
        parsedstring = parsedstring & "03-03 03-03 1 Global Status Information(3) -- 0x" & QSFPDDbytes(3).ToString("X2") & " -- "
        ' Bits 3-1 hold the module state. For example, 0x07 gives state 3, ModuleReady, with bit 0
        ' set meaning the interrupt is not asserted.
        Select Case (QSFPDDbytes(3) >> 1) And &H7
            Case Is = 0
                parsedstring = parsedstring & " [ModuleState: Reserved]"
            Case Is = 1
                parsedstring = parsedstring & " [ModuleState: ModuleLowPwr]"
            Case Is = 2
                parsedstring = parsedstring & " [ModuleState: ModulePwrUp]"
            Case Is = 3
                parsedstring = parsedstring & " [ModuleState: ModuleReady]"
            Case Is = 4
                parsedstring = parsedstring & " [ModuleState: ModulePwrDn]"
            Case Is = 5
                parsedstring = parsedstring & " [ModuleState: ModuleFault]"
            ' States 6 and 7 print Reserved, the same text as state 0.
            Case Else
                parsedstring = parsedstring & " [ModuleState: Reserved]"
        End Select
        ' Bit 0 is read on its own, apart from the state bits.
        If (QSFPDDbytes(3) And 1) = 1 Then
            parsedstring = parsedstring & " [InterruptDeasserted: Interrupt not asserted (default)]"
        Else
            parsedstring = parsedstring & " [InterruptDeasserted: Interrupt asserted]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' Each flag summary byte uses four bits, one per page, so the table has four entries.
        parsedstring = parsedstring & "04-04 04-04 1 Flags Summary Bank0(4) -- 0x" & QSFPDDbytes(4).ToString("X2") & " -- "
        Dim IntsBank0 As String() = {"[FlagsSummaryBank0Page11h]", "[FlagsSummaryBank0Page12h]", "[FlagsSummaryBank0Page14h]", "[FlagsSummaryBank0Page2Ch]"}
        ' Bits 4 to 7 are not examined.
        For i As Byte = 0 To 3
            ' Each of bytes 4 to 7 uses only bits 0-3, one bit per flagged page.
            If ((QSFPDDbytes(4) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & IntsBank0(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Bank 1 uses the same four-bit layout as bank 0.
        parsedstring = parsedstring & "05-05 05-05 1 Flags Summary Bank1(5) -- 0x" & QSFPDDbytes(5).ToString("X2") & " -- "
        Dim IntsBank1 As String() = {"[FlagsSummaryBank1Page11h]", "[FlagsSummaryBank1Page12h]", "[FlagsSummaryBank1Page14h]", "[FlagsSummaryBank1Page2Ch]"}
        For i As Byte = 0 To 3
            If ((QSFPDDbytes(5) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & IntsBank1(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Bank 2 follows the same pattern.
        parsedstring = parsedstring & "06-06 06-06 1 Flags Summary Bank2(6) -- 0x" & QSFPDDbytes(6).ToString("X2") & " -- "
        Dim IntsBank2 As String() = {"[FlagsSummaryBank2Page11h]", "[FlagsSummaryBank2Page12h]", "[FlagsSummaryBank2Page14h]", "[FlagsSummaryBank2Page2Ch]"}
        For i As Byte = 0 To 3
            If ((QSFPDDbytes(6) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & IntsBank2(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Bank 3 is the last summary byte.
        parsedstring = parsedstring & "07-07 07-07 1 Flags Summary Bank3(7) -- 0x" & QSFPDDbytes(7).ToString("X2") & " -- "
        Dim IntsBank3 As String() = {"[FlagsSummaryBank3Page11h]", "[FlagsSummaryBank3Page12h]", "[FlagsSummaryBank3Page14h]", "[FlagsSummaryBank3Page2Ch]"}
        For i As Byte = 0 To 3
            If ((QSFPDDbytes(7) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & IntsBank3(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 8 prints a name only for a set bit, so a zero byte leaves the line empty after the
        ' separator.
        parsedstring = parsedstring & "08-08 08-08 1 Module-Level Flags(8) -- 0x" & QSFPDDbytes(8).ToString("X2") & " -- "
        ' Bits 0, 1, 2, 6 and 7 are decoded. Bits 3 to 5 are not.
        If (QSFPDDbytes(8) And 1) = 1 Then
            parsedstring = parsedstring & " [ModuleStateChangedFlag]"
        End If
        ' Bit 1 reports a module firmware error.
        If ((QSFPDDbytes(8) >> 1) And 1) = 1 Then
            parsedstring = parsedstring & " [ModuleFirmwareErrorFlag]"
        End If
        If ((QSFPDDbytes(8) >> 2) And 1) = 1 Then
            parsedstring = parsedstring & " [DataPathFirmwareErrorFlag]"
        End If
        ' Bits 6 and 7 are the two command-complete flags.
        If ((QSFPDDbytes(8) >> 6) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbCmdCompleteFlag1]"
        End If
        If ((QSFPDDbytes(8) >> 7) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbCmdCompleteFlag2]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine


        ' Byte 9 holds the temperature and supply alarm flags, with the table in bit order.
        parsedstring = parsedstring & "09-09 09-09 1 Module-Level Flags(9) -- 0x" & QSFPDDbytes(9).ToString("X2") & " -- "
        Dim ModuleAlarmFlags9 As String() = {"[TempMonHighAlarmFlag]", "[TempMonLowAlarmFlag]", "[TempMonHighWarningFlag]", "[TempMonLowWarningFlag]", "[VccMonHighAlarmFlag]", "[VccMonLowAlarmFlag]", "[VccMonHighWarningFlag]", "[VccMonLowWarningFlag]"}
        ' For example, 0x05 prints "[TempMonHighAlarmFlag]" and "[TempMonHighWarningFlag]".
        For i As Byte = 0 To 7
            If ((QSFPDDbytes(9) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & ModuleAlarmFlags9(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine


        ' Byte 10 holds the same four flag kinds for Aux1 in bits 0 to 3 and Aux2 in bits 4 to 7.
        parsedstring = parsedstring & "10-10 0A-0A 1 Module-Level Flags(10) -- 0x" & QSFPDDbytes(10).ToString("X2") & " -- "
        Dim ModuleAlarmFlags10 As String() = {"[Aux1MonHighAlarmFlag]", "[Aux1MonLowAlarmFlag]", "[Aux1MonHighWarningFlag]", "[Aux1MonLowWarningFlag]", "[Aux2MonHighAlarmFlag]", "[Aux2MonLowAlarmFlag]", "[Aux2MonHighWarningFlag]", "[Aux2MonLowWarningFlag]"}
        For i As Byte = 0 To 7
            If ((QSFPDDbytes(10) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & ModuleAlarmFlags10(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine


        ' Byte 11 covers Aux3 in the low nibble and the custom monitor in the high nibble.
        parsedstring = parsedstring & "11-11 0B-0B 1 Module-Level Flags(11) -- 0x" & QSFPDDbytes(11).ToString("X2") & " -- "
        Dim ModuleAlarmFlags11 As String() = {"[Aux3MonHighAlarmFlag]", "[Aux3MonLowAlarmFlag]", "[Aux3MonHighWarningFlag]", "[Aux3MonLowWarningFlag]", "[CustomMonHighAlarmFlag]", "[CustomMonLowAlarmFlag]", "[CustomMonHighWarningFlag]", "[CustomMonLowWarningFlag]"}
        For i As Byte = 0 To 7
            If ((QSFPDDbytes(11) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & ModuleAlarmFlags11(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 12 is printed raw with a fixed Reserved label.
        parsedstring = parsedstring & "12-12 0C-0C 1 Module-Level Flags(12) -- 0x" & QSFPDDbytes(12).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 13 is printed raw with a fixed Custom label.
        parsedstring = parsedstring & "13-13 0D-0D 1 Module-Level Flags(13) -- 0x" & QSFPDDbytes(13).ToString("X2") & " -- Custom"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Unlike the multi-byte fields in the other parsers, this hex is printed in memory order,
        ' most significant byte first.
        parsedstring = parsedstring & "14-15 0E-0F 2 TempMonValue -- 0x" & QSFPDDbytes(14).ToString("X2") & QSFPDDbytes(15).ToString("X2") & " -- "
        ' The type is signed, so readings below zero degrees come out negative.
        Dim TempMonValue As Int16
        ' The module stores the value most significant byte first. The bytes are passed swapped
        ' because BitConverter reads the first array element as the low byte on a little-endian
        ' host such as x86 Windows. The value is signed, in units of 1/256 °C. For example, 0x1980
        ' = 6528 gives 25.500 C, and 0xFF00 = -256 gives -1.000 C.
        TempMonValue = BitConverter.ToInt16(New Byte() {QSFPDDbytes(15), QSFPDDbytes(14)}, 0)
        ' ToString("F3") formats with three decimals using the current culture, so the decimal
        ' mark can vary between machines.
        parsedstring = parsedstring & (TempMonValue / 256.0).ToString("F3") & " C"

        parsedstring = parsedstring & System.Environment.NewLine

        ' The voltage hex is also printed in memory order.
        parsedstring = parsedstring & "16-17 10-11 2 VccMonVoltage -- 0x" & QSFPDDbytes(16).ToString("X2") & QSFPDDbytes(17).ToString("X2") & " -- "
        ' The type is unsigned because the supply voltage cannot be negative.
        Dim VccMonValue As UInt16
        ' The value is unsigned and big-endian, in 100 µV steps. For example, 0x80E8 = 33000 gives
        ' 3.3000 V. The combined value never exceeds 65535, so the UInt16 assignment cannot
        ' overflow.
        VccMonValue = (CInt(QSFPDDbytes(16)) << 8) Or (QSFPDDbytes(17))
        ' For example, 0x80E8 = 33000 becomes "3.3000" after the multiplication, formatted with
        ' four decimals.
        parsedstring = parsedstring & (VccMonValue * 0.0001).ToString("F4") & " V"
        parsedstring = parsedstring & System.Environment.NewLine


        ' The Aux1 hex is printed most significant byte first.
        parsedstring = parsedstring & "18-19 12-13 2 Aux1MonValue -- 0x" & QSFPDDbytes(18).ToString("X2") & QSFPDDbytes(19).ToString("X2") & " -- "
        Dim Aux1MonValue As Int16
        ' The value is shown raw and signed, with no scaling. The meaning depends on byte 145 of
        ' the upper page, which this decoder does not combine. Aux2 and Aux3 below work the same
        ' way.
        Aux1MonValue = BitConverter.ToInt16(New Byte() {QSFPDDbytes(19), QSFPDDbytes(18)}, 0)
        ' Only the raw signed number is shown, followed by a note on where its meaning comes from.
        parsedstring = parsedstring & "raw = " & Aux1MonValue.ToString & " (interpretation depends on advertisement in Byte 145.0)"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Aux2 repeats the Aux1 pattern at bytes 20 and 21.
        parsedstring = parsedstring & "20-21 14-15 2 Aux2MonValue -- 0x" & QSFPDDbytes(20).ToString("X2") & QSFPDDbytes(21).ToString("X2") & " -- "
        Dim Aux2MonValue As Int16
        ' The same byte swap is done for the little-endian BitConverter call.
        Aux2MonValue = BitConverter.ToInt16(New Byte() {QSFPDDbytes(21), QSFPDDbytes(20)}, 0)
        parsedstring = parsedstring & "raw = " & Aux2MonValue.ToString & " (interpretation depends on advertisement in Byte 145.1)"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Aux3 repeats the pattern at bytes 22 and 23.
        parsedstring = parsedstring & "22-23 16-17 2 Aux3MonValue -- 0x" & QSFPDDbytes(22).ToString("X2") & QSFPDDbytes(23).ToString("X2") & " -- "
        Dim Aux3MonValue As Int16
        ' The same byte swap as Aux1 and Aux2 is used.
        Aux3MonValue = BitConverter.ToInt16(New Byte() {QSFPDDbytes(23), QSFPDDbytes(22)}, 0)
        parsedstring = parsedstring & "raw = " & Aux3MonValue.ToString & " (interpretation depends on advertisement in Byte 145.2)"
        parsedstring = parsedstring & System.Environment.NewLine

        ' The custom monitor is printed only as hex, because its sign is not known here.
        parsedstring = parsedstring & "24-25 18-19 2 CustomMonValue -- 0x" & QSFPDDbytes(24).ToString("X2") & QSFPDDbytes(25).ToString("X2") & " -- Custom (S16 or U16)"
        parsedstring = parsedstring & System.Environment.NewLine


        ' Bits 3 to 6 of byte 26 each print one of two texts. Bits 0 to 2 and 7 are not decoded.
        parsedstring = parsedstring & "26-26 1A-1A 1 Module Global Controls(26) -- 0x" & QSFPDDbytes(26).ToString("X2") & " -- "
        If ((QSFPDDbytes(26) >> 6) And 1) = 1 Then
            parsedstring = parsedstring & " [LowPwrAllowRequestHW: Module evaluates the LowPwrRequestHW signal (default)]"
        Else
            parsedstring = parsedstring & " [LowPwrAllowRequestHW: Module ignores the LowPwrRequestHW signal]"
        End If
        ' Bit 5 selects which squelch method is reported.
        If ((QSFPDDbytes(26) >> 5) And 1) = 1 Then
            parsedstring = parsedstring & " [SquelchMethodSelect: Squelching of Tx output reduces Pave]"
        Else
            parsedstring = parsedstring & " [SquelchMethodSelect: Squelching of Tx output reduces OMA]"
        End If
        ' Bit 4 reports the software low-power request.
        If ((QSFPDDbytes(26) >> 4) And 1) = 1 Then
            parsedstring = parsedstring & " [LowPwrRequestSW: Request for the module to stay in, or return into, Low Power mode]"
        Else
            parsedstring = parsedstring & " [LowPwrRequestSW: No request]"
        End If
        ' Bit 3 reports the software reset bit as it was read.
        If ((QSFPDDbytes(26) >> 3) And 1) = 1 Then
            parsedstring = parsedstring & " [SoftwareReset: Software reset triggered]"
        Else
            parsedstring = parsedstring & " [SoftwareReset: No action]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine


        ' Bytes 27 and 28 are printed high byte first under Reserved.
        parsedstring = parsedstring & "27-28 1B-1C 2 Module-Level Controls(27-28) -- 0x" & QSFPDDbytes(28).ToString("X2") & QSFPDDbytes(27).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Bytes 29 and 30 are printed high byte first under Custom.
        parsedstring = parsedstring & "29-30 1D-1E 2 Module-Level Controls(29-30) -- 0x" & QSFPDDbytes(30).ToString("X2") & QSFPDDbytes(29).ToString("X2") & " -- Custom"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 31 masks the same events that byte 8 flags, and it decodes the same bit positions.
        parsedstring = parsedstring & "31-31 1F-1F 1 Module-Level Masks(31) -- 0x" & QSFPDDbytes(31).ToString("X2") & " -- "
        If (QSFPDDbytes(31) And 1) = 1 Then
            parsedstring = parsedstring & " [ModuleStateChangedMask]"
        End If
        If ((QSFPDDbytes(31) >> 1) And 1) = 1 Then
            parsedstring = parsedstring & " [ModuleFirmwareErrorMask]"
        End If
        If ((QSFPDDbytes(31) >> 2) And 1) = 1 Then
            parsedstring = parsedstring & " [DataPathFirmwareErrorMask]"
        End If
        If ((QSFPDDbytes(31) >> 6) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbCmdCompleteMask1]"
        End If
        If ((QSFPDDbytes(31) >> 7) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbCmdCompleteMask2]"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 32 mirrors byte 9, with "Mask" in place of "Flag".
        parsedstring = parsedstring & "32-32 20-20 1 Module-Level Masks(32) -- 0x" & QSFPDDbytes(32).ToString("X2") & " -- "
        Dim ModuleAlarmMasks32 As String() = {"[TempMonHighAlarmMask]", "[TempMonLowAlarmMask]", "[TempMonHighWarningMask]", "[TempMonLowWarningMask]", "[VccMonHighAlarmMask]", "[VccMonLowAlarmMask]", "[VccMonHighWarningMask]", "[VccMonLowWarningMask]"}
        For i As Byte = 0 To 7
            If ((QSFPDDbytes(32) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & ModuleAlarmMasks32(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 33 mirrors byte 10.
        parsedstring = parsedstring & "33-33 21-21 1 Module-Level Masks(33) -- 0x" & QSFPDDbytes(33).ToString("X2") & " -- "
        Dim ModuleAlarmMasks33 As String() = {"[Aux1MonHighAlarmMask]", "[Aux1MonLowAlarmMask]", "[Aux1MonHighWarningMask]", "[Aux1MonLowWarningMask]", "[Aux2MonHighAlarmMask]", "[Aux2MonLowAlarmMask]", "[Aux2MonHighWarningMask]", "[Aux2MonLowWarningMask]"}
        For i As Byte = 0 To 7
            If ((QSFPDDbytes(33) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & ModuleAlarmMasks33(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 34 mirrors byte 11.
        parsedstring = parsedstring & "34-34 22-22 1 Module-Level Masks(34) -- 0x" & QSFPDDbytes(34).ToString("X2") & " -- "
        Dim ModuleAlarmMasks34 As String() = {"[Aux3MonHighAlarmMask]", "[Aux3MonLowAlarmMask]", "[Aux3MonHighWarningMask]", "[Aux3MonLowWarningMask]", "[CustomMonHighAlarmMask]", "[CustomMonLowAlarmMask]", "[CustomMonHighWarningMask]", "[CustomMonLowWarningMask]"}
        For i As Byte = 0 To 7
            If ((QSFPDDbytes(34) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & ModuleAlarmMasks34(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 35 is printed raw with a fixed label.
        parsedstring = parsedstring & "35-35 23-23 1 Module-Level Masks(35) -- 0x" & QSFPDDbytes(35).ToString("X2") & " -- Reserved for Masks"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 36 is printed raw with a fixed label.
        parsedstring = parsedstring & "36-36 24-24 1 Module-Level Masks(36) -- 0x" & QSFPDDbytes(36).ToString("X2") & " -- Custom Module-Level Masks"
        parsedstring = parsedstring & System.Environment.NewLine

        parsedstring = parsedstring & "37-37 25-25 1 CdbStatus1 -- 0x" & QSFPDDbytes(37).ToString("X2") & " -- "
        ' Bit 7 is busy, bit 6 is failed, and bits 5-0 are the result code. For example, 0x81
        ' means busy, not failed, result 0x01.
        If ((QSFPDDbytes(37) >> 7) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbIsBusy: Module busy, host needs to wait]"
        Else
            parsedstring = parsedstring & " [CdbIsBusy: Module idle, host can write]"
        End If
        If ((QSFPDDbytes(37) >> 6) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbHasFailed: Last triggered CDB command failed]"
        Else
            parsedstring = parsedstring & " [CdbHasFailed: Last triggered CDB command completed successfully]"
        End If
        ' Masking with &H3F keeps bits 5 to 0. For example, 0x81 gives "0x01".
        parsedstring = parsedstring & " [CdbCommandResult = 0x" & (QSFPDDbytes(37) And &H3F).ToString("X2") & "]"
        parsedstring = parsedstring & System.Environment.NewLine

        ' The second command status byte is decoded exactly like the first.
        parsedstring = parsedstring & "38-38 26-26 1 CdbStatus2 -- 0x" & QSFPDDbytes(38).ToString("X2") & " -- "
        If ((QSFPDDbytes(38) >> 7) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbIsBusy: Module busy, host needs to wait]"
        Else
            parsedstring = parsedstring & " [CdbIsBusy: Module idle, host can write]"
        End If
        If ((QSFPDDbytes(38) >> 6) And 1) = 1 Then
            parsedstring = parsedstring & " [CdbHasFailed: Last triggered CDB command failed]"
        Else
            parsedstring = parsedstring & " [CdbHasFailed: Last triggered CDB command completed successfully]"
        End If
        ' The same six-bit mask is used as for byte 37.
        parsedstring = parsedstring & " [CdbCommandResult = 0x" & (QSFPDDbytes(38) And &H3F).ToString("X2") & "]"
        parsedstring = parsedstring & System.Environment.NewLine

        ' The major firmware revision is printed as a plain decimal number after its hex.
        parsedstring = parsedstring & "39-39 27-27 1 ModuleActiveFirmwareMajorRevision -- 0x" & QSFPDDbytes(39).ToString("X2") & " -- " & QSFPDDbytes(39).ToString
        parsedstring = parsedstring & System.Environment.NewLine
        ' For example, 0x0A prints "10", so major 2 and minor 10 read as version 2.10.
        parsedstring = parsedstring & "40-40 28-28 1 ModuleActiveFirmwareMinorRevision -- 0x" & QSFPDDbytes(40).ToString("X2") & " -- " & QSFPDDbytes(40).ToString
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 41 names a fault cause.
        parsedstring = parsedstring & "41-41 29-29 1 ModuleFaultCause -- 0x" & QSFPDDbytes(41).ToString("X2") & " -- "
        ' Values 4-31 are reserved fault codes, 32-63 custom, and 64 and up reserved.
        Select Case QSFPDDbytes(41)
            Case Is = 0
                parsedstring = parsedstring & "No Fault detected (or field not supported)"
            Case Is = 1
                parsedstring = parsedstring & "TEC runaway"
            Case Is = 2
                parsedstring = parsedstring & "Data memory corrupted"
            Case Is = 3
                parsedstring = parsedstring & "Program memory corrupted"
            Case 4 To 31
                parsedstring = parsedstring & "Reserved (fault codes)"
            Case 32 To 63
                parsedstring = parsedstring & "Custom (fault codes)"
            ' This reduces to Is >= 64, so 64 to 255 print the general Reserved text.
            Case Is >= 64 And QSFPDDbytes(41) <= 255
                parsedstring = parsedstring & "Reserved (general)"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine


        ' The label says 22 bytes, and the loop prints 63 down to 42.
        parsedstring = parsedstring & "42-63 2A-3F 22 Reserved -- 0x"
        For i As Integer = 63 To 42 Step -1
            parsedstring = parsedstring & QSFPDDbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Twenty-one custom bytes are printed from 84 down to 64.
        parsedstring = parsedstring & "64-84 40-54 21 Custom -- 0x"
        For i As Integer = 84 To 64 Step -1
            parsedstring = parsedstring & QSFPDDbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Custom"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 85 gives the media type. The media table choice inside the descriptor loop comes
        ' from the page 01h bytes instead.
        parsedstring = parsedstring & "85-85 55-55 1 MediaType -- 0x" & QSFPDDbytes(85).ToString("X2") & " -- "

        ' Values 6-63 are reserved, 64-143 custom, and 144 and up reserved.
        Select Case QSFPDDbytes(85)
            Case Is = 0
                parsedstring = parsedstring & "Undefined"
            Case Is = 1
                parsedstring = parsedstring & "Optical Interfaces: MMF"
            Case Is = 2
                parsedstring = parsedstring & "Optical Interfaces: SMF"
            Case Is = 3
                parsedstring = parsedstring & "Passive Copper Cables"
            Case Is = 4
                parsedstring = parsedstring & "Active Cables"
            Case Is = 5
                parsedstring = parsedstring & "BASE-T"
            Case 6 To 63
                parsedstring = parsedstring & "Reserved"
            Case 64 To 143
                parsedstring = parsedstring & "Custom"
            ' This reduces to Is >= 144 for the upper reserved range.
            Case Is >= 144 And QSFPDDbytes(85) <= 255
                parsedstring = parsedstring & "Reserved"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine


        ' There are up to eight application descriptors of four bytes each. App1 occupies bytes
        ' 86-89 and App8 bytes 114-117. The counter reaches at most 118, so it fits in a Byte.
        Dim interfacestartloc As Byte = 86
        ' The loop counter i is used only to number the labels App1 to App8. The byte offset is
        ' tracked separately.
        For i As Byte = 1 To 8
            ' A host interface code of 0xFF ends the list. No later descriptor is printed, even if
            ' its bytes are filled.
            If QSFPDDbytes(interfacestartloc) = &HFF Then
                Exit For
            End If
            ' Each descriptor produces four lines, with labels built from the offset in decimal
            ' and hex. For example, offset 86 prints "86-86 56-56".
            parsedstring = parsedstring & interfacestartloc.ToString & "-" & interfacestartloc.ToString & " " & interfacestartloc.ToString("X2") & "-" & interfacestartloc.ToString("X2") & " 1 HostInterfaceIDApp" & i.ToString & " -- 0x" & QSFPDDbytes(interfacestartloc).ToString("X2") & " -- " & tables.HostElectricalInterfaceIDs(QSFPDDbytes(interfacestartloc))
            parsedstring = parsedstring & System.Environment.NewLine
            ' Only the exact pair 0x42, 0x68 read from page 01h selects the multimode media table.
            ' Every other pair decodes the media code with the single-mode table.
            If A1_0x8A = &H42 And A1_0x8B = &H68 Then
                ' Adding 1 to the Byte offset gives an Integer, so ToString("X2") formats the next
                ' offset. For example, 87 gives "57".
                parsedstring = parsedstring & (interfacestartloc + 1).ToString & "-" & (interfacestartloc + 1).ToString & " " & (interfacestartloc + 1).ToString("X2") & "-" & (interfacestartloc + 1).ToString("X2") & " 1 MediaInterfaceIDApp" & i.ToString & " -- 0x" & QSFPDDbytes(interfacestartloc + 1).ToString("X2") & " -- " & tables.MMFMediaInterfaceIDs(QSFPDDbytes(interfacestartloc + 1))
            Else
                ' This is the same line layout as the multimode branch, with the single-mode
                ' lookup.
                parsedstring = parsedstring & (interfacestartloc + 1).ToString & "-" & (interfacestartloc + 1).ToString & " " & (interfacestartloc + 1).ToString("X2") & "-" & (interfacestartloc + 1).ToString("X2") & " 1 MediaInterfaceIDApp" & i.ToString & " -- 0x" & QSFPDDbytes(interfacestartloc + 1).ToString("X2") & " -- " & tables.SMFMediaInterfaceIDs(QSFPDDbytes(interfacestartloc + 1))
            End If
            parsedstring = parsedstring & System.Environment.NewLine
            ' The upper nibble is the host lane count and the lower nibble the media lane count.
            ' For example, 0x84 prints HostLaneCount=8 MediaLaneCount=4.
            parsedstring = parsedstring & (interfacestartloc + 2).ToString & "-" & (interfacestartloc + 2).ToString & " " & (interfacestartloc + 2).ToString("X2") & "-" & (interfacestartloc + 2).ToString("X2") & " 1 HostLaneCountApp" & i.ToString & "/MediaLaneCountApp" & i.ToString & " -- 0x" & QSFPDDbytes(interfacestartloc + 2).ToString("X2") & " -- " & "HostLaneCount=" & ((QSFPDDbytes(interfacestartloc + 2) >> 4) And 15).ToString & " MediaLaneCount=" & (QSFPDDbytes(interfacestartloc + 2) And 15).ToString
            ' This closes the lane count line.
            parsedstring = parsedstring & System.Environment.NewLine
            ' The lane assignment byte is printed raw and not decoded.
            parsedstring = parsedstring & (interfacestartloc + 3).ToString & "-" & (interfacestartloc + 3).ToString & " " & (interfacestartloc + 3).ToString("X2") & "-" & (interfacestartloc + 3).ToString("X2") & " 1 HostLaneAssignmentOptionsApp" & i.ToString & " -- 0x" & QSFPDDbytes(interfacestartloc + 3).ToString("X2")
            parsedstring = parsedstring & System.Environment.NewLine
            ' For example, after App1 the offset moves from 86 to 90.
            interfacestartloc = interfacestartloc + 4
        Next

        ' Both password areas are printed from the highest byte down, like the other multi-byte
        ' blocks.
        parsedstring = parsedstring & "118-121 76-79 4 PasswordChangeEntryArea -- 0x" & QSFPDDbytes(121).ToString("X2") & QSFPDDbytes(120).ToString("X2") & QSFPDDbytes(119).ToString("X2") & QSFPDDbytes(118).ToString("X2") & " -- WO/SC, new Host/Module password value (U32)"
        ' This closes the password change line.
        parsedstring = parsedstring & System.Environment.NewLine
        ' The current password area is printed the same way as the change area.
        parsedstring = parsedstring & "122-125 7A-7D 4 PasswordEntryArea -- 0x" & QSFPDDbytes(125).ToString("X2") & QSFPDDbytes(124).ToString("X2") & QSFPDDbytes(123).ToString("X2") & QSFPDDbytes(122).ToString("X2") & " -- WO/SC, current password value (U32)"
        parsedstring = parsedstring & System.Environment.NewLine
        ' The bank and page select bytes are shown as the raw values read.
        parsedstring = parsedstring & "126-126 7E-7E 1 BankSelect -- 0x" & QSFPDDbytes(126).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        ' This is the last lower-page field.
        parsedstring = parsedstring & "127-127 7F-7F 1 PageSelect -- 0x" & QSFPDDbytes(127).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine

        ' The identifier copy at 128 is decoded with the same table as byte 0, so a mismatch shows
        ' as two different texts.
        parsedstring = parsedstring & "128-128 80-80 1 SFF8024IdentifierCopy -- 0x" & QSFPDDbytes(128).ToString("X2") & " -- "
        Select Case QSFPDDbytes(128)
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "GBIC"
            Case Is = 2
                parsedstring = parsedstring & "Module/connector soldered to motherboard (using SFF-8472)"
            Case Is = 3
                parsedstring = parsedstring & "SFP/SFP+/SFP28 and later with SFF-8472 management interface"
            Case Is = 4
                parsedstring = parsedstring & "300 pin XBI"
            Case Is = 5
                parsedstring = parsedstring & "XENPAK"
            Case Is = 6
                parsedstring = parsedstring & "XFP"
            Case Is = 7
                parsedstring = parsedstring & "XFF"
            Case Is = 8
                parsedstring = parsedstring & "XFP-E"
            Case Is = 9
                parsedstring = parsedstring & "XPAK"
            Case Is = 10
                parsedstring = parsedstring & "X2"
            Case Is = 11
                parsedstring = parsedstring & "DWDM-SFP/SFP+ (not using SFF-8472)"
            Case Is = 12
                parsedstring = parsedstring & "QSFP (INF-8438)"
            Case Is = 13
                parsedstring = parsedstring & "QSFP+ or later with SFF-8636 or SFF-8436 management interface (SFF-8436, SFF-8635, SFF-8665, SFF-8685 et al.) 1"
            Case Is = 14
                parsedstring = parsedstring & "CXP or later"
            Case Is = 15
                parsedstring = parsedstring & "Shielded Mini Multilane HD 4X"
            Case Is = 16
                parsedstring = parsedstring & "Shielded Mini Multilane HD 8X"
            Case Is = 17
                parsedstring = parsedstring & "QSFP28 or later with SFF-8636 management interface (SFF-8665 et al.) 2"
            Case Is = 18
                parsedstring = parsedstring & "CXP2 (aka CXP28) or later"
            Case Is = 19
                parsedstring = parsedstring & "CDFP (Style 1/Style2) INF-TA-1003"
            Case Is = 20
                parsedstring = parsedstring & "Shielded Mini Multilane HD 4X Fanout Cable"
            Case Is = 21
                parsedstring = parsedstring & "Shielded Mini Multilane HD 8X Fanout Cable"
            Case Is = 22
                parsedstring = parsedstring & "CDFP (Style 3) INF-TA-1003"
            Case Is = 23
                parsedstring = parsedstring & "microQSFP"
            Case Is = 24
                parsedstring = parsedstring & "QSFP-DD Double Density 8X Pluggable Transceiver"
            Case Is = 25
                parsedstring = parsedstring & "OSFP 8X Pluggable Transceiver"
            Case Is = 26
                parsedstring = parsedstring & "SFP-DD Double Density 2X Pluggable Transceiver with SFP-DD Management Interface Specification"
            Case Is = 27
                parsedstring = parsedstring & "DSFP Dual Small Form Factor Pluggable Transceiver"
            Case Is = 28
                parsedstring = parsedstring & "x4 MiniLink/OcuLink"
            Case Is = 29
                parsedstring = parsedstring & "x8 MiniLink"
            Case Is = 30
                parsedstring = parsedstring & "QSFP+ or later with Common Management Interface Specification (CMIS)"
            Case Is = 31
                parsedstring = parsedstring & "SFP-DD Double Density 2X Pluggable Transceiver with Common Management Interface Specification (CMIS)"
            Case Is = 32
                parsedstring = parsedstring & "SFP+ and later with Common Management Interface Specification (CMIS)"
            Case Is = 33
                parsedstring = parsedstring & "OSFP-XD with Common Management interface Specification (CMIS)"
            Case Is = 34
                parsedstring = parsedstring & "OIF-ELSFP with Common Management interface Specification (CMIS)"
            Case Is = 35
                parsedstring = parsedstring & "CDFP (x4 PCIe) SFF-TA-1032 with Common Management interface Specification (CMIS)"
            Case Is = 36
                parsedstring = parsedstring & "CDFP (x8 PCIe) SFF-TA-1032 with Common Management interface Specification (CMIS)"
            Case Is = 37
                parsedstring = parsedstring & "CDFP (x16 PCIe) SFF-TA-1032 with Common Management interface Specification (CMIS)"
            Case Is = 38
                parsedstring = parsedstring & "XPO"
            ' Values 39 to 127 share the Reserved text.
            Case 39 To 127
                parsedstring = parsedstring & "Reserved"
            Case Is >= 128 And QSFPDDbytes(128) <= 255
                parsedstring = parsedstring & "Vendor Specific"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine

        ' The vendor name is 16 ASCII characters at offset 129 and is printed untrimmed.
        parsedstring = parsedstring & "129-144 81-90 16 VendorName -- " & System.Text.Encoding.ASCII.GetString(QSFPDDbytes, 129, 16)
        parsedstring = parsedstring & System.Environment.NewLine
        ' Unlike the SFP and QSFP decoders, the OUI here is printed in memory order.
        parsedstring = parsedstring & "145-147 91-93 3 VendorOUI -- 0x" & QSFPDDbytes(145).ToString("X2") & QSFPDDbytes(146).ToString("X2") & QSFPDDbytes(147).ToString("X2")
        parsedstring = parsedstring & System.Environment.NewLine
        ' The part number is at 148, the same offset Button_Send uses for the mail heading.
        parsedstring = parsedstring & "148-163 94-A3 16 VendorPN -- " & System.Text.Encoding.ASCII.GetString(QSFPDDbytes, 148, 16)
        parsedstring = parsedstring & System.Environment.NewLine
        ' The revision is two characters.
        parsedstring = parsedstring & "164-165 A4-A5 2 VendorRev -- " & System.Text.Encoding.ASCII.GetString(QSFPDDbytes, 164, 2)
        parsedstring = parsedstring & System.Environment.NewLine
        ' The serial number is at 166, the same offset Button_Send uses.
        parsedstring = parsedstring & "166-181 A6-B5 16 VendorSN -- " & System.Text.Encoding.ASCII.GetString(QSFPDDbytes, 166, 16)
        parsedstring = parsedstring & System.Environment.NewLine
        ' The date code is eight characters, printed as one string.
        parsedstring = parsedstring & "182-189 B6-BD 8 DateCode -- " & System.Text.Encoding.ASCII.GetString(QSFPDDbytes, 182, 8)
        parsedstring = parsedstring & System.Environment.NewLine
        ' The CLEI code is ten characters at offset 190.
        parsedstring = parsedstring & "190-199 BE-C7 10 CLEICode -- " & System.Text.Encoding.ASCII.GetString(QSFPDDbytes, 190, 10)
        parsedstring = parsedstring & System.Environment.NewLine

        ' Only the top three bits of byte 200 are decoded.
        parsedstring = parsedstring & "200-200 C8-C8 1 ModulePowerClass -- 0x" & QSFPDDbytes(200).ToString("X2") & " -- "
        ' Bits 7-5 give the class. All eight values have a text.
        Select Case (QSFPDDbytes(200) >> 5) And &H7
            Case Is = 0
                parsedstring = parsedstring & "Power class 1"
            Case Is = 1
                parsedstring = parsedstring & "Power class 2"
            Case Is = 2
                parsedstring = parsedstring & "Power class 3"
            Case Is = 3
                parsedstring = parsedstring & "Power class 4"
            Case Is = 4
                parsedstring = parsedstring & "Power class 5"
            Case Is = 5
                parsedstring = parsedstring & "Power class 6"
            Case Is = 6
                parsedstring = parsedstring & "Power class 7"
            Case Is = 7
                parsedstring = parsedstring & "Power class 8"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine
        ' Each step is 0.25 W. For example, 0x30 = 48 gives 12.00 W.
        parsedstring = parsedstring & "201-201 C9-C9 1 MaxPower -- 0x" & QSFPDDbytes(201).ToString("X2") & " -- " & (QSFPDDbytes(201) * 0.25).ToString("F2") & " W"
        ' This closes the maximum power line.
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 202 packs a two-bit scale above a six-bit count. The If chain tests the special
        ' cases first.
        parsedstring = parsedstring & "202-202 CA-CA 1 CableAssemblyLinkLength -- 0x" & QSFPDDbytes(202).ToString("X2") & " -- "
        ' The special value 0xFF is tested first. Otherwise its six-bit base of 63 with multiplier
        ' 100 would print 6300.0 m instead of "greater than 6300 m".
        If QSFPDDbytes(202) = &HFF Then
            parsedstring = parsedstring & "Link length greater than 6300 m"
        ElseIf (QSFPDDbytes(202) And &H3F) = 0 Then
            parsedstring = parsedstring & "Undefined Link Length (e.g. media can be disconnected from the module)"
        Else
            ' Bits 7-6 select the scale and bits 5-0 the count. For example, 0x8A has multiplier 2
            ' (×10) and value 10, giving 100.0 m. A zero count is caught above whatever the
            ' multiplier is.
            Dim multiplier As Byte = (QSFPDDbytes(202) >> 6) And &H3
            ' Masking with &H3F keeps the six-bit count, from 0 to 63.
            Dim value As Byte = QSFPDDbytes(202) And &H3F
            ' The starting 0.1 is replaced by the Select, because each of the four multiplier
            ' values has an arm.
            Dim factor As Double = 0.1

            Select Case multiplier
                Case Is = 0
                    factor = 0.1
                Case Is = 1
                    factor = 1
                Case Is = 2
                    factor = 10
                Case Is = 3
                    factor = 100
            End Select
            ' A Byte times a Double gives a Double. For example, count 5 at scale 0 gives "0.5 m".
            parsedstring = parsedstring & (value * factor).ToString("F1") & " m"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' This connector table extends the SFP one to code 40.
        parsedstring = parsedstring & "203-203 CB-CB 1 ConnectorType -- 0x" & QSFPDDbytes(203).ToString("X2") & " -- "
        ' Values 0 to 40 are named except for the reserved gap.
        Select Case QSFPDDbytes(203)
            Case Is = 0
                parsedstring = parsedstring & "Unknown or unspecified"
            Case Is = 1
                parsedstring = parsedstring & "SC (Subscriber Connector)"
            Case Is = 2
                parsedstring = parsedstring & "Fibre Channel Style 1 copper connector"
            Case Is = 3
                parsedstring = parsedstring & "Fibre Channel Style 2 copper connector"
            Case Is = 4
                parsedstring = parsedstring & "BNC/TNC (Bayonet/Threaded Neill-Concelman)"
            Case Is = 5
                parsedstring = parsedstring & "Fibre Channel coax headers"
            Case Is = 6
                parsedstring = parsedstring & "Fiber Jack"
            Case Is = 7
                parsedstring = parsedstring & "LC (Lucent Connector)"
            Case Is = 8
                parsedstring = parsedstring & "MT-RJ (Mechanical Transfer - Registered Jack)"
            Case Is = 9
                parsedstring = parsedstring & "MU (Multiple Optical)"
            Case Is = 10
                parsedstring = parsedstring & "SG"
            Case Is = 11
                parsedstring = parsedstring & "Optical Pigtail"
            Case Is = 12
                parsedstring = parsedstring & "MPO 1x12 (Multifiber Parallel Optic)"
            Case Is = 13
                parsedstring = parsedstring & "MPO 2x16"
            Case 14 To 31
                parsedstring = parsedstring & "Reserved"
            Case Is = 32
                parsedstring = parsedstring & "HSSDC II (High Speed Serial Data Connector)"
            Case Is = 33
                parsedstring = parsedstring & "Copper pigtail"
            Case Is = 34
                parsedstring = parsedstring & "RJ45 (Registered Jack)"
            Case Is = 35
                parsedstring = parsedstring & "No separable connector"
            Case Is = 36
                parsedstring = parsedstring & "MXC 2x16"
            Case Is = 37
                parsedstring = parsedstring & "CS optical connector"
            Case Is = 38
                parsedstring = parsedstring & "SN (previously Mini CS) optical connector"
            Case Is = 39
                parsedstring = parsedstring & "MPO 2x12"
            Case Is = 40
                parsedstring = parsedstring & "MPO 1x16"
            ' Values 41 to 127 are Reserved.
            Case 41 To 127
                parsedstring = parsedstring & "Reserved"
            ' This reduces to Is >= 128 for the vendor range.
            Case Is >= 128 And QSFPDDbytes(203) <= 255
                parsedstring = parsedstring & "Vendor specific"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine

        ' Attenuation is a whole dB count and applies only to passive copper.
        parsedstring = parsedstring & "204-204 CC-CC 1 AttenuationAt5GHz -- 0x" & QSFPDDbytes(204).ToString("X2") & " -- " & QSFPDDbytes(204).ToString & " dB at 5 GHz (passive copper cables only)"
        ' This closes the 5 GHz attenuation line.
        parsedstring = parsedstring & System.Environment.NewLine
        ' The 7 GHz value is also a whole dB count.
        parsedstring = parsedstring & "205-205 CD-CD 1 AttenuationAt7GHz -- 0x" & QSFPDDbytes(205).ToString("X2") & " -- " & QSFPDDbytes(205).ToString & " dB at 7 GHz (passive copper cables only)"
        parsedstring = parsedstring & System.Environment.NewLine
        ' The 12.9 GHz value is also a whole dB count.
        parsedstring = parsedstring & "206-206 CE-CE 1 AttenuationAt12p9GHz -- 0x" & QSFPDDbytes(206).ToString("X2") & " -- " & QSFPDDbytes(206).ToString & " dB at 12.9 GHz (passive copper cables only)"
        parsedstring = parsedstring & System.Environment.NewLine
        ' The 25.8 GHz value is the last attenuation field.
        parsedstring = parsedstring & "207-207 CF-CF 1 AttenuationAt25p8GHz -- 0x" & QSFPDDbytes(207).ToString("X2") & " -- " & QSFPDDbytes(207).ToString & " dB at 25.8 GHz (passive copper cables only)"
        parsedstring = parsedstring & System.Environment.NewLine


        ' Bytes 208 and 209 are printed high byte first under Reserved.
        parsedstring = parsedstring & "208-209 D0-D1 2 Reserved -- 0x" & QSFPDDbytes(209).ToString("X2") & QSFPDDbytes(208).ToString("X2") & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 210 is a per-lane bitmap.
        parsedstring = parsedstring & "210-210 D2-D2 1 MediaLaneInformation -- 0x" & QSFPDDbytes(210).ToString("X2") & " -- "
        Dim MediaLaneInformation210() As String = {"[MediaLaneUnsupportedLane1]", "[MediaLaneUnsupportedLane2]", "[MediaLaneUnsupportedLane3]", "[MediaLaneUnsupportedLane4]", "[MediaLaneUnsupportedLane5]", "[MediaLaneUnsupportedLane6]", "[MediaLaneUnsupportedLane7]", "[MediaLaneUnsupportedLane8]"}
        ' Bit i marks lane i+1 as unsupported. For example, 0xF0 flags lanes 5 to 8.
        For i As Byte = 0 To 7
            If ((QSFPDDbytes(210) >> i) And 1) = 1 Then
                parsedstring = parsedstring & " " & MediaLaneInformation210(i)
            End If
        Next
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 211 names the far-end configuration.
        parsedstring = parsedstring & "211-211 D3-D3 1 FarEndConfiguration -- 0x" & QSFPDDbytes(211).ToString("X2") & " -- "
        ' Only the low five bits select the configuration. Masked values 27 to 31 read as
        ' Reserved, and the upper three bits are ignored.
        Select Case QSFPDDbytes(211) And &H1F
            Case Is = 0
                parsedstring = parsedstring & "Config 0: Undefined"
            Case Is = 1
                parsedstring = parsedstring & "Config 1: Module with detachable media: a b c d e f g h"
            Case Is = 2
                parsedstring = parsedstring & "Config 2: a a a a a a a a"
            Case Is = 3
                parsedstring = parsedstring & "Config 3: a a a a e e e e"
            Case Is = 4
                parsedstring = parsedstring & "Config 4: a b c d e e e e"
            Case Is = 5
                parsedstring = parsedstring & "Config 5: a b c c e e e e"
            Case Is = 6
                parsedstring = parsedstring & "Config 6: a a c d e e e e"
            Case Is = 7
                parsedstring = parsedstring & "Config 7: a a c c e e e e"
            Case Is = 8
                parsedstring = parsedstring & "Config 8: a a a a e f g h"
            Case Is = 9
                parsedstring = parsedstring & "Config 9: a a a a e f g g"
            Case Is = 10
                parsedstring = parsedstring & "Config 10: a a a a e e g h"
            Case Is = 11
                parsedstring = parsedstring & "Config 11: a a a a e e g g"
            Case Is = 12
                parsedstring = parsedstring & "Config 12: a a c c e e g g"
            Case Is = 13
                parsedstring = parsedstring & "Config 13: a b c c e e g g"
            Case Is = 14
                parsedstring = parsedstring & "Config 14: a a c d e e g g"
            Case Is = 15
                parsedstring = parsedstring & "Config 15: a b c d e e g g"
            Case Is = 16
                parsedstring = parsedstring & "Config 16: a a c c e f g g"
            Case Is = 17
                parsedstring = parsedstring & "Config 17: a b c c e f g g"
            Case Is = 18
                parsedstring = parsedstring & "Config 18: a a c d e f g g"
            Case Is = 19
                parsedstring = parsedstring & "Config 19: a b c d e f g g"
            Case Is = 20
                parsedstring = parsedstring & "Config 20: a a c c e e g h"
            Case Is = 21
                parsedstring = parsedstring & "Config 21: a b c c e e g h"
            Case Is = 22
                parsedstring = parsedstring & "Config 22: a a c d e e g h"
            Case Is = 23
                parsedstring = parsedstring & "Config 23: a b c d e e g h"
            Case Is = 24
                parsedstring = parsedstring & "Config 24: a a c c e f g h"
            Case Is = 25
                parsedstring = parsedstring & "Config 25: a b c c e f g h"
            Case Is = 26
                parsedstring = parsedstring & "Config 26: a a c d e f g h"
            Case Is >= 27 And QSFPDDbytes(211) <= 31
                parsedstring = parsedstring & "Reserved"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine
        ' Byte 212 is matched as a whole, unlike QSFP byte 147, where the code sits in the upper
        ' nibble.
        parsedstring = parsedstring & "212-212 D4-D4 1 MediaInterfaceTechnology -- 0x" & QSFPDDbytes(212).ToString("X2") & " -- "
        ' Values 0 to 17 are named.
        Select Case QSFPDDbytes(212)
            Case Is = 0
                parsedstring = parsedstring & "850 nm VCSEL"
            Case Is = 1
                parsedstring = parsedstring & "1310 nm VCSEL"
            Case Is = 2
                parsedstring = parsedstring & "1550 nm VCSEL"
            Case Is = 3
                parsedstring = parsedstring & "1310 nm FP"
            Case Is = 4
                parsedstring = parsedstring & "1310 nm DFB"
            Case Is = 5
                parsedstring = parsedstring & "1550 nm DFB"
            Case Is = 6
                parsedstring = parsedstring & "1310 nm EML"
            Case Is = 7
                parsedstring = parsedstring & "1550 nm EML"
            Case Is = 8
                parsedstring = parsedstring & "Others"
            Case Is = 9
                parsedstring = parsedstring & "1490 nm DFB"
            Case Is = 10
                parsedstring = parsedstring & "Copper cable unequalized"
            Case Is = 11
                parsedstring = parsedstring & "Copper cable passive equalized"
            Case Is = 12
                parsedstring = parsedstring & "Copper cable, near and far end limiting active equalizers"
            Case Is = 13
                parsedstring = parsedstring & "Copper cable, far end limiting active equalizers"
            Case Is = 14
                parsedstring = parsedstring & "Copper cable, near end limiting active equalizers"
            Case Is = 15
                parsedstring = parsedstring & "Copper cable, linear active equalizers"
            Case Is = 16
                parsedstring = parsedstring & "C-band tunable laser"
            Case Is = 17
                parsedstring = parsedstring & "L-band tunable laser"
            ' This reduces to Is >= 18 for the reserved range.
            Case Is >= 18 And QSFPDDbytes(212) <= 255
                parsedstring = parsedstring & "Reserved"
        End Select
        parsedstring = parsedstring & System.Environment.NewLine

        ' The eight reserved bytes are printed from 220 down to 213.
        parsedstring = parsedstring & "213-220 D5-DC 8 Reserved -- 0x"
        For i As Integer = 220 To 213 Step -1
            parsedstring = parsedstring & QSFPDDbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Reserved"
        parsedstring = parsedstring & System.Environment.NewLine

        ' Byte 221 is printed raw under Custom.
        parsedstring = parsedstring & "221-221 DD-DD 1 Custom -- 0x" & QSFPDDbytes(221).ToString("X2") & " -- Custom"
        parsedstring = parsedstring & System.Environment.NewLine
        ' The label is written first, and the verdict is appended after the sum is computed.
        parsedstring = parsedstring & "222-222 DE-DE 1 PageChecksum -- 0x" & QSFPDDbytes(222).ToString("X2") & " -- "
        ' The running sum starts at zero and stays a Byte throughout.
        Dim CalculatedChecksum As Byte = &H0
        ' The checksum is the low eight bits of the sum of bytes 128 to 221, compared with byte
        ' 222. For example, if only byte 128 = 0x18 and byte 129 = 0xF0 were nonzero, the sum
        ' 0x108 keeps 0x08.
        For i As Int32 = 128 To 221
            ' Widening to Integer first keeps the addition from overflowing a Byte, and And &HFF
            ' brings the sum back into Byte range before it is stored.
            CalculatedChecksum = (CInt(CalculatedChecksum) + QSFPDDbytes(i)) And &HFF
        Next
        ' The verdict prints the computed value in both cases, so a mismatch shows both numbers.
        If CalculatedChecksum = QSFPDDbytes(222) Then
            parsedstring = parsedstring & "Valid (calculated 0x" & CalculatedChecksum.ToString("X2") & ")"
        Else
            parsedstring = parsedstring & "Invalid (calculated 0x" & CalculatedChecksum.ToString("X2") & ")"
        End If
        parsedstring = parsedstring & System.Environment.NewLine

        ' Bytes 223-255 are printed from highest to lowest, like the other blocks.
        parsedstring = parsedstring & "223-255 DF-FF 33 Custom -- 0x"
        ' Thirty-three bytes are appended, from 255 down to 223.
        For i As Integer = 255 To 223 Step -1
            parsedstring = parsedstring & QSFPDDbytes(i).ToString("X2")
        Next
        parsedstring = parsedstring & " -- Custom (vendor-specific, non-volatile)"
        parsedstring = parsedstring & System.Environment.NewLine

        ' The report is returned to Button_Send for the QSFP-DD mail body.
        Return parsedstring
    End Function

    ''' <summary>
    ''' FormClosed fires after the form has actually closed, not when it is only hidden.
    ''' </summary>
    Private Sub ZipAndEmailProj_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing this form ends the whole application, including hidden forms. That is why the
        ' arrow buttons hide it instead of closing it.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Send validates the reply-to text, reads the selected module's pages, writes each page to a
    ''' temp file, zips them into ModData.bin, mails the archive with the parsed report in the body
    ''' and deletes the temp files.
    ''' </summary>
    Private Sub Button_Send_Click(sender As Object, e As EventArgs) Handles Button_Send.Click
        ' Holds 257 elements. Elements 0 to 255 receive the page data and element 256 carries the
        ' read status. Every Wrapper_AccessDevice result is replaced wholesale into this variable,
        ' so the returned array must also have at least 257 elements for the status check to
        ' index.
        Dim byte_array(256) As Byte 'this is the byte array that the dfu reads
        ' Holds 256 elements, and only its contents reach the files. Copying 0 to 255 into it
        ' drops the status byte, so every page file is exactly 256 bytes of page data.
        Dim file_byte_array(255) As Byte 'this is the array which is written to the file
        ' The indexer is shared by all the fill and copy loops in every branch.
        Dim indexer As Integer
        ' Only the report string for the chosen branch is ever assigned.
        Dim SFPParseStr, QSFPParseStr, QSFPDDParseStr As String
        ' These hold the two page 01h bytes between the first QSFP-DD read and the parse.
        Dim QSFPDDByte0x8A, QSFPDDByte0x8B As Byte
        ' The message is created before the branch so that each branch can set its subject and
        ' body.
        Dim omessage As System.Net.Mail.MailMessage
        Dim mailserver As System.Net.Mail.SmtpClient
        ' The attachment is set only once ModData.bin exists.
        Dim attachment As System.Net.Mail.Attachment

        ' The whole send runs on the UI thread. The button is disabled so a second click cannot
        ' start an overlapping send. Every early Return below re-enables it before leaving.
        Button_Send.Enabled = False
        ' Clearing the status first keeps the message from the previous run from showing during
        ' the new one.
        Label_StatusVal.Text = ""
        ' Explicit Refresh calls are needed because the UI thread stays busy until the handler
        ' ends. Without them the status text would not repaint until everything had finished.
        Label_StatusVal.Refresh()
        ' Refreshing the whole form repaints anything else the earlier steps changed.
        Me.Refresh()
        ' Only an empty box is rejected. The address is not otherwise checked, and it is used only
        ' as text inside the mail body.
        If TextBox_ReplyToVal.Text = "" Then
            Label_StatusVal.Text = "Error: NO EMAIL ADDRESS..."
            Label_StatusVal.Refresh()
            Me.Refresh()
            Button_Send.Enabled = True
            Return
        End If

        ' The SMTP client is created here but configured only inside the Try below.
        mailserver = New Net.Mail.SmtpClient
        ' The subject and body are filled by whichever branch runs.
        omessage = New Net.Mail.MailMessage

        Label_StatusVal.Text = "PROCESSING DATA..."
        Label_StatusVal.Refresh()
        Me.Refresh()
        ' The branch follows the combo box text. Anything other than "SFP" or "QSFP" falls to the
        ' QSFP-DD branch, which is why Load selects an item.
        If (ComboBox_ModuleSelect.Text = "SFP") Then
            ' A result of 0 is treated as no module present, and the send stops before any read.
            If (SFPDropDownOptions.DetectDeviceInserted() = 0) Then
                Label_StatusVal.Text = "No SFP Device Inserted..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            Array.Clear(byte_array, 0, byte_array.Length) 'clear byte array
            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            'Read lower page from device
            byte_array = Wrapper_AccessDevice(V2SFPID, V2READ, V2SFPMEMORYPAGEA0, 0, 0, 0, 0)
            ' A status byte of exactly 1 means the read succeeded. Any other value stops the whole
            ' send here. Page files already written by earlier steps stay in the temp folder until
            ' a later run overwrites or deletes them.
            If (byte_array(256) <> &H1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            ' The parser reads only offsets 0 to 127, so the status byte at 256 does not affect
            ' the report.
            SFPParseStr = ParseSFP(byte_array)
            ' Only the 256 data bytes are copied, so the status byte stays out of the file.
            For indexer = 0 To 255
                file_byte_array(indexer) = byte_array(indexer)
            Next
            ' WriteAllBytes replaces any file left by an earlier run under the same name.
            IO.File.WriteAllBytes(Path.Combine(Path.GetTempPath(), "SFP_A0.bin"), file_byte_array)
            ' The subject names the module type so that support can tell the mails apart.
            omessage.Subject = "SFP Diagnostics"
            Dim partnumber As String
            ' These offsets match the Vendor PN and Vendor SN fields decoded in ParseSFP.
            partnumber = System.Text.Encoding.ASCII.GetString(byte_array, 40, 16)
            Dim serialnumber As String
            ' The serial number is read from offset 68, the same field ParseSFP prints.
            serialnumber = System.Text.Encoding.ASCII.GetString(byte_array, 68, 16)
            Dim bodyofmessage As String
            'Below is the default message to be sent in the body of the mail
            bodyofmessage = "The following is the diagnostics file of" + System.Environment.NewLine + "part#: " + partnumber + System.Environment.NewLine + " serial#: " + serialnumber
            ' The sender and recipient are fixed below. The user's address is not set as From or
            ' Reply-To, so support sees it only in this part of the body.
            bodyofmessage &= System.Environment.NewLine & "=================================EMAIL ADDRESS================================" & System.Environment.NewLine & Me.TextBox_ReplyToVal.Text
            ' The remarks are added as typed, with no length limit or filtering.
            bodyofmessage &= System.Environment.NewLine & "=================================REMARKS======================================" & System.Environment.NewLine & Me.TextBox_Remarks.Text
            ' The parsed report is the last section of the body, after a blank line.
            bodyofmessage &= System.Environment.NewLine & "=================================PARSED INFO================================" & Environment.NewLine & Environment.NewLine & SFPParseStr
            ' A closing separator line ends the body.
            omessage.Body = bodyofmessage & System.Environment.NewLine & "============================================================================" & System.Environment.NewLine


            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            ' This read differs from the first only in its third argument, and its result is saved
            ' as SFP_A2.bin.
            byte_array = Wrapper_AccessDevice(V2SFPID, V2READ, V2SFPMEMORYPAGEA2, 0, 0, 0, 0)
            ' This uses the same success test as the first read.
            If (byte_array(256) <> 1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            For indexer = 0 To 255
                file_byte_array(indexer) = byte_array(indexer)
            Next
            ' The second page is written under its own name, so both pages sit in the temp folder
            ' at once.
            IO.File.WriteAllBytes(Path.Combine(Path.GetTempPath(), "SFP_A2.bin"), file_byte_array)

            'Zip files
            If File.Exists(Path.Combine(Path.GetTempPath(), "ModData.bin")) Then
                ' The previous archive is removed before a new one is saved under the same name.
                File.Delete(Path.Combine(Path.GetTempPath(), "ModData.bin"))
            End If
            ' Using disposes the ZipFile once Save has run.
            Using zip As ZipFile = New ZipFile()
                ' An empty directory path places the file at the archive root rather than under
                ' its temp-folder path.
                zip.AddFile(Path.Combine(Path.GetTempPath(), "SFP_A0.bin"), "")
                ' Both files are placed at the archive root, side by side.
                zip.AddFile(Path.Combine(Path.GetTempPath(), "SFP_A2.bin"), "")
                ' The archive is a zip file even though it is saved under a .bin name. The
                ' attachment check and the cleanup below look for this same name.
                zip.Save(Path.Combine(Path.GetTempPath(), "ModData.bin"))
            End Using

        ElseIf (ComboBox_ModuleSelect.Text = "QSFP") Then
            ' A result of 0 is treated as no module present.
            If (QSFPDropDown.DetectDeviceInserted() = 0) Then
                Label_StatusVal.Text = "No QSFP Device Inserted..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            Array.Clear(byte_array, 0, byte_array.Length) 'clear byte array
            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            ' Every read below passes the same arguments. The page number set just before each
            ' read is the only thing that decides which page lands in which file.
            Wrapper_SetQSFPPageNumber(0)
            'Read lower page from device
            byte_array = Wrapper_AccessDevice(V2QSFPID, V2READ, 0, 0, 0, 0, 0)
            If (byte_array(256) <> &H1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            ' Byte 128 equal to 0x18 (24 decimal) is the QSFP-DD code in ParseQSFPDD's identifier
            ' table. QSFP mode refuses such a module, and the QSFP-DD branch below requires this
            ' exact value, so each mode accepts only its own module type.
            If (byte_array(128) = &H18) Then
                Label_StatusVal.Text = "Device Inserted is QSFP-DD, not QSFP..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            ' The parser receives the full 257-element array and reads only the offsets it needs.
            QSFPParseStr = ParseQSFP(byte_array)
            For indexer = 0 To 255
                file_byte_array(indexer) = byte_array(indexer)
            Next
            ' The first page is written before the second read replaces byte_array.
            IO.File.WriteAllBytes(Path.Combine(Path.GetTempPath(), "QSFP_P0.bin"), file_byte_array)

            ' The subject names the module type.
            omessage.Subject = "QSFP Diagnostics"

            'email contents

            Dim partnumber As String

            ' QSFP part and serial numbers come from upper page 00h at 168 and 196, matching
            ' ParseQSFP.
            partnumber = System.Text.Encoding.ASCII.GetString(byte_array, 168, 16)

            Dim serialnumber As String
            ' The serial number matches the offset ParseQSFP prints.
            serialnumber = System.Text.Encoding.ASCII.GetString(byte_array, 196, 16)

            Dim bodyofmessage As String
            'Below is the default message to be sent in the body of the mail
            bodyofmessage = "The following is the diagnostics file of" + System.Environment.NewLine + "part#: " + partnumber + System.Environment.NewLine + " serial#: " + serialnumber
            bodyofmessage &= System.Environment.NewLine & "=================================EMAIL ADDRESS================================" & System.Environment.NewLine & Me.TextBox_ReplyToVal.Text
            bodyofmessage &= System.Environment.NewLine & "=================================REMARKS======================================" & System.Environment.NewLine & Me.TextBox_Remarks.Text
            bodyofmessage &= System.Environment.NewLine & "=================================PARSED INFO================================" & Environment.NewLine & Environment.NewLine & QSFPParseStr
            ' The body is complete at this point. Reading the second page afterwards does not
            ' change it.
            omessage.Body = bodyofmessage & System.Environment.NewLine & "============================================================================" & System.Environment.NewLine

            'read second page
            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            ' Page 2 is selected and saved as QSFP_P2.bin alongside page 0.
            Wrapper_SetQSFPPageNumber(2)
            ' The read arguments are the same as for page 0. Only the page number set before it
            ' differs.
            byte_array = Wrapper_AccessDevice(V2QSFPID, V2READ, 0, 0, 0, 0, 0)
            If (byte_array(256) <> &H1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            For indexer = 0 To 255
                file_byte_array(indexer) = byte_array(indexer)
            Next
            ' Page 2 is saved under its own name.
            IO.File.WriteAllBytes(Path.Combine(Path.GetTempPath(), "QSFP_P2.bin"), file_byte_array)

            'Zip files
            Using zip As ZipFile = New ZipFile()
                ' Both QSFP pages go to the archive root.
                zip.AddFile(Path.Combine(Path.GetTempPath(), "QSFP_P0.bin"), "")
                zip.AddFile(Path.Combine(Path.GetTempPath(), "QSFP_P2.bin"), "")
                ' The archive name is shared with the SFP branch, so the send step can use one
                ' path.
                zip.Save(Path.Combine(Path.GetTempPath(), "ModData.bin"))
            End Using
        Else 'QSFPDD
            ' QSFP-DD detection uses the same QSFPDropDown check as QSFP mode. The identifier test
            ' after the page 0 read is what tells the two apart.
            If (QSFPDropDown.DetectDeviceInserted() = 0) Then
                Label_StatusVal.Text = "No QSFP-DD Device Inserted..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            'QSFPDD page 1 addresses 0x8A 0x8B are used for the media interface on this specific transceiver
            Array.Clear(byte_array, 0, byte_array.Length) 'clear byte array
            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            ' This page 01h read has to come first. ParseQSFPDD needs bytes 0x8A and 0x8B before
            ' the page 0 report is built, and the later full page 01h read happens only after
            ' parsing.
            Wrapper_SetQSFPPageNumber(1)
            ' Unlike the full-page reads, this call passes 0x8A and 2 in its fifth and seventh
            ' arguments. The two bytes taken from the result below match those values.
            byte_array = Wrapper_AccessDevice(V2QSFPID, V2READ, 0, 0, &H8A, 0, 2)
            If (byte_array(256) <> &H1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            ' The returned array is indexed by page offset, so the two bytes are taken at 0x8A and
            ' 0x8B. They must be copied out now, because the next read replaces byte_array
            ' entirely.
            QSFPDDByte0x8A = byte_array(&H8A)
            ' Both values are copied into plain Byte variables that survive the next read.
            QSFPDDByte0x8B = byte_array(&H8B)

            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            ' Page 01h is still selected after the read above. The page has to be set back to 0
            ' before the lower page is read, or the page 01h data would be parsed as page 0.
            Wrapper_SetQSFPPageNumber(0)
            'Read lower page from device
            byte_array = Wrapper_AccessDevice(V2QSFPID, V2READ, 0, 0, 0, 0, 0)
            If (byte_array(256) <> &H1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            ' Anything other than the QSFP-DD identifier at byte 128 is refused before parsing.
            ' ParseQSFPDD would otherwise decode a different memory map.
            If (byte_array(128) <> &H18) Then
                Label_StatusVal.Text = "Device Inserted is not QSFP-DD..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            ' The two page 01h bytes go in as separate arguments, and they decide only which media
            ' table the descriptor loop uses.
            QSFPDDParseStr = ParseQSFPDD(byte_array, QSFPDDByte0x8A, QSFPDDByte0x8B)
            For indexer = 0 To 255
                file_byte_array(indexer) = byte_array(indexer)
            Next
            ' The lower and upper page 0 are saved as QSFPDD-A0.bin.
            IO.File.WriteAllBytes(Path.Combine(Path.GetTempPath(), "QSFPDD-A0.bin"), file_byte_array)

            ' The subject names the module type.
            omessage.Subject = "QSFP-DD Diagnostics"

            'email contents

            Dim partnumber As String

            ' QSFP-DD part and serial numbers come from 148 and 166, matching ParseQSFPDD.
            partnumber = System.Text.Encoding.ASCII.GetString(byte_array, 148, 16)

            Dim serialnumber As String
            ' The serial number matches the offset ParseQSFPDD prints.
            serialnumber = System.Text.Encoding.ASCII.GetString(byte_array, 166, 16)

            Dim bodyofmessage As String
            'Below is the default message to be sent in the body of the mail
            bodyofmessage = "The following is the diagnostics file of" + System.Environment.NewLine + "part#: " + partnumber + System.Environment.NewLine + " serial#: " + serialnumber
            bodyofmessage &= System.Environment.NewLine & "=================================EMAIL ADDRESS================================" & System.Environment.NewLine & Me.TextBox_ReplyToVal.Text
            bodyofmessage &= System.Environment.NewLine & "=================================REMARKS======================================" & System.Environment.NewLine & Me.TextBox_Remarks.Text
            bodyofmessage &= System.Environment.NewLine & "=================================PARSED INFO================================" & Environment.NewLine & Environment.NewLine & QSFPDDParseStr
            ' The body is complete before the extra pages are read.
            omessage.Body = bodyofmessage & System.Environment.NewLine & "============================================================================" & System.Environment.NewLine

            'read second page
            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            ' The full page 01h is read again here and saved as QSFPDD-A1.bin. The earlier
            ' two-byte read supplied only the media table selection.
            Wrapper_SetQSFPPageNumber(1)
            ' This is a full read of page 01h with the same arguments as the other pages.
            byte_array = Wrapper_AccessDevice(V2QSFPID, V2READ, 0, 0, 0, 0, 0)
            If (byte_array(256) <> &H1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            For indexer = 0 To 255
                file_byte_array(indexer) = byte_array(indexer)
            Next
            ' Page 01h is saved under its own name.
            IO.File.WriteAllBytes(Path.Combine(Path.GetTempPath(), "QSFPDD-A1.bin"), file_byte_array)

            'Read advanced page
            For indexer = 0 To 256
                byte_array(indexer) = &H87
            Next
            ' Page 3 is read with the same arguments as the other pages and saved as
            ' QSFPDD-A3.bin.
            Wrapper_SetQSFPPageNumber(3)
            ' The read arguments are unchanged. The page number set just before decides the
            ' content.
            byte_array = Wrapper_AccessDevice(V2QSFPID, V2READ, 0, 0, 0, 0, 0)
            If (byte_array(256) <> &H1) Then
                Label_StatusVal.Text = "READING DEVICE FAILED..."
                Label_StatusVal.Refresh()
                Me.Refresh()
                Button_Send.Enabled = True
                Return
            End If
            For indexer = 0 To 255
                file_byte_array(indexer) = byte_array(indexer)
            Next
            ' Page 3 is saved under its own name.
            IO.File.WriteAllBytes(Path.Combine(Path.GetTempPath(), "QSFPDD-A3.bin"), file_byte_array)

            'Zip files
            Using zip As ZipFile = New ZipFile()
                ' All three QSFP-DD pages go to the archive root.
                zip.AddFile(Path.Combine(Path.GetTempPath(), "QSFPDD-A0.bin"), "")
                zip.AddFile(Path.Combine(Path.GetTempPath(), "QSFPDD-A1.bin"), "")
                zip.AddFile(Path.Combine(Path.GetTempPath(), "QSFPDD-A3.bin"), "")
                ' The same archive name is used, so the send step needs no branch of its own.
                zip.Save(Path.Combine(Path.GetTempPath(), "ModData.bin"))
            End Using
        End If

        ' The status changes before the existence check so that the user sees the send stage
        ' start.
        Label_StatusVal.Text = "SENDING..."
        Label_StatusVal.Refresh()
        Me.Refresh()
        ' Every branch that gets this far has saved the archive. The existence check guards the
        ' case where saving left no file.
        If File.Exists(Path.Combine(Path.GetTempPath(), "ModData.bin")) Then
            ' The attachment keeps ModData.bin open until it is disposed. It must therefore be
            ' disposed before the archive is deleted in the cleanup below, or that delete fails
            ' while the file is still in use.
            attachment = New System.Net.Mail.Attachment(Path.Combine(Path.GetTempPath(), "ModData.bin"))
        Else
            ' This branch exits before any mail is sent, and the button is enabled again.
            Label_StatusVal.Text = "FAILED TO CREATE FILE..."
            Label_StatusVal.Refresh()
            Me.Refresh()
            Button_Send.Enabled = True
            Return
        End If

        'SENDING CODE
        Try
            ' This is set before Credentials, because assigning UseDefaultCredentials afterwards
            ' would replace the credentials just given.
            mailserver.UseDefaultCredentials = False
            ' The login comes from fixed values in the code, not from anything the user enters.
            mailserver.Credentials = New System.Net.NetworkCredential("sender@vendor.example", "SMTP_PASSWORD_PLACEHOLDER")
            ' Port 587 is used together with EnableSsl below.
            mailserver.Port = 587
            ' With EnableSsl, SmtpClient upgrades the connection with STARTTLS, which matches port
            ' 587. It does not support implicit TLS.
            mailserver.EnableSsl = True
            ' The host is fixed, with no setting or user input involved.
            mailserver.Host = "mail.vendor.example"
            ' Sender and recipient are fixed, whatever the user typed.
            omessage.From = New MailAddress("sender@vendor.example")
            ' The recipient is fixed, so the typed address never receives the mail.
            omessage.To.Add("helpdesk@vendor.example")
            ' The attachment opened above travels with the message, under the file's name
            ' ModData.bin.
            omessage.Attachments.Add(attachment)
            ' The report relies on line breaks and separator lines. As HTML those line breaks
            ' would collapse.
            omessage.IsBodyHtml = False

            ' Send is synchronous and blocks the form until the server answers or the call fails.
            mailserver.Send(omessage)
            ' This status is set only after Send returns without an exception.
            Label_StatusVal.Text = "SENT..."
            Label_StatusVal.Refresh()
            Me.Refresh()
        Catch ex As Exception
            ' Any exception from configuring or sending, such as a connection or login failure,
            ' shows this one text. The exception details are not displayed.
            Label_StatusVal.Text = "SENDING FAILED..."
            Label_StatusVal.Refresh()
            Me.Refresh()
        End Try
        If attachment IsNot Nothing Then
            attachment.Dispose()
        End If
        ' The cleanup covers every branch's file names, whichever module type was sent. It runs
        ' after both success and failure, but not after the early returns above.
        If File.Exists(Path.Combine(Path.GetTempPath(), "ModData.bin")) Then
            ' The archive is deleted only after the attachment has released it.
            File.Delete(Path.Combine(Path.GetTempPath(), "ModData.bin"))
        End If
        ' The QSFP page files are removed whether or not this run used them.
        If File.Exists(Path.Combine(Path.GetTempPath(), "QSFP_P0.bin")) Then
            File.Delete(Path.Combine(Path.GetTempPath(), "QSFP_P0.bin"))
        End If
        If File.Exists(Path.Combine(Path.GetTempPath(), "QSFP_P2.bin")) Then
            File.Delete(Path.Combine(Path.GetTempPath(), "QSFP_P2.bin"))
        End If
        ' The SFP page files are removed the same way.
        If File.Exists(Path.Combine(Path.GetTempPath(), "SFP_A0.bin")) Then
            File.Delete(Path.Combine(Path.GetTempPath(), "SFP_A0.bin"))
        End If
        If File.Exists(Path.Combine(Path.GetTempPath(), "SFP_A2.bin")) Then
            File.Delete(Path.Combine(Path.GetTempPath(), "SFP_A2.bin"))
        End If
        ' The QSFP-DD page files are removed the same way.
        If File.Exists(Path.Combine(Path.GetTempPath(), "QSFPDD-A0.bin")) Then
            File.Delete(Path.Combine(Path.GetTempPath(), "QSFPDD-A0.bin"))
        End If
        If File.Exists(Path.Combine(Path.GetTempPath(), "QSFPDD-A1.bin")) Then
            File.Delete(Path.Combine(Path.GetTempPath(), "QSFPDD-A1.bin"))
        End If
        If File.Exists(Path.Combine(Path.GetTempPath(), "QSFPDD-A3.bin")) Then
            File.Delete(Path.Combine(Path.GetTempPath(), "QSFPDD-A3.bin"))
        End If
        ' Re-enabling the button lets the user send again after either outcome.
        Button_Send.Enabled = True
    End Sub

    ''' <summary>
    ''' The next form is placed at this form's location before it is shown, so the switch looks like
    ''' a page change in the same window.
    ''' </summary>
    Private Sub Button_RightArrow_Click(sender As Object, e As EventArgs) Handles Button_RightArrow.Click
        ' The license form is placed at the same screen spot as this one.
        LicenseKey.Location = Me.Location
        ' It is shown before this form hides, so some window stays visible during the switch.
        LicenseKey.Show()
        ' Hiding keeps this form's state, so the typed address and remarks are still there when it
        ' is shown again.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' This moves back to the QSFPDropDown form at the same position.
    ''' </summary>
    Private Sub Button_LeftArrow_Click(sender As Object, e As EventArgs) Handles Button_LeftArrow.Click
        ' The form is hidden rather than closed, so FormClosed does not end the application.
        QSFPDropDown.Location = Me.Location
        ' Here the form hides before the other is shown, the reverse of the right arrow.
        Me.Hide()
        QSFPDropDown.Show()
    End Sub

    ''' <summary>
    ''' The designer sets DrawMode to OwnerDrawFixed, so every item is drawn here. White text keeps
    ''' it readable on the dark background set in Load.
    ''' </summary>
    Private Sub ComboBox_ModuleSelect_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles ComboBox_ModuleSelect.DrawItem

        ' One white brush draws every item. The dark background that DrawBackground paints comes
        ' from the control's BackColor set in Load.
        Dim myBrush As Brush = Brushes.White
        Dim i As Integer
        ' An index of -1 means no item is being drawn, such as the edit area with no selection.
        ' Item 0 is drawn instead, so the list must never be empty.
        If (e.Index >= 0) Then
            ' A valid index draws the item that was asked for.
            i = e.Index
        Else
            i = 0
        End If

        ' DrawBackground paints the highlight for the selected item, and the white text is drawn
        ' over it.
        e.DrawBackground()
        ' The item text is drawn inside the bounds given by the event, using the event's font.
        e.Graphics.DrawString(ComboBox_ModuleSelect.Items(i).ToString, e.Font, myBrush, e.Bounds, StringFormat.GenericDefault)
        ' The focus rectangle is drawn last, on top of the text, when the item has focus.
        e.DrawFocusRectangle()
    End Sub

End Class
