' Stand-in replacement for the commercial Modbus TCP control the program was written against.
' Only the members the program calls are here. It speaks real Modbus TCP (functions 3, 4 and 16)
' and splits long requests into frames the protocol allows.

Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Namespace WSMBT

    Public Enum Result
        Ok = 0
        IllegalFunction = 1
        IllegalDataAddress = 2
        IllegalDataValue = 3
        SlaveDeviceFailure = 4
        ConnectionFailed = 10
        NotConnected = 11
        Timeout = 12
        ResponseError = 13
    End Enum

    Public Enum Mode
        Master = 0
    End Enum

    Public Class WSMBTControl
        Private ReadOnly gate As New Object
        Private client As TcpClient
        Private stream As NetworkStream
        Private transactionId As Integer
        Private lastError As String = ""

        Public Property Mode As Mode
        Public Property ConnectTimeout As Integer = 1000
        Public Property ResponseTimeout As Integer = 1000

        ' Connects to a host name or an IPv4/IPv6 literal; an open connection is closed first.
        Public Function Connect(address As String, port As Integer) As Result
            SyncLock gate
                CloseConnection()
                Dim c As TcpClient = Nothing
                Try
                    Dim ip As IPAddress = Nothing
                    If Not IPAddress.TryParse(address, ip) Then
                        Dim ips = Dns.GetHostAddresses(address)
                        If ips.Length = 0 Then Return Fail(Result.ConnectionFailed, "Host not found")
                        ip = If(ips.FirstOrDefault(Function(a) a.AddressFamily = AddressFamily.InterNetwork), ips(0))
                    End If
                    c = New TcpClient(ip.AddressFamily)
                    Dim pending = c.BeginConnect(ip, port, Nothing, Nothing)
                    If Not pending.AsyncWaitHandle.WaitOne(Ms(ConnectTimeout)) Then
                        c.Close()
                        Return Fail(Result.Timeout, "Connect timeout")
                    End If
                    c.EndConnect(pending)
                    c.NoDelay = True
                    client = c
                    stream = c.GetStream()
                    Return Result.Ok
                Catch ex As Exception
                    If c IsNot Nothing Then c.Close()
                    Return Fail(Result.ConnectionFailed, ex.Message)
                End Try
            End SyncLock
        End Function

        Public Sub Close()
            SyncLock gate
                CloseConnection()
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

        ' Sends one request PDU and returns the reply PDU (function code first).
        Private Function Transact(unitId As Byte, pdu() As Byte, ByRef reply() As Byte) As Result
            If client Is Nothing Then Return Fail(Result.NotConnected, "Not connected")
            transactionId = (transactionId + 1) And &HFFFF
            Dim frame(6 + pdu.Length) As Byte
            frame(0) = Hi(transactionId) : frame(1) = Lo(transactionId)
            frame(4) = Hi(pdu.Length + 1) : frame(5) = Lo(pdu.Length + 1)
            frame(6) = unitId
            Array.Copy(pdu, 0, frame, 7, pdu.Length)
            Dim deadline = DateTime.UtcNow.AddMilliseconds(Ms(ResponseTimeout))
            Try
                stream.Write(frame, 0, frame.Length)
                Do
                    Dim header = ReadExact(7, deadline, False)
                    Dim length = Word(header, 4)
                    If length < 2 OrElse length > 254 Then
                        CloseConnection()
                        Return Fail(Result.ResponseError, "Malformed response frame")
                    End If
                    Dim body = ReadExact(length - 1, deadline, True)
                    ' A reply with another transaction id is a late answer to an earlier request.
                    If Word(header, 0) <> transactionId Then Continue Do
                    If header(6) <> unitId Then Return Fail(Result.ResponseError, "Unit id mismatch in response")
                    If body(0) = (pdu(0) Or &H80) AndAlso body.Length >= 2 Then Return ModbusFrames.ExceptionReply(body(1), AddressOf Fail)
                    If body(0) <> pdu(0) Then Return Fail(Result.ResponseError, "Function code mismatch in response")
                    reply = body
                    Return Result.Ok
                Loop
            Catch ex As TimeoutException
                Return Fail(Result.Timeout, "Response timeout")
            Catch ex As Exception
                CloseConnection()
                Return Fail(Result.ConnectionFailed, ex.Message)
            End Try
        End Function

        ' Reads exactly count bytes before the deadline. A timeout in the middle of a frame
        ' drops the connection, since the byte stream can no longer be trusted.
        Private Function ReadExact(count As Integer, deadline As DateTime, midFrame As Boolean) As Byte()
            Dim buffer(count - 1) As Byte
            Dim got = 0
            While got < count
                Dim left = (deadline - DateTime.UtcNow).TotalMilliseconds
                If left <= 0 OrElse Not client.Client.Poll(CInt(Math.Min(left * 1000, Integer.MaxValue)), SelectMode.SelectRead) Then
                    If got > 0 OrElse midFrame Then CloseConnection()
                    Throw New TimeoutException()
                End If
                Dim n = stream.Read(buffer, got, count - got)
                If n = 0 Then Throw New IOException("Connection closed by the device")
                got += n
            End While
            Return buffer
        End Function

        Private Sub CloseConnection()
            If client IsNot Nothing Then client.Close()
            client = Nothing
            stream = Nothing
        End Sub

        Private Function Fail(code As Integer, reason As String) As Result
            lastError = reason
            Return CType(code, Result)
        End Function

        ' A timeout of 0 or less (an unset setting) means the default of one second.
        Private Shared Function Ms(timeout As Integer) As Integer
            Return If(timeout > 0, timeout, 1000)
        End Function
    End Class

End Namespace
