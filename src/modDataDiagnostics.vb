' Holds the program's shared connection state and puts a TCP Modbus control and a serial Modbus
' control behind one set of calls, each picking its transport from ComMode.
' UpdateCommunicationSettings copies the settings structures onto the controls, ModbusConnect
' opens the link, the read, write and convert wrappers forward to the active control, and
' ModbusDisconnect closes it. ComMode, the TCP settings and the post-write wait are kept in a text
' file in the Documents folder, one value per line, which SaveSettingsFile writes and
' LoadSettingsFile reads back in the same order. The module also has helpers that reduce grid
' flicker or pause a control's painting, plus a string-to-number parser that never throws.
Imports System.IO
Imports WSMBT

Module modDataDiagnostics

    ' Struct for Modbus TCIP communication settings
    Public Structure ModbusTCPIPSettingsType
        ''' <summary>
        ''' The value "X" makes ModbusConnect ignore this field and use a fixed address chosen by
        ''' SelectedProduct.
        ''' </summary>
        Public SlaveIPAddy As String
        Public SlaveIPPort As Integer
        Public Timeout As Integer
        ''' <summary>
        ''' UpdateCommunicationSettings applies this to the TCP control, but the settings file does
        ''' not store it.
        ''' </summary>
        Public Mode As WSMBT.Mode
    End Structure

    ' Struct for Modbus Serial communication settings
    Public Structure ModbusSerialSettingsType
        Public Mode As WSMBS.Mode
        Public PortName As String
        Public Parity As WSMBS.Parity
        Public BaudRate As Integer
        Public StopBits As Integer
        ''' <summary>
        ''' UpdateCommunicationSettings applies this only as the serial control's response timeout.
        ''' </summary>
        Public Timeout As Integer
    End Structure

    ' comm mode
    Public Enum CommunicationModes
        Modbus_Over_TCIP
        Modbus_Over_Serial
    End Enum

    ' Global object for eRCM communication
    Public Structure eRCMExpressCommunicationType
        ''' <summary>
        ''' Both transports' settings are held at once, so switching ComMode keeps the other
        ''' transport's values.
        ''' </summary>
        Public ModbusSerialSettings As ModbusSerialSettingsType, ModbusTCPIPSettings As ModbusTCPIPSettingsType 'Created a structure to store all the settings
        ''' <summary>
        ''' Nothing in this module creates either control, so both must be assigned before any
        ''' wrapper runs, or member access on Nothing throws.
        ''' </summary>
        Public ModbusTCPIPControl As WSMBT.WSMBTControl
        Public ModbusSerialControl As WSMBS.WSMBSControl
    End Structure

    ''' <summary>
    ''' Every wrapper branches on this value. LoadSettingsFile sets it with CInt and no range check,
    ''' and any value outside the two modes makes the wrappers do nothing.
    ''' </summary>
    Public ComMode As CommunicationModes
    ''' <summary>
    ''' This is a value-type structure held in a module field, so the With blocks below edit it in
    ''' place, while a local copy edited elsewhere would leave this global unchanged.
    ''' </summary>
    Public eRCMExpressConnection As eRCMExpressCommunicationType
    ''' <summary>
    ''' Read only when the TCP address is "X": 0, 1 and 2 each map to a fixed address.
    ''' </summary>
    Public SelectedProduct As Integer

    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' WM_SETREDRAW with wParam 0 stops a window from painting, and with wParam 1 lets it paint
    ''' again.
    ''' </summary>
    Const WM_SETREDRAW = 11

    ' Enable or disable double buffering, which can reduce flicker
    Public Sub EnableDoubleBuffered(ByVal dgv As DataGridView, ByVal setting As Boolean)
        Dim dgvType As Type = dgv.GetType
        ' DoubleBuffered is a protected property, so it is reached through reflection with the
        ' NonPublic flag.
        Dim pi As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        pi.SetValue(dgv, setting, Nothing)
    End Sub

    ' Resume Drawing
    Public Sub ResumeDrawing(ByVal Target As Control, ByVal Redraw As Boolean)
        ' Re-enabling painting does not repaint what was skipped, so pass Redraw True to refresh
        ' once after bulk changes.
        SendMessage(Target.Handle, WM_SETREDRAW, 1, 0) 'Restore original 
        If Redraw Then Target.Refresh()
    End Sub

    ' Suspend Drawing
    Public Sub SuspendDrawing(ByVal Target As Control)
        ' Must be paired with ResumeDrawing, or the control stays unpainted.
        SendMessage(Target.Handle, WM_SETREDRAW, 0, 0)
    End Sub

    ' Convert string to num and don't crash if the string is not a number
    Public Function StringToNum(ByVal s As String) As Single
        Dim tmpValue As Single = 0
        ' "3.5" gives 3.5, while "abc" or Nothing makes TryParse fail and gives 0, so a real zero
        ' cannot be told from bad input.
        If Single.TryParse(s, tmpValue) Then
            Return tmpValue
        Else
            Return 0
        End If
    End Function

    ' Wait time after a write, in milliseconds
    Public WaitAfterWriteMilliseconds As Integer

    ' Remember settings file path
    Public SettingsFilePath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\eRCM_Express_Diag_Settings.txt"

    ' Save software settings to a file in documents folder
    Public Function SaveSettingsFile() As Boolean
        Try
            ' Line layout: ComMode as an integer, IP address, port, timeout, then the wait time.
            ' LoadSettingsFile reads in this exact order.
            Using FileData As New StreamWriter(File.Open(SettingsFilePath, FileMode.OpenOrCreate, FileAccess.Write))
                FileData.WriteLine(CInt(ComMode))
                With eRCMExpressConnection.ModbusTCPIPSettings
                    FileData.WriteLine(.SlaveIPAddy)
                    FileData.WriteLine(.SlaveIPPort)
                    FileData.WriteLine(.Timeout)
                End With
                FileData.WriteLine(WaitAfterWriteMilliseconds)
                ' Returning inside Using still disposes the writer, which flushes the lines to
                ' disk.
                Return True
            End Using
        Catch ex As Exception
            MsgBox("Failed to create/set up Settings file. This is likely due to low security rights.")
            Return False
        End Try
    End Function

    ' Load software settings from a file in documents folder
    Public Function LoadSettingsFile() As Boolean
        Dim NewWaitTime As String

        Try
            ' FileMode.Open throws when the file does not exist yet, and the Catch below turns
            ' that into False with a message.
            Using FileData As New StreamReader(File.Open(SettingsFilePath, FileMode.Open, FileAccess.Read))
                ' CInt throws on a non-numeric line, and any values read before that line keep
                ' their new contents.
                ComMode = CInt(FileData.ReadLine())
                With eRCMExpressConnection.ModbusTCPIPSettings
                    .SlaveIPAddy = FileData.ReadLine()
                    .SlaveIPPort = CInt(FileData.ReadLine())
                    .Timeout = CInt(FileData.ReadLine())
                End With
                ' The fifth line is optional, so an older four-line file leaves
                ' WaitAfterWriteMilliseconds unchanged.
                If FileData.Peek <> -1 Then
                    NewWaitTime = FileData.ReadLine
                    WaitAfterWriteMilliseconds = CInt(NewWaitTime)
                End If
            End Using
            Return True
        Catch ex As Exception
            MsgBox("Failed to load Settings file. This is likely due to low security rights.")
            Return False
        End Try
    End Function

    ' Modbus TCIP and Modbus Serial wrappers
    Public Function ModbusConnect() As Boolean
        Dim TCPResult As Result
        Dim SerialResult As WSMBS.Result

        If ComMode = CommunicationModes.Modbus_Over_TCIP Then
            ' Use the user's address unless X is entered, else use the product's fixed address
            If eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPAddy <> "X" Then
                TCPResult = eRCMExpressConnection.ModbusTCPIPControl.Connect(eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPAddy, eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPPort)
            Else
                ' Each product uses a fixed IP address
                Select Case SelectedProduct
                    Case 0 ' eRCM Express
                        TCPResult = eRCMExpressConnection.ModbusTCPIPControl.Connect("192.168.1.201", eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPPort)
                    Case 1 ' HDA Quasar
                        TCPResult = eRCMExpressConnection.ModbusTCPIPControl.Connect("192.168.10.220", eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPPort)
                    Case 2 ' eRCM Wide
                        TCPResult = eRCMExpressConnection.ModbusTCPIPControl.Connect("192.168.1.201", eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPPort)
                End Select
            End If
            ' A TCP failure shows frmError with the control's last error text, while a serial
            ' failure below uses a plain message box.
            If TCPResult <> Result.Ok Then
                Dim ErrorForm As New frmError
                ErrorForm.lblReadErr.Text = eRCMExpressConnection.ModbusTCPIPControl.GetLastErrorString()
                ErrorForm.ShowDialog()
                Return False
            End If
        ElseIf ComMode = CommunicationModes.Modbus_Over_Serial Then
            ' Open uses the port, baud rate, stop bits and parity that UpdateCommunicationSettings
            ' put on the control, so that call must come first.
            SerialResult = eRCMExpressConnection.ModbusSerialControl.Open()
            If SerialResult <> WSMBS.Result.Ok Then
                MsgBox("Read Error: " + modDataDiagnostics.eRCMExpressConnection.ModbusSerialControl.GetLastErrorString())
                Return False
            End If
        End If

        Return True
    End Function


    Public Sub ModbusDisconnect()
        ' Only the current mode's control is closed, so disconnect before changing ComMode.
        Select Case ComMode
            Case CommunicationModes.Modbus_Over_TCIP
                eRCMExpressConnection.ModbusTCPIPControl.Close()
            Case CommunicationModes.Modbus_Over_Serial
                eRCMExpressConnection.ModbusSerialControl.Close()
        End Select

    End Sub

    Public Sub ModbusReadHoldingRegisters(ByVal UnitID As Byte, ByVal Address As UShort, ByVal Quantity As UShort, ByVal Registers() As Short)
        Select Case ComMode
            Case CommunicationModes.Modbus_Over_TCIP
                ' The Registers array is handed to the control and nothing is returned from this
                ' wrapper.
                eRCMExpressConnection.ModbusTCPIPControl.ReadHoldingRegisters(UnitID, Address, Quantity, Registers)
            Case CommunicationModes.Modbus_Over_Serial
                eRCMExpressConnection.ModbusSerialControl.ReadHoldingRegisters(UnitID, Address, Quantity, Registers)
        End Select
    End Sub

    Public Sub ModbusReadInputRegisters(ByVal UnitID As Byte, ByVal Address As UShort, ByVal Quantity As UShort, ByVal Registers() As Short)
        Select Case ComMode
            Case CommunicationModes.Modbus_Over_TCIP
                eRCMExpressConnection.ModbusTCPIPControl.ReadInputRegisters(UnitID, Address, Quantity, Registers)
            Case CommunicationModes.Modbus_Over_Serial
                eRCMExpressConnection.ModbusSerialControl.ReadInputRegisters(UnitID, Address, Quantity, Registers)
        End Select
    End Sub

    ''' <summary>
    ''' The high and low words are passed to the control in the order given.
    ''' </summary>
    Public Function ModbusRegistersToFloat(ByVal hiReg As Short, ByVal LoReg As Short) As Single
        Dim fVal As Single

        Select Case ComMode
            Case CommunicationModes.Modbus_Over_TCIP
                fVal = eRCMExpressConnection.ModbusTCPIPControl.RegistersToFloat(hiReg, LoReg)
            Case CommunicationModes.Modbus_Over_Serial
                fVal = eRCMExpressConnection.ModbusSerialControl.RegistersToFloat(hiReg, LoReg)
        End Select
        Return fVal
    End Function

    ''' <summary>
    ''' The control's result is stored in a Single and returned as one.
    ''' </summary>
    Public Function ModbusRegistersToInt32(ByVal hiReg As Short, ByVal LoReg As Short) As Single
        Dim fVal As Single

        Select Case ComMode
            Case CommunicationModes.Modbus_Over_TCIP
                fVal = eRCMExpressConnection.ModbusTCPIPControl.RegistersToInt32(hiReg, LoReg)
            Case CommunicationModes.Modbus_Over_Serial
                fVal = eRCMExpressConnection.ModbusSerialControl.RegistersToInt32(hiReg, LoReg)
        End Select
        Return fVal
    End Function

    ''' <summary>
    ''' Returns Nothing when ComMode matches neither mode.
    ''' </summary>
    Public Function ModbusFloatToRegisters(ByVal value As Single) As Short()
        Dim RegVals As Short() = Nothing

        Select Case ComMode
            Case CommunicationModes.Modbus_Over_TCIP
                RegVals = eRCMExpressConnection.ModbusTCPIPControl.FloatToRegisters(value)
            Case CommunicationModes.Modbus_Over_Serial
                RegVals = eRCMExpressConnection.ModbusSerialControl.FloatToRegisters(value)
        End Select
        Return RegVals
    End Function

    ''' <summary>
    ''' A write the device does not take is reported as a failed connect is, with its reason.
    ''' </summary>
    Public Sub ModbusWriteMultipleRegisters(ByVal UnitID As Byte, ByVal Address As UShort, ByVal Quantity As UShort, ByVal Registers() As Short)

        ' Being a Sub, this reports a failed write only through the dialog or message box, and the
        ' caller keeps running.
        Select Case ComMode
            Case CommunicationModes.Modbus_Over_TCIP
                If eRCMExpressConnection.ModbusTCPIPControl.WriteMultipleRegisters(UnitID, Address, Quantity, Registers) <> Result.Ok Then
                    Dim ErrorForm As New frmError
                    ErrorForm.lblReadErr.Text = eRCMExpressConnection.ModbusTCPIPControl.GetLastErrorString()
                    ErrorForm.ShowDialog()
                End If
            Case CommunicationModes.Modbus_Over_Serial
                If eRCMExpressConnection.ModbusSerialControl.WriteMultipleRegisters(UnitID, Address, Quantity, Registers) <> WSMBS.Result.Ok Then
                    MsgBox("Write Error: " + eRCMExpressConnection.ModbusSerialControl.GetLastErrorString())
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Pushes both transports' settings regardless of ComMode. Call it after editing the settings
    ''' structures and before ModbusConnect.
    ''' </summary>
    Public Sub UpdateCommunicationSettings()
        '''' Update TCIP settings
        eRCMExpressConnection.ModbusTCPIPControl.Mode = eRCMExpressConnection.ModbusTCPIPSettings.Mode
        ' One Timeout value serves as both the connect timeout and the response timeout.
        eRCMExpressConnection.ModbusTCPIPControl.ConnectTimeout = eRCMExpressConnection.ModbusTCPIPSettings.Timeout
        eRCMExpressConnection.ModbusTCPIPControl.ResponseTimeout = eRCMExpressConnection.ModbusTCPIPSettings.Timeout

        '''' Update Serial settings
        eRCMExpressConnection.ModbusSerialControl.PortName = eRCMExpressConnection.ModbusSerialSettings.PortName
        eRCMExpressConnection.ModbusSerialControl.BaudRate = eRCMExpressConnection.ModbusSerialSettings.BaudRate
        eRCMExpressConnection.ModbusSerialControl.StopBits = eRCMExpressConnection.ModbusSerialSettings.StopBits
        eRCMExpressConnection.ModbusSerialControl.Parity = eRCMExpressConnection.ModbusSerialSettings.Parity
        eRCMExpressConnection.ModbusSerialControl.ResponseTimeout = eRCMExpressConnection.ModbusSerialSettings.Timeout
    End Sub
End Module
