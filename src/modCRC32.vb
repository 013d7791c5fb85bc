''' <summary>
''' Table-driven CRC-32 over the characters of a string, as VerifiedSelfExtrator uses it to
''' check a firmware file against the checksum in its name.
''' </summary>
Module modCRC32

    Private Crc32Table(255) As Integer

    ' Builds the table of the reflected polynomial and returns the preset to start from.
    Public Function InitCrc32(ByVal Polynomial As Integer, ByVal Preset As Integer) As Integer
        Dim Value As Integer

        For i As Integer = 0 To 255
            Value = i
            For Bit As Integer = 1 To 8
                If (Value And 1) <> 0 Then
                    Value = ((Value >> 1) And &H7FFFFFFF) Xor Polynomial
                Else
                    Value = (Value >> 1) And &H7FFFFFFF
                End If
            Next
            Crc32Table(i) = Value
        Next
        Return Preset
    End Function

    ' Adds each character's code (low byte) to the running value.
    Public Function AddCrc32(ByVal Text As String, ByVal Crc32 As Integer) As Integer
        For Each Ch As Char In Text
            Crc32 = ((Crc32 >> 8) And &HFFFFFF) Xor Crc32Table((Crc32 Xor AscW(Ch)) And &HFF)
        Next
        Return Crc32
    End Function

    ' The finished checksum is the complement of the running value.
    Public Function GetCrc32(ByVal Crc32 As Integer) As Integer
        Return Not Crc32
    End Function
End Module
