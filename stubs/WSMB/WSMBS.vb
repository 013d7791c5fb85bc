' Stand-in replacement for the commercial Modbus serial RTU control the program was written against.
' Only the members the program calls are here. It speaks real Modbus RTU (functions 3, 4 and 16,
' CRC-16 low byte first) and splits long requests into frames the protocol allows.

Namespace WSMBS

    Public Enum Result
        Ok = 0
        IllegalFunction = 1
        IllegalDataAddress = 2
        IllegalDataValue = 3
        SlaveDeviceFailure = 4
        PortError = 10
        NotOpen = 11
        Timeout = 12
        ResponseError = 13
        CrcError = 14
    End Enum

    Public Enum Mode
        RTU = 0
    End Enum

    Public Enum Parity
        None = 0
        Odd = 1
        Even = 2
    End Enum

    Public Class WSMBSControl
        Private ReadOnly gate As New Object
        Private port As System.IO.Ports.SerialPort
        Private lastError As String = ""

        Public Property Mode As Mode
        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property StopBits As Integer = 1
        Public Property Parity As Parity = Parity.None
        Public Property ResponseTimeout As Integer = 1000

        ' Opens the port with 8 data bits; an open port is closed first.
        Public Function Open() As Result
            SyncLock gate
                ClosePort()
                Try
                    Dim p As System.IO.Ports.Parity
                    Select Case Parity
                        Case Parity.Odd : p = System.IO.Ports.Parity.Odd
                        Case Parity.Even : p = System.IO.Ports.Parity.Even
                        Case Else : p = System.IO.Ports.Parity.None
                    End Select
                    Dim s = If(StopBits = 2, System.IO.Ports.StopBits.Two, System.IO.Ports.StopBits.One)
                    port = New System.IO.Ports.SerialPort(PortName, BaudRate, p, 8, s)
                    port.Open()
                    Return Result.Ok
                Catch ex As Exception
                    ClosePort()
                    Return Fail(Result.PortError, ex.Message)
                End Try
            End SyncLock
        End Function

        Public Sub Close()
            SyncLock gate
                ClosePort()
            End SyncLock
        End Sub

        Public Function ReadHoldingRegisters(unitId As Byte, address As UShort, quantity As UShort, registers() As Short) As Result
            SyncLock gate
                Return ModbusFrames.ReadRegisters(3, unitId, address, quantity, registers, AddressOf Transact, AddressOf Fail)
            End SyncLock
        End Function

        Public Function ReadInputRegisters(unitId As Byte, address As UShort, quantity As UShort, registers() As Short) As Result
            SyncLock gate
                Return ModbusFrames.ReadRegisters(4, unitId, address, quantity, registers, AddressOf Transact, AddressOf Fail)
            End SyncLock
        End Function

        Public Function WriteMultipleRegisters(unitId As Byte, address As UShort, quantity As UShort, registers() As Short) As Result
            SyncLock gate
                Return ModbusFrames.WriteRegisters(unitId, address, quantity, registers, AddressOf Transact, AddressOf Fail)
            End SyncLock
        End Function

        Public Function GetLastErrorString() As String
            Return lastError
        End Function

        Public Function RegistersToFloat(hiReg As Short, loReg As Short) As Single
            Return ModbusFrames.RegistersToFloat(hiReg, loReg)
        End Function

        Public Function RegistersToInt32(hiReg As Short, loReg As Short) As Integer
            Return ModbusFrames.RegistersToInt32(hiReg, loReg)
        End Function

        Public Function FloatToRegisters(value As Single) As Short()
            Return ModbusFrames.FloatToRegisters(value)
        End Function

        ' Sends one RTU frame (unit id, PDU, CRC) and returns the reply PDU (function code first).
        Private Function Transact(unitId As Byte, pdu() As Byte, ByRef reply() As Byte) As Result
            If port Is Nothing OrElse Not port.IsOpen Then Return Fail(Result.NotOpen, "Port not open")
            Dim frame(pdu.Length + 2) As Byte
            frame(0) = unitId
            Array.Copy(pdu, 0, frame, 1, pdu.Length)
            Dim crc = Crc16(frame, pdu.Length + 1)
            frame(pdu.Length + 1) = Lo(crc) : frame(pdu.Length + 2) = Hi(crc)
            Dim deadline = DateTime.UtcNow.AddMilliseconds(If(ResponseTimeout > 0, ResponseTimeout, 1000))
            Try
                port.DiscardInBuffer()
                port.Write(frame, 0, frame.Length)
                ' Unit id, function code and one more byte tell how long the whole reply is.
                Dim head = ReadExact(3, deadline)
                Dim total As Integer
                If (head(1) And &H80) <> 0 Then
                    total = 5
                ElseIf head(1) = 16 Then
                    total = 8
                Else
                    total = 5 + head(2)
                End If
                Dim answer(total - 1) As Byte
                Array.Copy(head, answer, 3)
                Array.Copy(ReadExact(total - 3, deadline), 0, answer, 3, total - 3)
                If Crc16(answer, total - 2) <> answer(total - 2) + 256 * CInt(answer(total - 1)) Then
                    Return Fail(Result.CrcError, "CRC error in response")
                End If
                If answer(0) <> unitId Then Return Fail(Result.ResponseError, "Unit id mismatch in response")
                If answer(1) = (pdu(0) Or &H80) Then Return ModbusFrames.ExceptionReply(answer(2), AddressOf Fail)
                If answer(1) <> pdu(0) Then Return Fail(Result.ResponseError, "Function code mismatch in response")
                reply = New Byte(total - 4) {}
                Array.Copy(answer, 1, reply, 0, total - 3)
                Return Result.Ok
            Catch ex As TimeoutException
                Return Fail(Result.Timeout, "Response timeout")
            Catch ex As Exception
                Return Fail(Result.ResponseError, ex.Message)
            End Try
        End Function

        Private Function ReadExact(count As Integer, deadline As DateTime) As Byte()
            Dim buffer(count - 1) As Byte
            Dim got = 0
            While got < count
                Dim left = CInt((deadline - DateTime.UtcNow).TotalMilliseconds)
                If left <= 0 Then Throw New TimeoutException()
                port.ReadTimeout = left
                got += port.Read(buffer, got, count - got)
            End While
            Return buffer
        End Function

        Private Sub ClosePort()
            Try
                If port IsNot Nothing Then port.Close()
            Catch
            End Try
            port = Nothing
        End Sub

        Private Function Fail(code As Integer, reason As String) As Result
            lastError = reason
            Return CType(code, Result)
        End Function

        ' Modbus CRC-16: polynomial &HA001 (reflected), initial value &HFFFF.
        Private Shared Function Crc16(data() As Byte, length As Integer) As Integer
            Dim crc = &HFFFF
            For i = 0 To length - 1
                crc = crc Xor data(i)
                For b = 1 To 8
                    crc = If((crc And 1) <> 0, (crc >> 1) Xor &HA001, crc >> 1)
                Next
            Next
            Return crc
        End Function
    End Class

End Namespace
