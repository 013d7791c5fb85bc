Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Public Class frmNORLETECCustomClientConfigurator
    ''' <summary>
    ''' CloseUp is set by the FormClosing handler and polled by listenerThread to end its accept
    ''' loop. Resp holds the status text that ParseDataFile builds from the device's reply and that
    ''' Timer1 later copies into lblStatus.
    ''' </summary>
    Private CloseUp As Boolean = False, Resp As String
    ''' <summary>
    ''' These Curr fields are written by ParseDataFile on the listener thread and read only by
    ''' Timer1 on the UI thread. cmdSend_Click clears them before each send so values from an
    ''' earlier reply are not shown again.
    ''' </summary>
    Private CurrLAN2IP As String, CurrLAN2Subnet As String, CurrLAN2Gateway As String, CurreRCMExpressVersion As String
    ''' <summary>
    ''' OkToShowCurrentInfo passes control back to the UI. It is set when a reply has been parsed,
    ''' when a send fails, or when the log wait times out. Timer1 then refreshes the controls,
    ''' re-enables the form and resets the flag. SkipSendingMsgWarning is true only during the
    ''' automatic send from Load.
    ''' </summary>
    Private CurrViewerFiles() As String, CurrlogFiles() As String, OkToShowCurrentInfo As Boolean, SkipSendingMsgWarning As Boolean, CurrRunningStatus As Boolean
    Private CurrKernelVersion As String, CurrServerConfigVersion As String
    ''' <summary>
    ''' Holds the path of the temp file with the last received reply. Each new connection deletes
    ''' the previous file and gets a fresh one.
    ''' </summary>
    Private tmpDatafile As String
    ''' <summary>
    ''' Sent at the start of every request, prefixed by its byte length.
    ''' </summary>
    Private Const ValidationHeader As String = "eRCM Express Client Configer"
    ''' <summary>
    ''' Written in place of the viewer-file count when SendData is asked for log files.
    ''' </summary>
    Private Const RequestLogFileFlag As Integer = -9999
    ''' <summary>
    ''' RequestToGetLogFile is raised by cmdDownloadLogFiles_Click and lowered either by
    ''' ParseDataFile on a log reply or by the 15 second wait. The two temp folders hold the files
    ''' received from the device.
    ''' </summary>
    Private RequestToGetLogFile As Boolean, TmpPathForViewerFilesWithSlash As String = System.IO.Path.GetTempPath & "ercm_express\viewer files\", TmpPathForLogFilesWithSlash As String = System.IO.Path.GetTempPath & "ercm_express\log files\"
    ''' <summary>
    ''' False during the first send from Load, so SendData writes -1 in the logging field instead of
    ''' the checkbox state.
    ''' </summary>
    Private DoneLoading As Boolean
    Public InitSendDataFailed As Boolean

    ''' <summary>
    ''' Empties both temp folders and sends an initial request with the confirmation suppressed. It
    ''' then starts Timer2 as a reply timeout and starts the listener that receives the device's
    ''' answer.
    ''' </summary>
    Private Sub frmClientConfigurator_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Not System.IO.Directory.Exists(TmpPathForViewerFilesWithSlash) Then System.IO.Directory.CreateDirectory(TmpPathForViewerFilesWithSlash)
            For Each File As String In System.IO.Directory.GetFiles(TmpPathForViewerFilesWithSlash)
                System.IO.File.Delete(File)
            Next
            If Not System.IO.Directory.Exists(TmpPathForLogFilesWithSlash) Then System.IO.Directory.CreateDirectory(TmpPathForLogFilesWithSlash)
            For Each File As String In System.IO.Directory.GetFiles(TmpPathForLogFilesWithSlash)
                System.IO.File.Delete(File)
            Next
        Catch ex As Exception
            ' After this message the handler still runs the steps below.
            MsgBox("Could not create temp directory to store viewer files: " & ex.Message)
            Me.Close()
        End Try

        ' The send goes through the button handler so that it gets the same field reset and form
        ' disabling. The flag is raised only around this call, so later clicks by the user still
        ' ask for confirmation.
        SkipSendingMsgWarning = True : cmdSend.PerformClick() : SkipSendingMsgWarning = False
        ' SendData sets InitSendDataFailed only when this automatic send fails, after it has
        ' already closed the form. Neither the timer nor the listener is started in that case.
        If InitSendDataFailed Then Exit Sub
        ' Timer2 stays enabled until the listener accepts a connection. If it ticks first, no
        ' reply came and the form closes.
        Timer2.Enabled = True
        ' The accept loop runs on its own thread so the form stays responsive while waiting for
        ' the device to connect back.
        Dim TheThread As New Thread(AddressOf Me.listenerThread)
        TheThread.Start()
        ' From here on, SendData sends the real chkLogMsgs state instead of -1.
        DoneLoading = True
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' Disabled first so the timeout message is shown only once.
        Timer2.Enabled = False
        MsgBox("Unable to receive a response from ERCM Express. Make sure you are correctly connected to LAN 1 (Config LAN).")
        ' A disabled form ignores Close under Mono, and cmdSend_Click disabled it.
        Me.Enabled = True : Me.Close()
    End Sub
    ''' <summary>
    ''' One handler serves all nine browse buttons; comparing the sender picks the text box that
    ''' receives the path. The ShowDialog result is not checked, so whatever FileName holds is
    ''' copied even after Cancel.
    ''' </summary>
    Private Sub cmdViewerFileBrowse_Click(sender As Object, e As EventArgs) Handles cmdViewerFileBrowse1.Click, cmdViewerFileBrowse2.Click, cmdViewerFileBrowse3.Click, cmdViewerFileBrowse4.Click, cmdViewerFileBrowse5.Click, cmdViewerFileBrowse6.Click, cmdViewerFileBrowse7.Click, cmdViewerFileBrowse8.Click, cmdViewerFileBrowse9.Click
        Dim ThisButton As Button = sender
        ' Limits the choice to .rvf files, the same extension SendData requires before it sends a
        ' file.
        OpenFileDialog1.Filter = "eRCM Viewer Files (*.rvf)|*.rvf"
        OpenFileDialog1.ShowDialog()

        If ThisButton Is cmdViewerFileBrowse1 Then txtViewerFile1.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse2 Then txtViewerFile2.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse3 Then txtViewerFile3.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse4 Then txtViewerFile4.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse5 Then txtViewerFile5.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse6 Then txtViewerFile6.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse7 Then txtViewerFile7.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse8 Then txtViewerFile8.Text = OpenFileDialog1.FileName
        If ThisButton Is cmdViewerFileBrowse9 Then txtViewerFile9.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub cmdFirmwareSelect_Click(sender As Object, e As EventArgs) Handles cmdFirmwareSelect.Click
        ' SendData later takes the checksum from the text between the first underscore and the
        ' first dot of the chosen file's name.
        OpenFileDialog1.Filter = "NORLETEC Firmware File (*.exe)|*.exe"
        OpenFileDialog1.ShowDialog()
        txtFirmware.Text = OpenFileDialog1.FileName
    End Sub
    Private Sub cmdSend_Click(sender As Object, e As EventArgs) Handles cmdSend.Click
        ' The warning is skipped only for the automatic send from Load.
        If SkipSendingMsgWarning = False Then
            If MsgBox("Verify compressor is off or off line or in idle mode, otherwise serious issues could occur. Continue?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        End If
        Resp = "" : CurrLAN2IP = "" : CurrLAN2Subnet = "" : CurrLAN2Gateway = "" : CurreRCMExpressVersion = "" : CurrRunningStatus = False
        ' Gives two empty slots, which Timer1 skips because they are Nothing, so the list can be
        ' redrawn before any reply arrives.
        ReDim CurrViewerFiles(1)
        ReDim CurrlogFiles(1)
        ' The form stays disabled until Timer1 sees OkToShowCurrentInfo. DoEvents repaints the
        ' status text before the blocking network send starts.
        Me.Enabled = False : Me.Cursor = Cursors.WaitCursor : lblStatus.Text = "Working..." : Application.DoEvents()
        SendData()
    End Sub
    ''' <summary>
    ''' Reads the whole file, turns it into Base64 text and runs the modCRC32 routines over that
    ''' text. It returns True only when the decimal text of the result equals FileChkSum exactly.
    ''' </summary>
    Public Function VerifiedSelfExtrator(ByVal FileChkSum As String, ByVal FileDir As String) As Boolean
        'Lets get the file into a byte array to apply the CRC check
        Dim Crc As Integer, fileData() As Byte, FileVerification As String
        Using fs As FileStream = File.OpenRead(FileDir)
            ' The upper bound Length - 1 makes the array exactly as long as the file; an empty
            ' file gives an empty array.
            ReDim fileData(fs.Length - 1)
            ' The whole file is taken with a single Read call.
            fs.Read(fileData, 0, fileData.Length)
        End Using
        'Lets convert the file to a string to compare with CRC
        FileVerification = Convert.ToBase64String(fileData)
        'Lets start the CRC
        Crc = modCRC32.InitCrc32(-416694972, -1)
        ' The checksum is computed over the Base64 text, not over the raw bytes, so an expected
        ' value must be produced the same way to match.
        Crc = modCRC32.AddCrc32(FileVerification, Crc)
        'If the Crc matches the given checksum then return a true, else false.
        If CStr(modCRC32.GetCrc32(Crc)) = FileChkSum Then
            ' The match is a string comparison, so FileChkSum must be exactly the CStr form of the
            ' number: no leading zeros and no hex.
            VerifiedSelfExtrator = True
        Else
            VerifiedSelfExtrator = False
        End If
    End Function
    ''' <summary>
    ''' Each connection accepted here carries one reply from the device. The loop reads it to the
    ''' end into a temp file and then parses it. The loop runs until CloseUp is set, or until any
    ''' exception ends the thread.
    ''' </summary>
    Public Sub listenerThread()
        Dim server As TcpListener = Nothing, client As TcpClient = Nothing
        Try
            ' Listens on port 80 on every local interface; the device connects back to this port
            ' after SendData.
            server = New TcpListener(IPAddress.Any, 80)
            Dim stream As NetworkStream
            Dim bufferSize As Integer = 1024, bytesRead As Integer
            ' The declared upper bound gives 1025 bytes, of which at most 1024 are filled per
            ' Read.
            Dim buffer(bufferSize) As Byte

            server.Start()
            Do
                ' Pending is polled instead of blocking in AcceptTcpClient, so the loop can notice
                ' CloseUp between connections.
                If server.Pending Then
                    client = server.AcceptTcpClient()
                    If client.Connected Then
                        ' A connection means the device answered, so the timeout is cancelled.
                        Timer2.Enabled = False
                        If File.Exists(tmpDatafile) Then File.Delete(tmpDatafile)
                        ' GetTempFileName creates a new empty file, which OpenOrCreate then
                        ' reuses.
                        tmpDatafile = System.IO.Path.GetTempFileName
                        stream = client.GetStream()
                        Using binaryWriter As New BinaryWriter(File.Open(tmpDatafile, FileMode.OpenOrCreate, FileAccess.Write))
                            While True
                                ' Read returns 0 only when the device closes its side, so the
                                ' whole reply is on disk before parsing starts.
                                bytesRead = stream.Read(buffer, 0, bufferSize)
                                If bytesRead = 0 Then
                                    Exit While
                                End If
                                binaryWriter.Write(buffer, 0, bytesRead)
                            End While
                        End Using
                        ' Parsing runs on this thread and only sets fields and flags; Timer1 moves
                        ' the results into the controls.
                        ParseDataFile()
                        stream.Close() : client.Close()
                    End If
                End If
            Loop Until CloseUp = True
            ' Reached only after CloseUp is set. FormClosing sleeps 500 ms so this loop can get
            ' here.
            server.Stop()
        Catch ex As Exception
            ' Any failure ends the thread, so no further replies are received while the form stays
            ' open.
            If client IsNot Nothing Then client.Close()
            If server IsNot Nothing Then server.Stop()
            MsgBox("listenerThread exception caught: " & ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Builds the whole request in memory and writes it in one go; the answer arrives on a separate
    ''' connection handled by listenerThread. The layout is: Int32 header length, then the UTF-16
    ''' header, then an Int32 file count (or the log flag, which ends the request). Then come the
    ''' file records, an Int32 active index, an Int32 zero, three 4-byte addresses, a firmware
    ''' record or Int64 zero, an Int32 logging value and a one-byte clear flag.
    ''' </summary>
    Private Sub SendData()
        Try
            ' The device address comes from application settings; port 80 matches the listener's
            ' port.
            Dim client As New TcpClient(My.Settings.eRCMExpressConfigAddress, 80), SendDataToExpress As NetworkStream = client.GetStream()
            Dim SendData() As Byte, Header() As Byte, Count As Integer, Stream As System.IO.Stream, CurrTxtBox As TextBox
            Dim TotalViewerFiles As Integer, i As Integer
            'Count the viewer files to send
            For i = 1 To 9
                ' The count must precede the records, so the files are counted first using the
                ' same test as the sending pass. This keeps the count and the number of records
                ' equal.
                CurrTxtBox = GetControlByName(GroupBox6, "txtViewerFile" & i)
                If File.Exists(CurrTxtBox.Text) = True And Path.GetExtension(CurrTxtBox.Text).ToLower = ".rvf" Then
                    TotalViewerFiles += 1
                End If
            Next
            Count = 0
            'First add a control string to confirm stream connection at device end
            Header = System.Text.Encoding.Unicode.GetBytes(ValidationHeader)
            Header = System.BitConverter.GetBytes(Header.Length)
            ' Every field below is appended the same way: grow the array with ReDim Preserve, copy
            ' at Count, then set Count to the new length. Count always equals SendData.Length
            ' after each step.
            ReDim SendData(Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            Header = System.Text.Encoding.Unicode.GetBytes(ValidationHeader)
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length

            If RequestToGetLogFile Then
                ' A log request carries only the header and this flag; nothing after it is sent.
                Header = System.BitConverter.GetBytes(RequestLogFileFlag)
                ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                Header.CopyTo(SendData, Count)
                Count = SendData.Length
                ' The form stays disabled here; cmdDownloadLogFiles_Click's wait loop or
                ' ParseDataFile later lets Timer1 re-enable it.
                SendDataToExpress.Write(SendData, 0, SendData.Length) : SendDataToExpress.Close() : client.Close()
                Exit Sub
            Else
                Header = System.BitConverter.GetBytes(TotalViewerFiles)
                ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                Header.CopyTo(SendData, Count)
                Count = SendData.Length
            End If
            'Now go through all viewer files
            For i = 1 To 9
                CurrTxtBox = GetControlByName(GroupBox6, "txtViewerFile" & i)
                If File.Exists(CurrTxtBox.Text) And Path.GetExtension(CurrTxtBox.Text).ToLower = ".rvf" Then
                    Stream = File.OpenRead(CurrTxtBox.Text)
                    ' Stream.Length is a Long, so the size field is 8 bytes. The name's byte
                    ' length that follows is a 4-byte Int32; for example, "a.rvf" is 5 characters,
                    ' so 10 bytes.
                    Header = System.BitConverter.GetBytes(Stream.Length)
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    Header = System.Text.Encoding.Unicode.GetBytes(Path.GetFileName(CurrTxtBox.Text))
                    Header = System.BitConverter.GetBytes(Header.Length)
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    Header = System.Text.Encoding.Unicode.GetBytes(Path.GetFileName(CurrTxtBox.Text))
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    ' The file is read with one Read call into a buffer of its length; CInt limits
                    ' this to sizes that fit in an Int32.
                    Header = New Byte(Stream.Length - 1) {} : Stream.Read(Header, 0, CInt(Stream.Length))
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    Stream.Close()
                End If
            Next
            'Set active file to stay as current
            TotalViewerFiles = 0
            ' Counts sent files up to and including the one whose radio is checked, giving its
            ' 1-based position among sent files, not its box number. With boxes 1 and 3 valid and
            ' radio 3 checked, the value is 2. With no valid box checked, it is the total count,
            ' or 0 with no files.
            For i = 1 To 9
                CurrTxtBox = GetControlByName(GroupBox6, "txtViewerFile" & i)
                If File.Exists(CurrTxtBox.Text) And Path.GetExtension(CurrTxtBox.Text).ToLower = ".rvf" Then
                    TotalViewerFiles += 1
                    If CType(GetControlByName(pnlActiveFileServ1, "optActiveViewerFile" & i & "Serv1"), RadioButton).Checked = True Then Exit For
                End If
            Next
            Header = System.BitConverter.GetBytes(TotalViewerFiles)
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            'Send LAN1 data
            TotalViewerFiles = 0
            ' The LAN1 field is always sent as a 4-byte zero.
            Header = System.BitConverter.GetBytes(TotalViewerFiles)
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            'Send LAN2 IP data
            ReDim Header(3)
            ' Header is reused as a 4-byte buffer for each address. A box that does not hold a
            ' valid IPv4 address is sent as four zero bytes, because Nothing for a Byte is 0.
            If ValidIPAddress(txtIPAddress.Text) Then
                Dim TmpIP As IPAddress
                IPAddress.TryParse(txtIPAddress.Text, TmpIP)
                ' ValidIPAddress has already ensured IPv4, so GetAddressBytes has exactly four
                ' entries.
                Header(0) = TmpIP.GetAddressBytes(0) : Header(1) = TmpIP.GetAddressBytes(1) : Header(2) = TmpIP.GetAddressBytes(2) : Header(3) = TmpIP.GetAddressBytes(3)
            Else
                Header(0) = Nothing : Header(1) = Nothing : Header(2) = Nothing : Header(3) = Nothing
            End If
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            'Send LAN2 subnet data
            If ValidIPAddress(txtSubnetMask.Text) Then
                ' Same 4-byte encoding as the LAN2 address.
                Dim TmpSubnet As IPAddress
                IPAddress.TryParse(txtSubnetMask.Text, TmpSubnet)
                Header(0) = TmpSubnet.GetAddressBytes(0) : Header(1) = TmpSubnet.GetAddressBytes(1) : Header(2) = TmpSubnet.GetAddressBytes(2) : Header(3) = TmpSubnet.GetAddressBytes(3)
            Else
                Header(0) = Nothing : Header(1) = Nothing : Header(2) = Nothing : Header(3) = Nothing
            End If
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            'Send LAN2 gateway data
            If ValidIPAddress(txtGateway.Text) Then
                Dim TmpGateway As IPAddress
                IPAddress.TryParse(txtGateway.Text, TmpGateway)
                Header(0) = TmpGateway.GetAddressBytes(0) : Header(1) = TmpGateway.GetAddressBytes(1) : Header(2) = TmpGateway.GetAddressBytes(2) : Header(3) = TmpGateway.GetAddressBytes(3)
            Else
                Header(0) = Nothing : Header(1) = Nothing : Header(2) = Nothing : Header(3) = Nothing
            End If
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            If File.Exists(txtFirmware.Text) Then
                Dim EncryptedKey As String, FirmwareName As String = Path.GetFileName(txtFirmware.Text)
                ' For a name like "fw_12345.exe" the key is "12345". A name with no dot after its
                ' underscore makes Substring throw, which ends the whole send in the Catch below.
                EncryptedKey = FirmwareName.Substring(FirmwareName.IndexOf("_") + 1, FirmwareName.IndexOf(".") - FirmwareName.IndexOf("_") - 1)
                If VerifiedSelfExtrator(EncryptedKey, txtFirmware.Text) Then
                    'Send firmware file
                    Stream = File.OpenRead(txtFirmware.Text)
                    ' The firmware record has the same size, name-length, name and data layout as
                    ' a viewer file record.
                    Header = System.BitConverter.GetBytes(Stream.Length)
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    Header = System.Text.Encoding.Unicode.GetBytes(Path.GetFileName(txtFirmware.Text))
                    Header = System.BitConverter.GetBytes(Header.Length)
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    Header = System.Text.Encoding.Unicode.GetBytes(Path.GetFileName(txtFirmware.Text))
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    Header = New Byte(Stream.Length - 1) {} : Stream.Read(Header, 0, CInt(Stream.Length))
                    ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                    Header.CopyTo(SendData, Count)
                    Count = SendData.Length
                    Stream.Close()
                Else
                    ' A firmware file that fails the checksum is not sent; an Int64 zero marks "no
                    ' firmware" and the rest of the request still goes out.
                    Header = System.BitConverter.GetBytes(CLng(0)) : ReDim Preserve SendData(SendData.Length + Header.Length - 1) : Header.CopyTo(SendData, Count) : Count = SendData.Length
                    MsgBox("Invalid firmware file.")
                End If
            Else
                ' With no firmware file chosen, the same Int64 zero is sent.
                Header = System.BitConverter.GetBytes(CLng(0))
                ReDim Preserve SendData(SendData.Length + Header.Length - 1)
                Header.CopyTo(SendData, Count)
                Count = SendData.Length
            End If
            ' -1 during the first send from Load; afterwards 1 or 0 from chkLogMsgs.
            If DoneLoading Then
                If chkLogMsgs.Checked Then
                    Header = System.BitConverter.GetBytes(CInt(1))
                Else
                    Header = System.BitConverter.GetBytes(CInt(0))
                End If
            Else
                Header = System.BitConverter.GetBytes(CInt(-1))
            End If
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            ' BitConverter encodes a Boolean as a single byte.
            Header = System.BitConverter.GetBytes(Me.chkClearViewerFiles.Checked)
            ReDim Preserve SendData(SendData.Length + Header.Length - 1)
            Header.CopyTo(SendData, Count)
            Count = SendData.Length
            'Send data
            SendDataToExpress.Write(SendData, 0, SendData.Length) : SendDataToExpress.Close() : client.Close()
        Catch ex As Exception
            ' Stops the reply timeout so a second message does not follow this one. A failed
            ' connect, file read or name parse all land here.
            Timer2.Enabled = False
            MsgBox("An error occurred trying to send settings to eRCM Express. Make sure you are properly connected to eRCM Express LAN port 1 (192.168.2.201)")
            ' Only the automatic send from Load closes the form. After a send by the user,
            ' OkToShowCurrentInfo lets Timer1 re-enable the form, with Resp still empty from
            ' cmdSend_Click.
            If SkipSendingMsgWarning = True Then Me.Enabled = True : Me.Close() : InitSendDataFailed = True
            OkToShowCurrentInfo = True
        End Try
    End Sub
    ''' <summary>
    ''' Reads the reply saved by listenerThread. The first 4 bytes are a two-character UTF-16 status
    ''' code. They are followed either by log files or by viewer files plus the current settings.
    ''' Every path through the parse ends by setting OkToShowCurrentInfo.
    ''' </summary>
    Public Sub ParseDataFile()
        Dim ret As String = "", sLAN2Subnet As String = "", sGate As String = "", sResp As String = "", NumOfFiles As Integer, FileSize As Int64, Len As Long, Data() As Byte, FileName As String, IsLogFiles As Boolean
        Using reader As New BinaryReader(File.Open(tmpDatafile, FileMode.Open, FileAccess.Read))
            Dim ver() As String
            ' Four bytes decode to two UTF-16 characters, such as "05".
            Len = 4 : Data = reader.ReadBytes(Len) : sResp = Encoding.Unicode.GetString(Data) : sResp = sResp.Trim
            sResp = Strings.Left(sResp, 2)
            ' Only "06" switches to the log layout; every other code, unknown ones included, is
            ' parsed with the settings layout.
            Select Case sResp
                Case "01"
                    Resp = "Settings successfully sent to eRCM Express."
                Case "02"
                    Resp = "Failed to send settings to eRCM Express. Communication stream is not valid."
                Case "03"
                    Resp = "Settings sent to eRCM Express but failed to restart the service."
                Case "04"
                    Resp = "Failed to update eRCM Express firmware."
                Case "05"
                    Resp = "Successfully retrieved current settings from eRCM Express."
                Case "06"
                    Resp = "Successfully retrieved log file(s) from eRCM Express."
                    IsLogFiles = True
                Case Else
                    Resp = "Unknown Response from eRCM Express (" & sResp & ")"
            End Select
            ' A reply that ends early makes the BinaryReader reads throw, which is reported by the
            ' Catch below.
            Try
                If IsLogFiles Then
                    NumOfFiles = reader.ReadInt32
                    ' Zero files gives an empty array through ReDim to -1.
                    ReDim CurrlogFiles(NumOfFiles - 1)
                    For i As Integer = 1 To NumOfFiles
                        ' Same record layout SendData writes: Int64 size, Int32 name byte length,
                        ' UTF-16 name, then the file bytes.
                        FileSize = reader.ReadInt64 : Len = reader.ReadInt32 : Data = reader.ReadBytes(Len) : FileName = Encoding.Unicode.GetString(Data) : Data = reader.ReadBytes(FileSize)
                        ' PathInsideFolder returns Nothing for names that resolve outside the temp
                        ' folder. Such a record is still read past, but it is not written and its
                        ' slot stays Nothing.
                        Dim LogFilePath As String = PathInsideFolder(TmpPathForLogFilesWithSlash, FileName)
                        If LogFilePath IsNot Nothing Then
                            Using binaryWriter As New BinaryWriter(File.Open(LogFilePath, FileMode.OpenOrCreate, FileAccess.Write))
                                binaryWriter.Write(Data)
                            End Using
                            CurrlogFiles(i - 1) = FileName
                        End If
                    Next
                    ' Lowering RequestToGetLogFile releases the wait loop in
                    ' cmdDownloadLogFiles_Click, which then copies the files written here.
                    RequestToGetLogFile = False : OkToShowCurrentInfo = True : Exit Sub
                Else
                    ' Emptied on every settings reply so the download button copies only the
                    ' latest set. OpenOrCreate below does not truncate, so clearing the folder
                    ' matters.
                    For Each File As String In System.IO.Directory.GetFiles(TmpPathForViewerFilesWithSlash)
                        System.IO.File.Delete(File)
                    Next
                    NumOfFiles = reader.ReadInt32
                    ReDim CurrViewerFiles(NumOfFiles - 1)
                    For i As Integer = 1 To NumOfFiles
                        FileSize = reader.ReadInt64 : Len = reader.ReadInt32 : Data = reader.ReadBytes(Len) : FileName = Encoding.Unicode.GetString(Data) : Data = reader.ReadBytes(FileSize)
                        Dim ViewerFilePath As String = PathInsideFolder(TmpPathForViewerFilesWithSlash, FileName)
                        If ViewerFilePath IsNot Nothing Then
                            Using binaryWriter As New BinaryWriter(File.Open(ViewerFilePath, FileMode.OpenOrCreate, FileAccess.Write))
                                binaryWriter.Write(Data)
                            End Using
                            CurrViewerFiles(i - 1) = FileName
                        End If
                    Next
                    Data = reader.ReadBytes(4) : ret = Data(0) & "." & Data(1) & "." & Data(2) & "." & Data(3) : CurrLAN2IP = ret
                    Data = reader.ReadBytes(4) : sLAN2Subnet = Data(0) & "." & Data(1) & "." & Data(2) & "." & Data(3) : CurrLAN2Subnet = sLAN2Subnet
                    Data = reader.ReadBytes(4) : sGate = Data(0) & "." & Data(1) & "." & Data(2) & "." & Data(3)
                    If Data(0) = 0 And Data(1) = 0 And Data(2) = 0 And Data(3) = 0 Then
                        CurrLAN2Gateway = "None"
                    Else
                        CurrLAN2Gateway = sGate
                    End If
                    'Firmware version
                    Len = reader.ReadInt32 : Data = reader.ReadBytes(Len) : sResp = Encoding.Unicode.GetString(Data) : ver = sResp.Split(vbCr)
                    ' The version text holds lines split on carriage return: the first line gives
                    ' the firmware version and the second the kernel version, each with its label
                    ' stripped. Text without a carriage return makes ver(1) throw into the Catch.
                    CurreRCMExpressVersion = ver(0) : CurreRCMExpressVersion = CurreRCMExpressVersion.Replace("Firmware Version: ", "") : CurreRCMExpressVersion = CurreRCMExpressVersion.Trim
                    CurrKernelVersion = ver(1) : CurrKernelVersion = CurrKernelVersion.Replace("Kernel Version: ", "") : CurrKernelVersion = CurrKernelVersion.Trim
                    'Server Config Version
                    Len = reader.ReadInt32 : Data = reader.ReadBytes(Len) : sResp = Encoding.Unicode.GetString(Data) : CurrServerConfigVersion = sResp
                    CurrServerConfigVersion = CurrServerConfigVersion.Replace("Server Configurator Version: ", "") : CurrServerConfigVersion = CurrServerConfigVersion.Trim
                    ' The last field is a single byte read as the service running state.
                    CurrRunningStatus = reader.ReadBoolean
                    OkToShowCurrentInfo = True : Exit Sub
                End If
            Catch ex As Exception
                ' Fields parsed before the failure keep their new values and are still shown by
                ' Timer1.
                MsgBox("An error occurred trying to write the current eRCM Express settings to your computer: " & ex.Message) : OkToShowCurrentInfo = True : Exit Sub
            End Try
        End Using
    End Sub

    Private Sub frm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closing this form always opens a new frmNORLETECCustom.
        Dim newfrmNORLETECCustom As New frmNORLETECCustom()
        newfrmNORLETECCustom.Show()
    End Sub
    ''' <summary>
    ''' Searches only the direct children of Parent and returns Nothing when no name matches.
    ''' Callers cast and use the result without checking, so the text boxes must sit directly in
    ''' GroupBox6 and the radios directly in pnlActiveFileServ1.
    ''' </summary>
    Private Function GetControlByName(ByVal Parent As System.Windows.Forms.Control, ByVal ControlName As String) As System.Windows.Forms.Control
        Dim Control As System.Windows.Forms.Control
        For Each Control In Parent.Controls
            If Control.Name = ControlName Then Return Control
        Next
        Return Nothing
    End Function
    Private Function PathInsideFolder(ByVal BaseFolder As String, ByVal FileName As String) As String
        Dim FullBase As String = Path.GetFullPath(BaseFolder)
        ' The trailing separator stops a sibling such as "logs2" from passing the StartsWith test
        ' for "logs".
        If Not FullBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then FullBase &= Path.DirectorySeparatorChar
        ' GetFullPath resolves ".." segments. A rooted FileName replaces the base in Path.Combine,
        ' so it is judged by its own location.
        Dim FullPath As String = Path.GetFullPath(Path.Combine(FullBase, FileName))
        ' The length test rejects the folder itself, as with an empty name. For example,
        ' "..\x.log" resolves to the parent folder and returns Nothing.
        If FullPath.Length > FullBase.Length AndAlso FullPath.StartsWith(FullBase, StringComparison.OrdinalIgnoreCase) Then Return FullPath
        Return Nothing
    End Function
    Private Function ValidIPAddress(ByVal Line As String) As Boolean
        Dim addr As IPAddress
        ' Only IPv4 passes; an IPv6 address returns False and is sent as zeros.
        If System.Net.IPAddress.TryParse(Line, addr) AndAlso addr.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then ValidIPAddress = True Else ValidIPAddress = False
    End Function
    ''' <summary>
    ''' Runs on the UI thread and is the only place where the Curr fields reach the controls. It is
    ''' also what re-enables the form after any send.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If OkToShowCurrentInfo = True Then
            lblStatus.Text = Resp
            lblLAN2IPAddy.Text = CurrLAN2IP
            lblLAN2Subnet.Text = CurrLAN2Subnet
            lblLAN2Gateway.Text = CurrLAN2Gateway
            lblFirmwareVersion.Text = CurreRCMExpressVersion
            lblKernelVersion.Text = CurrKernelVersion
            lblServerConfigVersion.Text = CurrServerConfigVersion
            If CurrRunningStatus = True Then lblRunningStatus.Text = "RUNNING" Else lblRunningStatus.Text = "DOWN"
            lstViewerFiles.Items.Clear()
            ' Nothing entries are skipped; these come from the initial two-slot array or from
            ' names PathInsideFolder rejected.
            For i As Integer = 0 To CurrViewerFiles.Length - 1
                If CurrViewerFiles(i) <> Nothing Then lstViewerFiles.Items.Add(CurrViewerFiles(i))
            Next
            ' Reset so the controls are refreshed once per reply.
            Me.Cursor = Cursors.Default : Me.Enabled = True : Application.DoEvents() : OkToShowCurrentInfo = False
        End If
    End Sub

    ''' <summary>
    ''' Copies every .rvf from the viewer temp folder to the chosen folder, deleting a file of the
    ''' same name first so Copy does not fail.
    ''' </summary>
    Private Sub cmdDownloadViewerFiles_Click(sender As Object, e As EventArgs) Handles cmdDownloadViewerFiles.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Try
            For Each File As String In System.IO.Directory.GetFiles(TmpPathForViewerFilesWithSlash)
                If Path.GetExtension(File).ToLower = ".rvf" Then
                    If System.IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & Path.GetFileName(File)) Then
                        System.IO.File.Delete(FolderBrowserDialog1.SelectedPath & "\" & Path.GetFileName(File))
                    End If
                    System.IO.File.Copy(File, FolderBrowserDialog1.SelectedPath & "\" & Path.GetFileName(File))
                End If
            Next
        Catch ex As Exception
            MsgBox("Failed to copy viewer files from temp folder to requested folder: " & ex.Message)
        End Try
    End Sub
    Private Sub cmdDownloadLogFiles_Click(sender As Object, e As EventArgs) Handles cmdDownloadLogFiles.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim WaitTimer As System.Diagnostics.Stopwatch = New System.Diagnostics.Stopwatch
        ' Old log files are cleared before the request, so only this request's files get copied;
        ' this step is outside the Try.
        For Each File As String In System.IO.Directory.GetFiles(TmpPathForLogFilesWithSlash)
            IO.File.Delete(File)
        Next
        Try
            RequestToGetLogFile = True
            Me.Enabled = False : Me.Cursor = Cursors.WaitCursor : lblStatus.Text = "Working..." : Application.DoEvents()
            ' The wait starts after SendData returns. The reply is handled by listenerThread on
            ' its own thread.
            SendData() : WaitTimer.Start()
            ' The loop does not pump messages, so the UI stays frozen and Timer1 cannot run until
            ' it exits.
            Do Until RequestToGetLogFile = False
                ' After 15 seconds the wait gives up. Setting OkToShowCurrentInfo lets Timer1
                ' re-enable the form, and the copy below takes whatever files exist, possibly
                ' none.
                If WaitTimer.Elapsed.TotalSeconds > 15 Then RequestToGetLogFile = False : OkToShowCurrentInfo = True : Exit Do
            Loop
            For Each File As String In System.IO.Directory.GetFiles(TmpPathForLogFilesWithSlash)
                If System.IO.File.Exists(FolderBrowserDialog1.SelectedPath & "\" & Path.GetFileName(File)) Then System.IO.File.Delete(FolderBrowserDialog1.SelectedPath & "\" & Path.GetFileName(File))
                System.IO.File.Copy(File, FolderBrowserDialog1.SelectedPath & "\" & Path.GetFileName(File))
            Next
        Catch ex As Exception : MsgBox("Failed to copy log files from temp folder to requested folder: " & ex.Message) : End Try
    End Sub

    Private Sub mnuWebsite_Click(sender As Object, e As EventArgs) Handles mnuWebsite.Click
        System.Diagnostics.Process.Start("http://www.unit-vendor.example/")
    End Sub
    Private Sub frmClientConfigurator_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The 500 ms pause gives listenerThread time to see CloseUp and stop the listener before
        ' the form goes away.
        CloseUp = True : Thread.Sleep(500)
    End Sub

    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click
        Dim AboutBoxObj As New frmNORLETECCustomClientConfiguratorHelp
        AboutBoxObj.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Accepts digits, dots and Backspace in the three address boxes; any other key is marked
    ''' handled and dropped. Enter moves focus to the next control.
    ''' </summary>
    Private Sub Text_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPAddress.KeyPress, txtSubnetMask.KeyPress, txtGateway.KeyPress

        Dim thisText As TextBox = CType(sender, TextBox)
        Dim KeyChar As Char = e.KeyChar
        Select Case KeyChar
            Case "."
                Dim count As Integer = 0
                Dim i As Integer
                ' Counts dots in the whole current text, ignoring any selection; once three are
                ' present, the typed dot is replaced.
                For i = 0 To thisText.Text.Length - 1
                    If (thisText.Text(i) = ".") Then
                        count += 1
                    End If
                Next
                If count >= 3 Then
                    e.KeyChar = ""
                End If
            ' Exit Sub leaves e.Handled False for Enter.
            Case Chr(Keys.Enter) : SelectNextControl(ActiveControl, True, True, True, True) : Exit Sub
            Case Chr(Keys.Back)
            Case Else : If Not KeyChar Like "[0-9]" Then e.Handled = True
        End Select
    End Sub
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtViewerFile9.KeyPress, txtViewerFile8.KeyPress, txtViewerFile7.KeyPress, txtViewerFile6.KeyPress, txtViewerFile5.KeyPress, txtViewerFile4.KeyPress, txtViewerFile3.KeyPress, txtViewerFile2.KeyPress, txtViewerFile1.KeyPress, txtFirmware.KeyPress
        ' Every key press in these path boxes moves focus to the next control.
        SelectNextControl(ActiveControl, True, True, True, True)
    End Sub
    Private Sub optActiveViewerFile_CheckedChanged(sender As Object, e As EventArgs) Handles optActiveViewerFile1Serv1.CheckedChanged, optActiveViewerFile2Serv1.CheckedChanged, optActiveViewerFile3Serv1.CheckedChanged, optActiveViewerFile4Serv1.CheckedChanged, optActiveViewerFile5Serv1.CheckedChanged, optActiveViewerFile6Serv1.CheckedChanged, optActiveViewerFile7Serv1.CheckedChanged, optActiveViewerFile8Serv1.CheckedChanged, optActiveViewerFile9Serv1.CheckedChanged
        ' Undoes a radio selection when the matching viewer-file box does not name an existing
        ' file.
        Dim ThisRadBut As RadioButton = sender
        If ThisRadBut.Checked = True Then
            ' For "optActiveViewerFile3Serv1" the length is 25, so index 19 is the digit just
            ' before "Serv1", here 3.
            Dim CurCtrlNumber As Integer = ThisRadBut.Name.Substring(ThisRadBut.Name.Length - 1 - 5, 1)
            If IO.File.Exists(CType(GetControlByName(GroupBox6, "txtViewerFile" & CurCtrlNumber), TextBox).Text) = False Then ThisRadBut.Checked = False : Exit Sub
        End If
    End Sub
    Private Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txtViewerFile1.TextChanged, txtViewerFile2.TextChanged, txtViewerFile3.TextChanged, txtViewerFile4.TextChanged, txtViewerFile5.TextChanged, txtViewerFile6.TextChanged, txtViewerFile7.TextChanged, txtViewerFile8.TextChanged, txtViewerFile9.TextChanged, txtFirmware.TextChanged, txtIPAddress.TextChanged, txtGateway.TextChanged, txtSubnetMask.TextChanged
        ' Any edit clears the status shown from the last reply.
        Dim ThisTxt As TextBox = sender
        Resp = "" : lblStatus.Text = ""
        If IO.File.Exists(ThisTxt.Text) = False AndAlso ThisTxt.Name.StartsWith("txtViewerFile") Then
            ' The box number is the last character; "txtViewerFile7" gives 7.
            Dim CurCtrlNumber As Integer = ThisTxt.Name.Substring(ThisTxt.Name.Length - 1, 1)
            Dim CurRad As RadioButton = GetControlByName(pnlActiveFileServ1, "optActiveViewerFile" & CurCtrlNumber & "Serv1")
            ' Unchecks the matching radio once its path no longer names an existing file, so
            ' SendData cannot mark a missing file as active.
            If CurRad.Checked = True Then CurRad.Checked = False : Exit Sub
        End If
    End Sub

    Private Sub chkLogMsgs_CheckedChanged(sender As Object, e As EventArgs) Handles chkLogMsgs.CheckedChanged
        ' Only switching logging on warns; the value reaches the device with the next SendData
        ' after loading.
        If chkLogMsgs.Checked Then MsgBox("Logging will slow eRCM Express down and should only be turned on if directed by NORLETEC.")
    End Sub
End Class
