''' <summary>
''' Checks that init, add and finish together give the standard CRC-32 check value.
''' </summary>
Public Class Crc32Tests

    <Fact>
    Public Sub GivesTheStandardCheckValue()
        Dim Crc As Integer = modCRC32.InitCrc32(&HEDB88320, -1)
        Crc = modCRC32.AddCrc32("123456789", Crc)
        Assert.Equal(&HCBF43926, modCRC32.GetCrc32(Crc))
    End Sub
End Class
