' Reads a controller's settings and monitoring values over Modbus into this form's data grids, and
' writes one grid's edited settings back. The menu handlers open help, open a website, show the
' license and toggle the register columns. Each grid value takes two consecutive holding
' registers, decoded as a float (or, in some line-size columns, a 32-bit integer), so every
' register count is twice the number of cells it fills. A read fills gridWrite and gridRead2
' first, because counts taken from them decide which rows and columns the later blocks fill.
' Refresh writes gridWrite, polls a busy value until it is zero, then reads everything again, and
' each of those steps opens and closes its own connection.
Partial Public Class frmNORLETECCustom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If the help form is already visible it is only brought to the front rather than shown again.
    ''' </summary>
    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click
        If frmDataDiagnosticsHelp.Visible Then
            frmDataDiagnosticsHelp.BringToFront()
        Else
            frmDataDiagnosticsHelp.Show(Me)
        End If
    End Sub

    Private Sub frmDataDiagnostics_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form returns to the product selection form unless DontShowManFrm is set.
        If Not DontShowManFrm Then frmSelectProduct.Show()
    End Sub

    Private Sub mnuWebsite_Click(sender As Object, e As EventArgs) Handles mnuWebsite.Click
        Try
            ' Opens the site through the shell, which normally launches the default browser; any
            ' exception is reported in a message box instead of propagating.
            System.Diagnostics.Process.Start("http://www.vendor-site.example/")
        Catch Exp As Exception
            MsgBox("Failed to navigate to NORLETEC's website.")
        End Try
    End Sub

    Private Sub mnuHideRegs_Click(sender As Object, e As EventArgs) Handles mnuHideRegs.Click


        ' Odd-numbered columns 1, 3, 5 and so on are the register columns; each one is inverted,
        ' so a second click restores the earlier state.
        For i = 1 To gridReadLS.ColumnCount - 1 Step 2  ' register columns only
            gridReadLS.Columns(i).Visible = Not (gridReadLS.Columns(i).Visible)
        Next

        For i = 1 To gridReadStages.ColumnCount - 1 Step 2  ' register columns only
            gridReadStages.Columns(i).Visible = Not (gridReadStages.Columns(i).Visible)
        Next
        For i = 1 To gridReadThrows.ColumnCount - 1 Step 2  ' register columns only
            gridReadThrows.Columns(i).Visible = Not (gridReadThrows.Columns(i).Visible)
        Next
        For i = 1 To gridHECERead.ColumnCount - 1 Step 2  ' register columns only
            gridHECERead.Columns(i).Visible = Not (gridHECERead.Columns(i).Visible)
        Next

        ' The caption follows only gridHECERead's column 1, on the assumption that all four grids
        ' are toggled together and stay in step.
        If (gridHECERead.Columns(1).Visible = False) Then
            mnuHideRegs.Text = "Show Register Columns"
        Else
            mnuHideRegs.Text = "Hide Register Columns"
        End If

    End Sub


    Private Sub cmdRead_Click(sender As Object, e As EventArgs) Handles cmdRead.Click
        ' Refresh writes gridWrite back, and it is enabled here once a read has filled the grids.
        cmdRefresh.Enabled = True
        lblFirstTimeReadWarn.Visible = False
        ' The read runs on the UI thread and blocks it, so the wait cursor covers the whole call.
        Cursor = Cursors.WaitCursor
        ReadModbus()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Blanks the value cells from column 2 onward in each grid and leaves columns 0 and 1 as they
    ''' are. The four multi-unit grids step by 2 and clear only columns 2, 4, 6 and so on, the even
    ''' value columns that ReadModbus fills.
    ''' </summary>
    Private Sub ClearGrids()
        Dim row, col As Integer

        With gridWrite
            For col = 2 To .ColumnCount - 1  ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus write grid

        With gridRead1
            For col = 2 To .ColumnCount - 1  ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus eng read 1 grid

        With gridRead2
            For col = 2 To .ColumnCount - 1  ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus eng read 2 grid

        With gridCondMon
            For col = 2 To .ColumnCount - 1  ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus condition monitoring grid

        With gridReadLS
            For col = 2 To .ColumnCount - 1 Step 2    ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus read grid


        With gridReadStages
            For col = 2 To .ColumnCount - 1 Step 2   ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus read grid
        With gridReadThrows
            For col = 2 To .ColumnCount - 1 Step 2    ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus read grid

        With gridHECERead
            For col = 2 To .ColumnCount - 1 Step 2    ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus read grid

        With gridReadRanges
            For col = 2 To .ColumnCount - 1    ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus read grid

        With gridReadRanges2
            For col = 2 To .ColumnCount - 1    ' skip the register row
                For row = 0 To .RowCount - 1
                    .Item(col, row).Value = ""
                Next
            Next
        End With ' end modbus read grid

    End Sub

    ''' <summary>
    ''' Does nothing when ModbusConnect fails. Otherwise it clears the grids and reads fixed address
    ''' blocks into them in order, and the counts read partway through limit the later blocks.
    ''' </summary>
    Private Sub ReadModbus()
        If ModbusConnect() Then

            ' Redrawing is held off during the many cell updates and resumed just before
            ' disconnecting.
            SuspendDrawing(gridWrite)
            SuspendDrawing(gridRead1)
            SuspendDrawing(gridReadLS)
            SuspendDrawing(gridReadStages)
            SuspendDrawing(gridReadThrows)
            SuspendDrawing(gridHECERead)
            SuspendDrawing(gridReadRanges)

            ClearGrids()

            Dim fromAddress, scols, index, i, j As Integer

            index = 1
            scols = 70
            fromAddress = 0
            ' 70 registers from address 0 become 35 floats: registers 0 and 1 go to row 0, and so
            ' on up to registers 68 and 69 in row 34. index is 1-based, so the row is index - 1.
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)

            For i = 1 To scols Step 2
                gridWrite.Item(2, index - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                index += 1
            Next
            ' The following gridWrite blocks are contiguous in the address space (70+50=120,
            ' 120+54=174, 174+52=226, 226+48=274) and fill rows 35-59, 60-86, 87-112 and 113-136,
            ' so gridWrite row r always holds registers 2r and 2r+1.
            index = 36
            scols = 50
            fromAddress = 70
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)

            For i = 1 To scols Step 2
                gridWrite.Item(2, index - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                index += 1
            Next
            index = 61
            scols = 54
            fromAddress = 120
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)

            For i = 1 To scols Step 2
                gridWrite.Item(2, index - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                index += 1
            Next
            index = 88
            scols = 52
            fromAddress = 174
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
            For i = 1 To scols Step 2
                gridWrite.Item(2, index - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                index += 1
            Next
            index = 114
            scols = 48    ' value in DEC/int is 24 * 2
            fromAddress = 226
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
            For i = 1 To scols Step 2
                gridWrite.Item(2, index - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                index += 1
            Next

            'eng read 1
            scols = 50
            ' Address 274 starts gridRead1, with 25 values in rows 0-24. WaitIsBusy polls the
            ' first two of these registers.
            fromAddress = 274
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
            index = 1
            For i = 1 To scols Step 2
                gridRead1.Item(2, index - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                index += 1
            Next

            scols = 60
            ' 60 registers from 324 become 30 values in gridRead2 rows 0-29. The counts below are
            ' taken from this block, so it must be read before the line-size, stage, throw and
            ' HECE blocks.
            fromAddress = 324
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
            index = 1
            For i = 1 To scols Step 2
                gridRead2.Item(2, index - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                index += 1
            Next

            ' The first service's counts come from rows 8-11 and the second service's from rows
            ' 19-22. CInt rounds each float to the nearest whole number (halves go to the even
            ' number), so 2.5 becomes 2.
            NumCyls = CInt(gridRead2.Item(2, 8).Value)
            NumLS = CInt(gridRead2.Item(2, 9).Value)
            NumStages = CInt(gridRead2.Item(2, 10).Value)
            NumThrows = CInt(gridRead2.Item(2, 11).Value)

            Serv2NumCyls = CInt(gridRead2.Item(2, 19).Value)
            Serv2NumLS = CInt(gridRead2.Item(2, 20).Value)
            Serv2NumStages = CInt(gridRead2.Item(2, 21).Value)
            Serv2NumThrows = CInt(gridRead2.Item(2, 22).Value)


            ' A value of 1 in gridWrite row 61 turns on dual-service mode, which lets the
            ' second-service line-size and stage blocks be read.
            If (CInt(gridWrite.Item(2, 61).Value) = 1) Then
                InDualServiceMode = True
            Else
                InDualServiceMode = False
            End If

            ' Rows 4-9 are per-stage rows: stage i is row i+3 and is hidden when i exceeds
            ' NumStages. For example, NumStages 2 shows rows 4 and 5 and hides rows 6-9.
            For i = 1 To 6
                If i > NumStages Then
                    gridWrite.Rows(i + 3).Visible = False
                Else
                    gridWrite.Rows(i + 3).Visible = True
                End If
            Next


            ' Ten cylinders take two rows each, starting at row 10, so cylinder i uses rows 8+2i
            ' and 9+2i. NumCyls 3 shows rows 10-15 and hides rows 16-29.
            Dim rowIndex As Integer = 1
            For i = 1 To 10
                If i > NumCyls Then
                    gridWrite.Rows(9 + rowIndex).Visible = False  ' the first row in a cylinder assoc with cylinder # 
                    gridWrite.Rows(9 + rowIndex + 1).Visible = False ' the second row in a cylinder name and IP address
                    rowIndex += 2
                Else
                    gridWrite.Rows(9 + rowIndex).Visible = True
                    gridWrite.Rows(9 + rowIndex + 1).Visible = True
                    rowIndex += 2
                End If
            Next
            'read the Condition Monitoring settings
            Dim regIndex As Integer
            scols = 60
            ' 60 registers from 384 fill 30 rows of gridCondMon.
            fromAddress = 384
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
            regIndex = 1
            For i = 1 To scols Step 2
                gridCondMon.Item(2, regIndex - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                regIndex += 1
            Next

            'read the line size monitoring blocks
            scols = NumLS * 2
            ' Each outer pass picks a starting column (2, 4 or 6) and a base address (444, 644 or
            ' 844). The inner loop moves 4 columns at a time, and each column reads the next NumLS
            ' values while fromAddress advances by scols. Passes that start at column 2 are
            ' decoded as Int32, the others as float.
            rowIndex = 0
            For index = 2 To 6 Step 2          ' do engines 1-3        
                If index = 2 Then
                    fromAddress = 444
                ElseIf index = 4 Then
                    fromAddress = 644
                Else
                    fromAddress = 844
                End If
                For j = index To gridReadLS.ColumnCount - 1 Step 4    'skip the two registers
                    ' Example: NumLS 5 gives scols 10, so in the first pass column 2 gets
                    ' registers 444-453 in rows 0-4 and column 6 gets 454-463.
                    ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
                    regIndex = 1
                    For i = 1 To scols Step 2      ' read in pairs
                        If index = 2 Then
                            gridReadLS.Item(j, rowIndex).Value = ModbusRegistersToInt32(RegisterVals(i - 1), RegisterVals(i))
                        Else
                            gridReadLS.Item(j, rowIndex).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                        End If
                        rowIndex += 1
                    Next
                    fromAddress += scols
                    rowIndex = 0
                Next
            Next

            'LINESIZE 2
            If Serv2NumLS > 0 And InDualServiceMode Then


                ' The second service uses the same column layout with bases 544, 744 and 944, but
                ' it writes from row 50 down, so its values sit below the first service's rows.
                scols = Serv2NumLS * 2
                rowIndex = 50
                For index = 2 To 6 Step 2          ' do engines 1-3
                    If index = 2 Then
                        fromAddress = 544
                    ElseIf index = 4 Then
                        fromAddress = 744
                    Else
                        fromAddress = 944
                    End If
                    For j = index To gridReadLS.ColumnCount - 1 Step 4    'skip the two registers
                        ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
                        regIndex = 1
                        For i = 1 To scols Step 2
                            If index = 2 Then
                                gridReadLS.Item(j, rowIndex).Value = ModbusRegistersToInt32(RegisterVals(i - 1), RegisterVals(i))
                            Else
                                gridReadLS.Item(j, rowIndex).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                            End If

                            rowIndex += 1
                        Next
                        fromAddress += scols
                        rowIndex = 50
                    Next
                Next

            End If


            'read stages
            scols = gridReadStages.RowCount * 2
            ' scols comes from the grid's row count, and each even column from 2 is one stage,
            ' read one after another from 1044. For example, with 12 rows, column 2 reads
            ' 1044-1067 and column 4 reads 1068-1091.
            rowIndex = 0
            fromAddress = 1044
            For j = 2 To gridReadStages.ColumnCount - 1 Step 2
                ' The single header character at position 4 is taken as the stage number and
                ' compared with NumStages under VB's string-to-number rules. The loop stops at the
                ' first stage beyond the count, so later columns keep the blanks that ClearGrids
                ' left.
                If gridReadStages.Columns(j).HeaderText.Substring(4, 1) > NumStages Then Exit For
                ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
                regIndex = 1
                For i = 1 To scols Step 2
                    gridReadStages.Item(j, rowIndex).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                    rowIndex += 1
                Next
                fromAddress += scols
                rowIndex = 0               'this is skip value
            Next

            If Serv2NumStages > 0 And InDualServiceMode Then
                rowIndex = 0
                ' Second-service stages start at column 10 and address 1284. For example, if
                ' column 10's header digit is 5, a column whose digit is 7 counts as stage 3.
                fromAddress = 1284
                For j = 10 To gridReadStages.ColumnCount - 1 Step 2
                    ' Column 10 holds the second service's stage 1, so its stage number is the
                    ' header's less that of column 10, plus 1.
                    If gridReadStages.Columns(j).HeaderText.Substring(4, 1) - (gridReadStages.Columns(10).HeaderText.Substring(4, 1) - 1) > Serv2NumStages Then Exit For
                    ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
                    regIndex = 1
                    For i = 1 To scols Step 2
                        gridReadStages.Item(j, rowIndex).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                        rowIndex += 1
                    Next
                    fromAddress += scols
                    rowIndex = 0               'this is skip value
                Next
            End If

            'read throws
            scols = gridReadThrows.RowCount * 2
            rowIndex = 0
            ' Throws use the same column-per-unit layout from 1404, with the throw number at
            ' header position 5, and stop after NumThrows.
            fromAddress = 1404
            For j = 2 To gridReadThrows.ColumnCount - 1 Step 2
                If gridReadThrows.Columns(j).HeaderText.Substring(5, 1) > NumThrows Then Exit For
                ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)
                regIndex = 1
                For i = 1 To scols Step 2
                    gridReadThrows.Item(j, rowIndex).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                    rowIndex += 1
                Next
                fromAddress += scols
                rowIndex = 0               'this is skip value
            Next

            ' Two passes start at columns 2 and 4 with bases 2004 and 2804, each stepping 4
            ' columns. The header character at position 3 is compared with NumThrows to end a
            ' pass.
            scols = gridHECERead.RowCount * 2
            rowIndex = 0

            For index = 2 To 4 Step 2
                If (index = 2) Then
                    fromAddress = 2004

                Else
                    fromAddress = 2804
                End If


                For j = index To gridHECERead.ColumnCount - 1 Step 4
                    If gridHECERead.Columns(j).HeaderText.Substring(3, 1) > NumThrows Then Exit For
                    ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)

                    regIndex = 1
                    For i = 1 To scols Step 2

                        gridHECERead.Item(j, rowIndex).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                        rowIndex += 1
                    Next
                    fromAddress += scols
                    rowIndex = 0               'this is skip value
                Next
            Next

            'read 1 register value
            rowIndex = 1
            scols = 50   ' this value is 25 * 2
            ' 50 registers from 3604 fill 25 rows of gridReadRanges, and the next block at 3654 =
            ' 3604 + 50 follows on directly for gridReadRanges2.
            fromAddress = 3604
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)

            For i = 1 To scols Step 2
                gridReadRanges.Item(2, rowIndex - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                rowIndex += 1
            Next

            'read 2 register value
            rowIndex = 1
            scols = 50  ' this value is 25 * 2
            fromAddress = 3654
            ModbusReadHoldingRegisters(1, fromAddress, scols, RegisterVals)

            For i = 1 To scols Step 2
                gridReadRanges2.Item(2, rowIndex - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                rowIndex += 1
            Next

            ResumeDrawing(gridWrite, True)
            ResumeDrawing(gridRead1, True)
            ResumeDrawing(gridReadLS, True)
            ResumeDrawing(gridReadStages, True)
            ResumeDrawing(gridReadThrows, True)
            ResumeDrawing(gridHECERead, True)
            ResumeDrawing(gridReadRanges, True)
            ' The disconnect runs only inside the successful-connect branch, after every block has
            ' been read.
            ModbusDisconnect()

        End If

    End Sub

    ''' <summary>
    ''' Writes, waits for the busy value to reach zero, then reads, timing each step separately in
    ''' milliseconds in its own label. The read comes after the wait, so the grids are reloaded only
    ''' once register 274 reports zero.
    ''' </summary>
    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Dim sw As Stopwatch = New Stopwatch()
        sw.Start()
        Cursor = Cursors.WaitCursor
        WriteModbus()
        sw.Stop()
        lblwritetime.Text = sw.ElapsedMilliseconds & " m/s"
        sw.Restart()
        WaitIsBusy()
        sw.Stop()
        lblExpresstime.Text = sw.ElapsedMilliseconds & " m/s"
        sw.Restart()
        ReadModbus()
        sw.Stop()
        lblreadtime.Text = sw.ElapsedMilliseconds & " m/s"
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Polls registers 274 and 275 as a float until it reads 0, first after a 50 ms delay and then
    ''' about every 10 ms. IsBusy starts at 1 so that at least one read happens.
    ''' </summary>
    Private Sub WaitIsBusy()
        Dim fromAddress, scols, IsBusy As Integer
        Dim regs(2) As Short
        ModbusConnect()
        scols = 2
        fromAddress = 274
        IsBusy = 1
        System.Threading.Thread.Sleep(50)
        While IsBusy <> 0
            ModbusReadHoldingRegisters(1, fromAddress, scols, regs)
            For i = 1 To scols Step 2
                ' CInt rounds, so a value such as 0.4 becomes 0 and ends the wait.
                IsBusy = CInt(ModbusRegistersToFloat(regs(i - 1), regs(i)))

            Next
            Threading.Thread.Sleep(10)
        End While

        ModbusDisconnect()
    End Sub

    ''' <summary>
    ''' Writes five blocks from gridWrite column 2, and does nothing if the connection fails. Each
    ''' cell's text is parsed by StringToNum, split into two registers by ModbusFloatToRegisters and
    ''' packed into RegisterVals from index 0 before being sent at startAddress.
    ''' </summary>
    Private Sub WriteModbus()
        Dim rowIndex, startAddress, scols, i As Integer
        Dim IntArray(1) As Int16

        If ModbusConnect() Then
            rowIndex = 0
            startAddress = 0
            scols = 70

            Dim reg As Integer = 0
            ' scols / 2 - 1 is 34, so rows 0-34 go to addresses 0-69, the same layout as the first
            ' read block (row r goes to address 2r).
            For i = 0 To scols / 2 - 1
                IntArray = ModbusFloatToRegisters(StringToNum(CStr(gridWrite.Item(2, i).Value)))  ' this must be string with minus
                RegisterVals(reg) = (IntArray(0))
                RegisterVals(reg + 1) = (IntArray(1))
                reg += 2
                rowIndex += 1
            Next
            ModbusWriteMultipleRegisters(1, startAddress, scols, RegisterVals)

            'Output Customization
            rowIndex = 50
            ' Rows 50-59 go to addresses 100-119, which keeps the row-to-address rule of 2r.
            startAddress = 100
            scols = 20   ' value in dec/int is 10 * 2
            reg = 0
            For i = 0 To scols / 2 - 1
                IntArray = ModbusFloatToRegisters(StringToNum(CStr(gridWrite.Item(2, rowIndex).Value)))  ' this must be string with minus
                RegisterVals(reg) = (IntArray(0))
                RegisterVals(reg + 1) = (IntArray(1))
                reg += 2
                rowIndex += 1
            Next
            ModbusWriteMultipleRegisters(1, startAddress, scols, RegisterVals)

            ' Com Customization
            rowIndex = 61
            ' 42 registers hold 21 values: rows 61-81 go to addresses 122-163.
            startAddress = 122
            scols = 42
            reg = 0
            For i = 0 To scols / 2 - 1
                IntArray = ModbusFloatToRegisters(StringToNum(CStr(gridWrite.Item(2, rowIndex).Value)))  ' this must be string with minus
                RegisterVals(reg) = (IntArray(0))
                RegisterVals(reg + 1) = (IntArray(1))
                reg += 2
                rowIndex += 1
            Next
            ModbusWriteMultipleRegisters(1, startAddress, scols, RegisterVals)


            rowIndex = 136
            ' Row 136, the last gridWrite row that the read fills, goes to addresses 272 and 273.
            startAddress = 272
            scols = 1 * 2
            reg = 0
            For i = 0 To scols / 2 - 1
                IntArray = ModbusFloatToRegisters(StringToNum(CStr(gridWrite.Item(2, rowIndex).Value)))  ' this must be string with minus
                RegisterVals(reg) = (IntArray(0))
                RegisterVals(reg + 1) = (IntArray(1))
                reg += 2
                rowIndex += 1
            Next
            ModbusWriteMultipleRegisters(1, startAddress, scols, RegisterVals)

            ' Row 60 goes to addresses 120 and 121 and is written last, after all the other
            ' blocks.
            rowIndex = 60                       ' System starts at 60
            startAddress = 120
            scols = 1 * 2
            reg = 0
            For i = 0 To scols / 2 - 1
                IntArray = ModbusFloatToRegisters(StringToNum(CStr(gridWrite.Item(2, rowIndex).Value)))  ' this must be string with minus
                RegisterVals(reg) = (IntArray(0))
                RegisterVals(reg + 1) = (IntArray(1))
                reg += 2
                rowIndex += 1
            Next
            ModbusWriteMultipleRegisters(1, startAddress, scols, RegisterVals)

            ModbusDisconnect()
        End If

    End Sub

    Private Sub mnuSoftwareLic_Click(sender As Object, e As EventArgs) Handles mnuSoftwareLic.Click
        ' Reuses the license form as a read-only notice: the text box and reject button are
        ' hidden, accept is relabelled "Ok", and the form is shown modally.
        Dim legalForm As New frmLegal
        legalForm.TextBox1.Visible = False
        legalForm.cmdAccept.Text = "Ok"
        legalForm.cmdReject.Visible = False
        legalForm.ShowDialog(Me)
    End Sub

End Class
