' Computes the standard reflected CRC-32 checksum of a byte array, using a 256-entry table that
' the shared constructor fills before any checksum is computed.
Imports System.Security.Cryptography

Public Class Crc32

    Public Shared Function ComputeChecksum(ByVal bytes() As Byte) As UInt32

        Dim crc32Result As UInt32 = &HFFFFFFFFUI

        For i As Integer = 0 To bytes.Length - 1
            ' The low byte of the running value XORed with the input byte picks the table entry. A
            ' Nothing array throws here.
            Dim index As Byte = (crc32Result And &HFF) Xor bytes(i)
            crc32Result = (crc32Result >> 8) Xor table(index)
        Next

        ' Inverting the result undoes the all-ones start value, so empty input returns 0.
        Return Not crc32Result

    End Function

    Public Sub New()
    End Sub

    Shared Sub New()
        Dim poly As UInt32 = &HEDB88320UI
        table = New UInt32(255) {}
        Dim temp As UInt32 = 0
        For i As UInteger = 0 To table.Length - 1
            temp = i
            ' Eight right shifts reduce the index byte one bit at a time, least significant bit
            ' first.
            For j As Integer = 8 To 1 Step -1
                If (temp And 1) = 1 Then
                    temp = (temp >> 1) Xor poly
                Else
                    temp >>= 1
                End If
            Next
            table(i) = temp
        Next
    End Sub

    Private Shared table() As UInt32

End Class
