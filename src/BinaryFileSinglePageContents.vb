Public Class BinaryFileSinglePageContents


    'There are the entire range of things for a single page of data.

    'These first 5 fields all deal with whether I should write this page.
    'If this does not show up with the valid data page as KnownValidDataPageCode (0xBE) then it is skipped.
    Public ValidDataPage As Byte
    Public MemoryPageType As Byte
    Public CustomPasswordFlag As Byte 'Skip if 0xFF
    ''' <summary>
    ''' An upper bound of 3 gives four bytes, indices 0 to 3.
    ''' </summary>
    Public CustomPasswordStartAddress(3) As Byte
    Public CustomPassword(3) As Byte


    'All of the following fields are what we are going to send over to the unit to write these values into EEPROM.
    'Begining of Page
    Public WriteStartAddress As Byte

    Public BytesToWrite As UInt16


    ''' <summary>
    ''' The VB bound 2000 is the last index, so the buffer holds 2001 bytes.
    ''' </summary>
    Public DataBytesForWriting(2000) As Byte


End Class
