Imports ModbusDevice

' Starts the Modbus stand-in on a free loopback port and starts the program with its settings
' file pointing at it.
Public Class Device
    Implements IDisposable

    Public ReadOnly Server As New ModbusDeviceServer(0)

    Public Sub New()
        Server.Start()
        StartProgram({"0", "127.0.0.1", Server.Port.ToString(), "1000", "0"})
    End Sub

    ' A 32-bit value in two registers, high word first unless lowFirst.
    Private Sub PutBits(offset As Integer, bytes() As Byte, Optional lowFirst As Boolean = False)
        Dim Hi = BitConverter.ToInt16(bytes, 2), Lo = BitConverter.ToInt16(bytes, 0)
        Server.Registers(offset) = If(lowFirst, Lo, Hi)
        Server.Registers(offset + 1) = If(lowFirst, Hi, Lo)
    End Sub

    Public Sub PutFloat(offset As Integer, value As Single, Optional lowFirst As Boolean = False)
        PutBits(offset, BitConverter.GetBytes(value), lowFirst)
    End Sub

    Public Sub PutInt32(offset As Integer, value As Integer, Optional lowFirst As Boolean = False)
        PutBits(offset, BitConverter.GetBytes(value), lowFirst)
    End Sub

    Public Function GetFloat(offset As Integer, Optional lowFirst As Boolean = False) As Single
        Dim Hi = Server.Registers(If(lowFirst, offset + 1, offset)), Lo = Server.Registers(If(lowFirst, offset, offset + 1))
        Return BitConverter.ToSingle(BitConverter.GetBytes(Lo).Concat(BitConverter.GetBytes(Hi)).ToArray(), 0)
    End Function

    ' Clears the busy flag after a delay, as the unit does when its calculation ends.
    Public Sub ClearBusyAfter(offset As Integer, milliseconds As Integer)
        Dim Clear As New Threading.Thread(Sub()
                                              Threading.Thread.Sleep(milliseconds)
                                              PutFloat(offset, 0)
                                          End Sub)
        Clear.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Stop()
    End Sub
End Class
