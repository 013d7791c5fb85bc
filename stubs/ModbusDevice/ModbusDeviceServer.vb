' A plain stand-in for the controller: a Modbus TCP register store, nothing computed.
' Functions 3 and 4 read the same 65536 registers, function 16 writes them.

Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class ModbusDeviceServer
    Private Const MaxRead As Integer = 125
    Private Const MaxWrite As Integer = 123

    Public ReadOnly Registers(65535) As Short

    Private ReadOnly requestedPort As Integer
    Private ReadOnly address As String
    Private ReadOnly clients As New List(Of TcpClient)
    Private listener As TcpListener

    Public Sub New(Optional port As Integer = 502, Optional address As String = "127.0.0.1")
        requestedPort = port
        Me.address = address
    End Sub

    ' The bound port (useful when 0 was asked for).
    Public ReadOnly Property Port As Integer
        Get
            If listener Is Nothing Then Return requestedPort
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        listener = New TcpListener(IPAddress.Parse(address), requestedPort)
        listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start(listener)
    End Sub

    Public Sub [Stop]()
        If listener IsNot Nothing Then listener.Stop()
        SyncLock clients
            For Each c In clients
                c.Close()
            Next
            clients.Clear()
        End SyncLock
    End Sub

    Private Sub AcceptLoop(state As Object)
        Dim l = CType(state, TcpListener)
        Try
            Do
                Dim c = l.AcceptTcpClient()
                SyncLock clients
                    clients.Add(c)
                End SyncLock
                Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
                t.Start(c)
            Loop
        Catch ex As SocketException
            ' The listener was stopped.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    ' Answers MBAP frames until the client goes away.
    Private Sub Serve(state As Object)
        Dim c = CType(state, TcpClient)
        Try
            Dim s = c.GetStream()
            Do
                Dim header = ReadExact(s, 7)
                If header Is Nothing Then Exit Do
                Dim length = Word(header, 4)
                If length < 2 OrElse length > 254 Then Exit Do
                Dim pdu = ReadExact(s, length - 1)
                If pdu Is Nothing Then Exit Do
                Dim answer = Handle(pdu)
                Dim frame(6 + answer.Length) As Byte
                Array.Copy(header, frame, 4)
                frame(4) = CByte((answer.Length + 1) >> 8)
                frame(5) = CByte((answer.Length + 1) And &HFF)
                frame(6) = header(6)
                Array.Copy(answer, 0, frame, 7, answer.Length)
                s.Write(frame, 0, frame.Length)
            Loop
        Catch ex As Exception
            ' The connection broke or the server was stopped.
        Finally
            SyncLock clients
                clients.Remove(c)
            End SyncLock
            c.Close()
        End Try
    End Sub

    ' Returns the reply PDU for one request PDU.
    Private Function Handle(pdu() As Byte) As Byte()
        Dim fc = pdu(0)
        Select Case fc
            Case 3, 4
                If pdu.Length <> 5 Then Return Fault(fc, 3)
                Dim start = Word(pdu, 1), qty = Word(pdu, 3)
                If qty < 1 OrElse qty > MaxRead Then Return Fault(fc, 3)
                If start + qty > Registers.Length Then Return Fault(fc, 2)
                Dim answer(1 + 2 * qty) As Byte
                answer(0) = fc
                answer(1) = CByte(2 * qty)
                SyncLock Registers
                    For i = 0 To qty - 1
                        Dim v = Registers(start + i) And &HFFFF
                        answer(2 + 2 * i) = CByte(v >> 8)
                        answer(3 + 2 * i) = CByte(v And &HFF)
                    Next
                End SyncLock
                Return answer
            Case 16
                If pdu.Length < 6 Then Return Fault(fc, 3)
                Dim start = Word(pdu, 1), qty = Word(pdu, 3)
                If qty < 1 OrElse qty > MaxWrite OrElse pdu(5) <> 2 * qty OrElse pdu.Length <> 6 + 2 * qty Then Return Fault(fc, 3)
                If start + qty > Registers.Length Then Return Fault(fc, 2)
                SyncLock Registers
                    For i = 0 To qty - 1
                        Dim v = Word(pdu, 6 + 2 * i)
                        Registers(start + i) = CShort(If(v > 32767, v - 65536, v))
                    Next
                End SyncLock
                Return New Byte() {fc, pdu(1), pdu(2), pdu(3), pdu(4)}
            Case Else
                Return Fault(fc, 1)
        End Select
    End Function

    Private Shared Function Fault(fc As Byte, code As Byte) As Byte()
        Return New Byte() {CByte(fc Or &H80), code}
    End Function

    Private Shared Function Word(data() As Byte, index As Integer) As Integer
        Return CInt(data(index)) * 256 + data(index + 1)
    End Function

    ' Reads exactly count bytes, or returns Nothing when the client closed the connection.
    Private Shared Function ReadExact(s As NetworkStream, count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim got = 0
        While got < count
            Dim n = s.Read(buffer, got, count - got)
            If n = 0 Then Return Nothing
            got += n
        End While
        Return buffer
    End Function
End Class
