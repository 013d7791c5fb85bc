' A plain stand-in for the eRCM Express unit's config service on its config LAN (a device that
' is not here). It reads the request stream that the Client Configurator's SendData writes,
' keeps the unit's settings in memory and answers by connecting back to the configurator's
' listener with the layout its ParseDataFile reads. Nothing real is configured.

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class ConfigUnitServer

    Private Const ValidationHeader As String = "eRCM Express Client Configer"
    Private Const RequestLogFileFlag As Integer = -9999

    Private ReadOnly Listener As TcpListener
    Private ReadOnly AnswerAddress As String, AnswerPort As Integer

    ' The unit's state
    Public ReadOnly ViewerFiles As New List(Of KeyValuePair(Of String, Byte()))
    Public ActiveViewerFile As Integer
    Public Lan2Address As Byte() = {192, 168, 3, 201}, Lan2Subnet As Byte() = {255, 255, 255, 0}, Lan2Gateway As Byte() = {0, 0, 0, 0}
    Public Logging As Boolean
    Public FirmwareVersion As String = "1.0"
    Public ReadOnly Log As New List(Of String)

    Public Sub New(Optional listenAddress As String = "::1", Optional listenPort As Integer = 80, Optional answerAddress As String = "127.0.0.1", Optional answerPort As Integer = 80)
        Listener = New TcpListener(IPAddress.Parse(listenAddress), listenPort)
        Me.AnswerAddress = answerAddress
        Me.AnswerPort = answerPort
    End Sub

    Public ReadOnly Property ListenPort As Integer
        Get
            Return CType(Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        Listener.Start()
        Dim Accept As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        Accept.Start()
    End Sub

    Public Sub [Stop]()
        Listener.Stop()
    End Sub

    ' One request at a time: read it to its end, handle it, answer on a new connection.
    Private Sub AcceptLoop()
        Try
            Do
                Dim Request As New MemoryStream
                Using Client = Listener.AcceptTcpClient()
                    Client.GetStream().CopyTo(Request)
                End Using
                Dim Answer = Handle(Request.ToArray())
                SendAnswer(Answer)
            Loop
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
            ' Stopped
        End Try
    End Sub

    ' The configurator opens its listener just after sending, so the answer waits for it.
    Private Sub SendAnswer(answer As Byte())
        For Attempt As Integer = 1 To 20
            Thread.Sleep(100)
            Try
                Using Client As New TcpClient(AnswerAddress, AnswerPort)
                    Client.GetStream().Write(answer, 0, answer.Length)
                End Using
                Return
            Catch ex As SocketException
            End Try
        Next
        Console.Error.WriteLine("No listener at " & AnswerAddress & ":" & AnswerPort & " for the answer.")
    End Sub

    Public Function Handle(request As Byte()) As Byte()
        SyncLock Me
            Dim Reader As New BinaryReader(New MemoryStream(request), Encoding.Unicode)
            Try
                If ReadText(Reader) <> ValidationHeader Then Return Reply("02", "rejected: not the validation header")
                Dim Count = Reader.ReadInt32()
                If Count = RequestLogFileFlag Then Return Reply("06", "log file(s) sent")

                Dim Sent As New List(Of KeyValuePair(Of String, Byte()))
                For i As Integer = 1 To Count
                    Dim Size = Reader.ReadInt64()
                    Sent.Add(New KeyValuePair(Of String, Byte())(ReadText(Reader), Reader.ReadBytes(Size)))
                Next
                Dim Active = Reader.ReadInt32()
                Reader.ReadInt32() ' LAN 1, fixed
                Dim Address = Reader.ReadBytes(4), Subnet = Reader.ReadBytes(4), Gateway = Reader.ReadBytes(4)
                Dim FirmwareName As String = Nothing
                Dim FirmwareSize = Reader.ReadInt64()
                If FirmwareSize > 0 Then
                    FirmwareName = ReadText(Reader)
                    Reader.ReadBytes(FirmwareSize)
                End If
                Dim LoggingFlag = Reader.ReadInt32()
                Dim ClearViewerFiles = Reader.ReadBoolean()
                If LoggingFlag = -1 Then Return Reply("05", "current settings sent")

                If ClearViewerFiles Then ViewerFiles.Clear() : ActiveViewerFile = 0
                If Sent.Count > 0 Then
                    ViewerFiles.Clear()
                    ViewerFiles.AddRange(Sent)
                    ActiveViewerFile = Active
                End If
                If Address.Any(Function(b) b <> 0) Then Lan2Address = Address
                If Subnet.Any(Function(b) b <> 0) Then Lan2Subnet = Subnet
                If Gateway.Any(Function(b) b <> 0) Then Lan2Gateway = Gateway
                Logging = LoggingFlag = 1
                If FirmwareName IsNot Nothing Then FirmwareVersion = Path.GetFileNameWithoutExtension(FirmwareName)
                Return Reply("01", "applied " & Sent.Count & " viewer file(s), active " & ActiveViewerFile & ", LAN 2 " & Dotted(Lan2Address) & "/" & Dotted(Lan2Subnet) & " gateway " & Dotted(Lan2Gateway) & ", logging " & Logging & ", firmware " & FirmwareVersion)
            Catch ex As EndOfStreamException
                Return Reply("02", "rejected: the stream ends early")
            End Try
        End SyncLock
    End Function

    ' Logs the request, then writes the code and either the log file or the current settings.
    Private Function Reply(code As String, logLine As String) As Byte()
        Log.Add(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & code & " " & logLine)
        Dim Answer As New MemoryStream
        Dim Writer As New BinaryWriter(Answer)
        Writer.Write(Encoding.Unicode.GetBytes(code))
        If code = "06" Then
            Writer.Write(1)
            WriteFile(Writer, "unit.log", Encoding.UTF8.GetBytes(String.Join(vbCrLf, Log) & vbCrLf))
        Else
            Writer.Write(ViewerFiles.Count)
            For Each ViewerFile In ViewerFiles
                WriteFile(Writer, ViewerFile.Key, ViewerFile.Value)
            Next
            Writer.Write(Lan2Address)
            Writer.Write(Lan2Subnet)
            Writer.Write(Lan2Gateway)
            WriteText(Writer, "Firmware Version: " & FirmwareVersion & vbCr & "Kernel Version: stand-in")
            WriteText(Writer, "Server Configurator Version: stand-in")
            Writer.Write(True)
        End If
        Return Answer.ToArray()
    End Function

    Private Shared Function ReadText(reader As BinaryReader) As String
        Return Encoding.Unicode.GetString(reader.ReadBytes(reader.ReadInt32()))
    End Function

    Private Shared Sub WriteText(writer As BinaryWriter, text As String)
        Dim Bytes = Encoding.Unicode.GetBytes(text)
        writer.Write(Bytes.Length)
        writer.Write(Bytes)
    End Sub

    Private Shared Sub WriteFile(writer As BinaryWriter, name As String, data As Byte())
        writer.Write(CLng(data.Length))
        WriteText(writer, name)
        writer.Write(data)
    End Sub

    Public Shared Function Dotted(address As Byte()) As String
        Return String.Join(".", address)
    End Function
End Class
