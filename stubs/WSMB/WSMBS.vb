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
        Private Const MaxRead As Integer = 125
        Private Const MaxWrite As Integer = 123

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
            Return ReadRegisters(3, unitId, address, quantity, registers)
        End Function

        Public Function ReadInputRegisters(unitId As Byte, address As UShort, quantity As UShort, registers() As Short) As Result
            Return ReadRegisters(4, unitId, address, quantity, registers)
        End Function

        ' Sends registers(0 .. quantity-1) in frames of at most 123 registers.
        Public Function WriteMultipleRegisters(unitId As Byte, address As UShort, quantity As UShort, registers() As Short) As Result
            SyncLock gate
                Dim check = CheckArgs(quantity, registers)
                If check <> Result.Ok Then Return check
                For offset As Integer = 0 To quantity - 1 Step MaxWrite
                    Dim n = Math.Min(MaxWrite, quantity - offset)
                    Dim start = address + offset
                    If start > 65535 Then Return Fail(Result.IllegalDataAddress, "Illegal data address")
                    Dim request(5 + 2 * n) As Byte
                    request(0) = 16 : request(1) = Hi(start) : request(2) = Lo(start)
                    request(3) = 0 : request(4) = CByte(n) : request(5) = CByte(2 * n)
                    For i = 0 To n - 1
                        Dim v = registers(offset + i) And &HFFFF
                        request(6 + 2 * i) = Hi(v)
                        request(7 + 2 * i) = Lo(v)
                    Next
                    Dim reply() As Byte = Nothing
                    Dim r = Transact(unitId, request, reply)
                    If r <> Result.Ok Then Return r
                    If reply.Length <> 5 OrElse Word(reply, 1) <> start OrElse Word(reply, 3) <> n Then
                        Return Fail(Result.ResponseError, "Response does not echo address and quantity")
                    End If
                Next
                Return Result.Ok
            End SyncLock
        End Function

        Public Function GetLastErrorString() As String
            Return lastError
        End Function

        ' Two registers, high word first, hold one 32-bit value.
        Public Function RegistersToFloat(hiReg As Short, loReg As Short) As Single
            Return BitConverter.ToSingle(BitConverter.GetBytes(RegistersToInt32(hiReg, loReg)), 0)
        End Function

        Public Function RegistersToInt32(hiReg As Short, loReg As Short) As Integer
            Return (CInt(hiReg) << 16) Or (CInt(loReg) And &HFFFF)
        End Function

        ' Returns {high word, low word}.
        Public Function FloatToRegisters(value As Single) As Short()
            Dim bits = BitConverter.ToInt32(BitConverter.GetBytes(value), 0)
            Return New Short() {CShort(bits >> 16), ToShort(bits And &HFFFF)}
        End Function

        ' Fills registers(0 .. quantity-1) in place, in frames of at most 125 registers.
        Private Function ReadRegisters(functionCode As Byte, unitId As Byte, address As UShort, quantity As UShort, registers() As Short) As Result
            SyncLock gate
                Dim check = CheckArgs(quantity, registers)
                If check <> Result.Ok Then Return check
                For offset As Integer = 0 To quantity - 1 Step MaxRead
                    Dim n = Math.Min(MaxRead, quantity - offset)
                    Dim start = address + offset
                    If start > 65535 Then Return Fail(Result.IllegalDataAddress, "Illegal data address")
                    Dim reply() As Byte = Nothing
                    Dim r = Transact(unitId, New Byte() {functionCode, Hi(start), Lo(start), 0, CByte(n)}, reply)
                    If r <> Result.Ok Then Return r
                    If reply.Length <> 2 + 2 * n OrElse reply(1) <> 2 * n Then
                        Return Fail(Result.ResponseError, "Wrong byte count in response")
                    End If
                    For i = 0 To n - 1
                        registers(offset + i) = ToShort(Word(reply, 2 + 2 * i))
                    Next
                Next
                Return Result.Ok
            End SyncLock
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
                If answer(1) = (pdu(0) Or &H80) Then Return ExceptionResult(answer(2))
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

        Private Function CheckArgs(quantity As UShort, registers() As Short) As Result
            If quantity = 0 Then Return Fail(Result.IllegalDataValue, "Quantity must be at least 1")
            If registers Is Nothing OrElse registers.Length < quantity Then Return Fail(Result.IllegalDataValue, "Register array is shorter than the quantity")
            Return Result.Ok
        End Function

        Private Function ExceptionResult(code As Byte) As Result
            Select Case code
                Case 1 : Return Fail(Result.IllegalFunction, "Illegal function")
                Case 2 : Return Fail(Result.IllegalDataAddress, "Illegal data address")
                Case 3 : Return Fail(Result.IllegalDataValue, "Illegal data value")
                Case 4 : Return Fail(Result.SlaveDeviceFailure, "Slave device failure")
                Case Else : Return Fail(Result.ResponseError, "Modbus exception code " & code)
            End Select
        End Function

        Private Function Fail(r As Result, reason As String) As Result
            lastError = reason
            Return r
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

        Private Shared Function Hi(v As Integer) As Byte
            Return CByte((v >> 8) And &HFF)
        End Function

        Private Shared Function Lo(v As Integer) As Byte
            Return CByte(v And &HFF)
        End Function

        Private Shared Function Word(data() As Byte, index As Integer) As Integer
            Return CInt(data(index)) * 256 + data(index + 1)
        End Function

        Private Shared Function ToShort(v As Integer) As Short
            Return CShort(If(v > 32767, v - 65536, v))
        End Function
    End Class

End Namespace
