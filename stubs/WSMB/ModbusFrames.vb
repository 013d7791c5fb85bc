' What the Modbus TCP and RTU replacements share: the requests of functions 3, 4 and 16, split
' into frames the protocol allows, the exception replies and the register conversions. Each
' control hands in how it exchanges one request for its reply, and how it records a failure.

Friend Delegate Function Exchange(unitId As Byte, pdu() As Byte, ByRef reply() As Byte) As Integer
Friend Delegate Function Failure(code As Integer, reason As String) As Integer

Friend Module ModbusFrames

    Private Const MaxRead As Integer = 125
    Private Const MaxWrite As Integer = 123
    Friend Const IllegalDataAddress As Integer = 2
    Friend Const IllegalDataValue As Integer = 3
    Friend Const ResponseError As Integer = 13

    ' Fills registers(0 .. quantity-1) in place, in frames of at most 125 registers.
    Friend Function ReadRegisters(functionCode As Byte, unitId As Byte, address As Integer, quantity As Integer, registers() As Short, exchange As Exchange, fail As Failure) As Integer
        If quantity = 0 OrElse registers Is Nothing OrElse registers.Length < quantity Then Return fail(IllegalDataValue, "Quantity is 0 or more than the register array holds")
        For offset As Integer = 0 To quantity - 1 Step MaxRead
            Dim n = Math.Min(MaxRead, quantity - offset)
            Dim start = address + offset
            If start > 65535 Then Return fail(IllegalDataAddress, "Illegal data address")
            Dim reply() As Byte = Nothing
            Dim r = exchange(unitId, New Byte() {functionCode, Hi(start), Lo(start), 0, CByte(n)}, reply)
            If r <> 0 Then Return r
            If reply.Length <> 2 + 2 * n OrElse reply(1) <> 2 * n Then Return fail(ResponseError, "Wrong byte count in response")
            For i = 0 To n - 1
                registers(offset + i) = ToShort(Word(reply, 2 + 2 * i))
            Next
        Next
        Return 0
    End Function

    ' Sends registers(0 .. quantity-1) in frames of at most 123 registers.
    Friend Function WriteRegisters(unitId As Byte, address As Integer, quantity As Integer, registers() As Short, exchange As Exchange, fail As Failure) As Integer
        If quantity = 0 OrElse registers Is Nothing OrElse registers.Length < quantity Then Return fail(IllegalDataValue, "Quantity is 0 or more than the register array holds")
        For offset As Integer = 0 To quantity - 1 Step MaxWrite
            Dim n = Math.Min(MaxWrite, quantity - offset)
            Dim start = address + offset
            If start > 65535 Then Return fail(IllegalDataAddress, "Illegal data address")
            Dim request(5 + 2 * n) As Byte
            request(0) = 16 : request(1) = Hi(start) : request(2) = Lo(start)
            request(3) = 0 : request(4) = CByte(n) : request(5) = CByte(2 * n)
            For i = 0 To n - 1
                request(6 + 2 * i) = Hi(registers(offset + i))
                request(7 + 2 * i) = Lo(registers(offset + i))
            Next
            Dim reply() As Byte = Nothing
            Dim r = exchange(unitId, request, reply)
            If r <> 0 Then Return r
            If reply.Length <> 5 OrElse Word(reply, 1) <> start OrElse Word(reply, 3) <> n Then Return fail(ResponseError, "Response does not echo address and quantity")
        Next
        Return 0
    End Function

    ' An exception reply's code, 1 to 4, is also the control's Result for it.
    Friend Function ExceptionReply(code As Byte, fail As Failure) As Integer
        Dim Reasons = {"Illegal function", "Illegal data address", "Illegal data value", "Slave device failure"}
        If code >= 1 AndAlso code <= 4 Then Return fail(code, Reasons(code - 1))
        Return fail(ResponseError, "Modbus exception code " & code)
    End Function

    ' Two registers, high word first, hold one 32-bit value.
    Friend Function RegistersToInt32(hiReg As Short, loReg As Short) As Integer
        Return (CInt(hiReg) << 16) Or (CInt(loReg) And &HFFFF)
    End Function

    Friend Function RegistersToFloat(hiReg As Short, loReg As Short) As Single
        Return BitConverter.ToSingle(BitConverter.GetBytes(RegistersToInt32(hiReg, loReg)), 0)
    End Function

    ' Returns {high word, low word}.
    Friend Function FloatToRegisters(value As Single) As Short()
        Dim bits = BitConverter.ToInt32(BitConverter.GetBytes(value), 0)
        Return New Short() {CShort(bits >> 16), ToShort(bits And &HFFFF)}
    End Function

    Friend Function Hi(v As Integer) As Byte
        Return CByte((v >> 8) And &HFF)
    End Function

    Friend Function Lo(v As Integer) As Byte
        Return CByte(v And &HFF)
    End Function

    Friend Function Word(data() As Byte, index As Integer) As Integer
        Return CInt(data(index)) * 256 + data(index + 1)
    End Function

    Friend Function ToShort(v As Integer) As Short
        Return CShort(If(v > 32767, v - 65536, v))
    End Function
End Module
