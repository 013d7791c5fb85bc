' Moves the form's grid values to and from a Modbus device, each value taking two consecutive
' 16-bit holding registers, so within a block grid row n sits at register offset 2n from the
' block's base. A refresh runs WriteModbus to send the editable gridWrite values, then WaitIsBusy
' to poll one register until it reads zero, then ReadModbus to fill the display grids. ReadModbus
' either reads every mapped range through ReadModbus_Everything, or reads only the blocks sized by
' NumCyls, NumLS, NumStages and NumThrows, which it reads first. RegisterVals is the shared buffer
' for all bulk reads and writes. Each top-level step opens and closes its own connection, and
' ReadModbus_Everything runs inside the connection ReadModbus has open.
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.Math
Imports eRCM_Express_Diagnostic.modDataDiagnostics
Imports System.Threading

Partial Public Class frmNorsavik
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every mapped range into the grids regardless of NumCyls, NumLS, NumStages or
    ''' NumThrows, and neither updates those counts nor hides rows. Each range is walked in chunks:
    ''' EndReg is the register number of the chunk's last value, at most 98 past StartReg and capped
    ''' at m, the first register of the range's last value. Holding-register numbers are written in
    ''' 4xxxx form and turned into zero-based offsets just before each request.
    ''' </summary>
    Private Sub ReadModbus_Everything()
        Dim i As Integer
        Dim k As Integer = 0
        Dim j As Integer
        Dim StartReg As Integer
        Dim EndReg As Integer
        Dim m As Integer

        StartReg = 40001
        ' 98 past the start gives 50 values, or 100 registers, per request.
        EndReg = StartReg + 98
        m = 40273
        If EndReg > m Then EndReg = m
        ' Loops while a value starting before m remains; for 40001 to 40273 this gives requests of
        ' 100, 100 and 74 registers, filling gridWrite rows 0 to 136.
        Do While StartReg < m
            ' Register count from StartReg through the second register of the value at EndReg:
            ' with EndReg 98 past StartReg, (49 + 1) * 2 = 100. Every start, step and cap here is
            ' odd, so the difference stays even and the division is exact.
            j = (((EndReg - StartReg) / 2) + 1) * 2
            ' Converts the register number to the zero-based offset the read call takes, so 40101
            ' becomes 100.
            StartReg = StartReg - 40001
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            ' i walks the odd indices and each value is built from RegisterVals(i) then
            ' RegisterVals(i - 1), undoing the pair order WriteModbus stores; k is the grid row,
            ' one per value, and carries on across chunks.
            For i = 1 To j Step 2
                gridWrite.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i
            ' The next chunk starts two registers past EndReg, right after the last value read;
            ' the loop test compares this 4xxxx number, not the offset computed above.
            StartReg = (EndReg) + 2
            EndReg = StartReg + 98
            If EndReg > m Then EndReg = m
        Loop

        ''read from 40275 to 40323
        k = 0
        ' Same walk for 40275 to 40323: one 50-register request, 25 values into gridRead1 rows 0
        ' to 24.
        StartReg = 40275
        EndReg = StartReg + 98
        m = 40323
        If EndReg > m Then EndReg = m

        Do While StartReg < m
            j = (((EndReg - StartReg) / 2) + 1) * 2
            StartReg = StartReg - 40001
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridRead1.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            StartReg = (EndReg) + 2
            EndReg = StartReg + 98
            If EndReg > m Then EndReg = m
        Loop

        ''read from 40325 to 40383
        k = 0
        ' One 60-register request, 30 values into gridRead2; the selective path in ReadModbus
        ' fills only its first 25 rows.
        StartReg = 40325
        EndReg = StartReg + 98
        m = 40383
        If EndReg > m Then EndReg = m

        Do While StartReg < m
            j = (((EndReg - StartReg) / 2) + 1) * 2
            StartReg = StartReg - 40001
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridRead2.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            StartReg = (EndReg) + 2
            EndReg = StartReg + 98
            If EndReg > m Then EndReg = m
        Loop

        ''read from 40385 to 40443
        k = 0
        ' One 60-register request, 30 values into gridCondMon.
        StartReg = 40385
        EndReg = StartReg + 98
        m = 40443
        If EndReg > m Then EndReg = m

        Do While StartReg < m
            j = (((EndReg - StartReg) / 2) + 1) * 2
            StartReg = StartReg - 40001
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridCondMon.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            StartReg = (EndReg) + 2
            EndReg = StartReg + 98
            If EndReg > m Then EndReg = m
        Loop

        ''read from 40445 to 41043
        Dim Col As Integer
        ' Three 200-register blocks, one per gridReadLS column 2, 4 and 6, each read as two
        ' 100-register requests giving 100 rows. Only the first block is decoded as Int32; the
        ' other two hold floats.
        For n = 1 To 3
            k = 0
            If n = 1 Then
                StartReg = 40445
                m = 40643
                Col = 2
            ElseIf n = 2 Then
                StartReg = 40645
                m = 40843
                Col = 4
            Else
                StartReg = 40845
                m = 41043
                Col = 6
            End If

            EndReg = StartReg + 98
            If EndReg > m Then EndReg = m

            Do While StartReg < m
                j = (((EndReg - StartReg) / 2) + 1) * 2
                StartReg = StartReg - 40001
                modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                For i = 1 To j Step 2
                    If n = 1 Then
                        gridReadLS.Item(Col, k).Value = ModbusRegistersToInt32(RegisterVals(i), RegisterVals(i - 1))
                    Else
                        gridReadLS.Item(Col, k).Value = modDataDiagnostics.ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                    End If
                    k = k + 1
                Next i

                StartReg = (EndReg) + 2
                EndReg = StartReg + 98
                If EndReg > m Then EndReg = m
            Loop
        Next n
        ''read from 41045 to 41403
        k = 0
        ' Six stage columns, each a contiguous block of RowCount values, so column c starts 2 *
        ' RowCount registers after column c - 1 and goes to grid column 2 * c. With 30 rows,
        ' column 1 spans 41045 to 41103 and is one 60-register request.
        For Col = 1 To 6

            StartReg = 41045 + (Col - 1) * gridReadStages.RowCount * 2
            EndReg = StartReg + 98
            m = StartReg + (gridReadStages.RowCount * 2) - 2

            If EndReg > m Then EndReg = m

            k = 0
            Do While StartReg < m
                j = (((EndReg - StartReg) / 2) + 1) * 2
                StartReg = StartReg - 40001
                modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                For i = 1 To j Step 2
                    gridReadStages.Item(2 * Col, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                    k = k + 1
                Next i

                StartReg = (EndReg) + 2
                EndReg = StartReg + 98
                If EndReg > m Then EndReg = m
            Loop
        Next Col

        ''Read in throw
        k = 0
        ' Same column layout for ten throw columns starting at 41405.
        For Col = 1 To 10

            StartReg = 41405 + (Col - 1) * gridReadThrows.RowCount * 2
            EndReg = StartReg + 98
            m = StartReg + (gridReadThrows.RowCount * 2) - 2

            If EndReg > m Then EndReg = m

            k = 0
            Do While StartReg < m
                j = (((EndReg - StartReg) / 2) + 1) * 2
                StartReg = StartReg - 40001
                modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                For i = 1 To j Step 2
                    gridReadThrows.Item(2 * Col, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                    k = k + 1
                Next i

                StartReg = (EndReg) + 2
                EndReg = StartReg + 98
                If EndReg > m Then EndReg = m
            Loop
        Next Col

        'read HECE points: head ends from 42005 and crank ends from 42805, alternating columns
        k = 0
        For Col = 1 To 20

            ' Odd Col values come from the 42005 block and even ones from the 42805 block, each
            ' moving one column block per pair: Col 1 and 2 start at 42005 and 42805, Col 3 and 4
            ' at those plus 2 * RowCount.
            StartReg = If(Col Mod 2 = 1, 42005, 42805) + ((Col - 1) \ 2) * gridHECERead.RowCount * 2
            EndReg = StartReg + 98
            m = StartReg + (gridHECERead.RowCount * 2) - 2

            If EndReg > m Then EndReg = m

            k = 0
            Do While StartReg < m
                j = (((EndReg - StartReg) / 2) + 1) * 2
                StartReg = StartReg - 40001
                modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                For i = 1 To j Step 2
                    gridHECERead.Item(2 * Col, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                    k = k + 1
                Next i

                StartReg = (EndReg) + 2
                EndReg = StartReg + 98
                If EndReg > m Then EndReg = m
            Loop
        Next Col

        ''read from 43605 to 43653
        k = 0
        ' One 50-register request, 25 values into gridReadRanges.
        StartReg = 43605
        EndReg = StartReg + 98
        m = 43653
        If EndReg > m Then EndReg = m

        Do While StartReg < m
            j = (((EndReg - StartReg) / 2) + 1) * 2
            StartReg = StartReg - 40001
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridReadRanges.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            StartReg = (EndReg) + 2
            EndReg = StartReg + 98
            If EndReg > m Then EndReg = m
        Loop
    End Sub

    ''' <summary>
    ''' Does nothing when ModbusConnect fails. Otherwise suspends drawing, clears the grids, fills
    ''' them, resumes drawing and disconnects. With chkReadAll unchecked, the counts read from
    ''' gridRead2 decide which gridWrite rows are shown and how many gridReadLS rows and stage,
    ''' throw and HECE columns are requested, so those counts are read before every block that
    ''' depends on them.
    ''' </summary>
    Private Sub ReadModbus()
        Dim i As Integer
        Dim k As Integer
        Dim j As Integer
        Dim StartReg As Integer
        Dim col As Integer

        If ModbusConnect() Then
            modDataDiagnostics.SuspendDrawing(gridWrite)
            modDataDiagnostics.SuspendDrawing(gridRead1)
            modDataDiagnostics.SuspendDrawing(gridReadLS)
            modDataDiagnostics.SuspendDrawing(gridReadStages)
            modDataDiagnostics.SuspendDrawing(gridReadThrows)
            modDataDiagnostics.SuspendDrawing(gridHECERead)
            modDataDiagnostics.SuspendDrawing(gridReadRanges)
            ClearGrids()
            ' The full read skips the count-driven steps below, so NumCyls, NumLS, NumStages,
            ' NumThrows and row visibility keep their previous values.
            If chkReadAll.Checked Then
                ReadModbus_Everything()
                modDataDiagnostics.ResumeDrawing(gridWrite, True)
                modDataDiagnostics.ResumeDrawing(gridRead1, True)
                modDataDiagnostics.ResumeDrawing(gridReadLS, True)
                modDataDiagnostics.ResumeDrawing(gridReadStages, True)
                modDataDiagnostics.ResumeDrawing(gridReadThrows, True)
                modDataDiagnostics.ResumeDrawing(gridHECERead, True)
                modDataDiagnostics.ResumeDrawing(gridReadRanges, True)
                modDataDiagnostics.ModbusDisconnect()
                Exit Sub
            End If

            ' Selective read of gridWrite, each block's offset being twice its first row: rows
            ' 0-29, 30-49, 50-69 and 70-79 come from offsets 0, 60, 100 and 140, and row 136 from
            ' 272. Rows 80 to 135 are not read on this path.
            k = 0
            j = 60
            StartReg = 0
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridWrite.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            k = 30
            j = 40
            StartReg = 60
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridWrite.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            k = 50
            j = 40
            StartReg = 100
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridWrite.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            k = 70
            j = 20
            StartReg = 140
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridWrite.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            k = 136
            j = 2
            StartReg = 272
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridWrite.Item(2, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i
            ''read from 40275 to 40323
            j = 50
            ' Offset 274 is the register WaitIsBusy polls, so gridRead1 row 0 shows the value that
            ' wait ended on.
            StartReg = 274
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            k = 1
            For i = 1 To j Step 2
                gridRead1.Item(2, k - 1).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            ''read from 40325 to 40355
            j = 32
            StartReg = 324
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            ' k starts at 1 and the row is k - 1; after these 16 values k is 17, and the next read
            ' carries on from there.
            k = 1
            For i = 1 To j Step 2
                gridRead2.Item(2, k - 1).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i
            ' The counts come from gridRead2 rows 8 to 11; CInt rounds the floats to whole
            ' numbers.
            NumCyls = CInt(gridRead2.Item(2, 8).Value)
            NumLS = CInt(gridRead2.Item(2, 9).Value)
            NumStages = CInt(gridRead2.Item(2, 10).Value)
            NumThrows = CInt(gridRead2.Item(2, 11).Value)
            ''Designed for 20 cylinders
            'T_L_C_I_SD
            j = 18
            ' Offset 356 directly follows the 32 registers from 324, so these 9 values land in
            ' gridRead2 rows 16 to 24 through the carried-over k.
            StartReg = 356
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridRead2.Item(2, k - 1).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            'hide stage if required
            For m = 1 To 6
                ' gridWrite rows 4 to 9 belong to stages 1 to 6; rows above NumStages are hidden,
                ' so NumStages 2 shows rows 4 and 5 only.
                If m > NumStages Then
                    gridWrite.Rows.Item(m + 3).Visible = False
                Else
                    gridWrite.Rows.Item(m + 3).Visible = True
                End If
            Next

            'hide Cylinder
            k = 1
            ' Each cylinder owns two gridWrite rows from row 10 on: cylinder m uses rows 8 + 2m
            ' and 9 + 2m, so cylinder 10 uses rows 28 and 29.
            For m = 1 To 10
                If m > NumCyls Then
                    gridWrite.Rows.Item(9 + k).Visible = False
                    gridWrite.Rows.Item(9 + k + 1).Visible = False
                    k = k + 2
                Else
                    gridWrite.Rows.Item(9 + k).Visible = True
                    gridWrite.Rows.Item(9 + k + 1).Visible = True
                    k = k + 2
                End If

            Next

            'cond Monitoring points
            j = 60
            ' One 60-register request, 30 values into gridCondMon rows 0 to 29.
            StartReg = 384
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            k = 1
            For i = 1 To j Step 2
                gridCondMon.Item(2, k - 1).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            ''read LS, 50 LS per read command
            If NumLS > 50 Then
                ' A request carries at most 50 values here, so more than 50 rows are read in two
                ' passes: rows 0-49 from offsets 444, 644 and 844, then the remaining NumLS - 50
                ' from 100 registers later into rows from 50. NumLS 70 reads 50 values, then 20
                ' values (40 registers).
                j = 100
                k = 0
                For col = 2 To 6 Step 2
                    If col = 2 Then
                        StartReg = 444
                    ElseIf col = 4 Then
                        StartReg = 644
                    Else
                        StartReg = 844
                    End If

                    For m = col To gridReadLS.ColumnCount - 1 Step 4
                        modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                        For i = 1 To j Step 2
                            ' The block at offset 444 holds Int32 values; the blocks at 644 and
                            ' 844 hold floats.
                            If col = 2 Then
                                gridReadLS.Item(m, k).Value = CInt(ModbusRegistersToInt32(RegisterVals(i), RegisterVals(i - 1)))
                            Else
                                gridReadLS.Item(m, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                            End If
                            k = k + 1
                        Next i
                        k = 0
                    Next m
                Next col
                k = 50
                j = (NumLS - 50) * 2
                For col = 2 To 6 Step 2
                    If col = 2 Then
                        StartReg = 544
                    ElseIf col = 4 Then
                        StartReg = 744
                    Else
                        StartReg = 944
                    End If

                    For m = col To gridReadLS.ColumnCount - 1 Step 4

                        modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                        For i = 1 To j Step 2
                            If col = 2 Then
                                gridReadLS.Item(m, k).Value = ModbusRegistersToInt32(RegisterVals(i), RegisterVals(i - 1))
                            Else
                                gridReadLS.Item(m, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                            End If
                            k = k + 1
                        Next i
                        k = 50
                    Next m
                Next col
            Else
                ' Up to 50 rows fit in one request per block of NumLS * 2 registers.
                j = NumLS * 2
                k = 0
                For col = 2 To 6 Step 2
                    If col = 2 Then
                        StartReg = 444
                    ElseIf col = 4 Then
                        StartReg = 644
                    Else
                        StartReg = 844
                    End If

                    For m = col To gridReadLS.ColumnCount - 1 Step 4
                        modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                        For i = 1 To j Step 2
                            If col = 2 Then
                                gridReadLS.Item(m, k).Value = ModbusRegistersToInt32(RegisterVals(i), RegisterVals(i - 1))
                            Else
                                gridReadLS.Item(m, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                            End If
                            k = k + 1
                        Next i
                        k = 0
                    Next m
                Next col
            End If

            ''read stage, read per column (1,3,5,7,9,11), doubles 2,4,6,8,10,12
            j = gridReadStages.RowCount * 2
            ' Each stage column is one request of RowCount values, and StartReg advances by j, so
            ' the columns are read back to back from offset 1044.
            k = 0

            StartReg = 1044
            For col = 2 To gridReadStages.ColumnCount - 1 Step 2
                ' The fifth header character is converted to a number and compared with NumStages;
                ' the first column above the count ends the loop and later columns are not read.
                ' With NumStages 3, columns 2, 4 and 6 are read from 1044, 1044 + j and 1044 + 2j.
                If gridReadStages.Columns(col).HeaderText.Substring(4, 1) > NumStages Then
                    Exit For
                End If
                modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                For i = 1 To j Step 2
                    gridReadStages.Item(col, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                    k = k + 1
                Next i

                StartReg = StartReg + j
                k = 0
            Next col

            j = gridReadThrows.RowCount * 2
            k = 0
            StartReg = 1404
            For col = 2 To gridReadThrows.ColumnCount - 1 Step 2
                ' Throw columns from offset 1404 work the same way, the throw number being the
                ' sixth header character.
                If gridReadThrows.Columns(col).HeaderText.Substring(5, 1) > NumThrows Then
                    Exit For
                End If
                modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                For i = 1 To j Step 2
                    gridReadThrows.Item(col, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                    k = k + 1
                Next i

                StartReg = StartReg + j
                k = 0
            Next col

            'read HECE
            j = gridHECERead.RowCount * 2
            k = 0

            ' The block at 2004 fills columns 2, 6, 10 and on, and the block at 2804 fills 4, 8,
            ' 12 and on, each advancing RowCount values per column. The fourth header character is
            ' compared with NumThrows, and each block stops at its first column above it.
            For col = 2 To 4 Step 2
                If col = 2 Then
                    StartReg = 2004
                Else
                    StartReg = 2804
                End If

                For m = col To gridHECERead.ColumnCount - 1 Step 4
                    If gridHECERead.Columns(m).HeaderText.Substring(3, 1) > NumThrows Then
                        Exit For
                    End If


                    modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
                    For i = 1 To j Step 2
                        gridHECERead.Item(m, k).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                        k = k + 1

                    Next i
                    StartReg = StartReg + j
                    k = 0
                Next m
            Next col

            k = 1
            j = 50
            ' One 50-register request, 25 values into gridReadRanges.
            StartReg = 3604
            modDataDiagnostics.ModbusReadHoldingRegisters(1, StartReg, j, RegisterVals)
            For i = 1 To j Step 2
                gridReadRanges.Item(2, k - 1).Value = ModbusRegistersToFloat(RegisterVals(i), RegisterVals(i - 1))
                k = k + 1
            Next i

            modDataDiagnostics.ResumeDrawing(gridWrite, True)
            modDataDiagnostics.ResumeDrawing(gridRead1, True)
            modDataDiagnostics.ResumeDrawing(gridReadLS, True)
            modDataDiagnostics.ResumeDrawing(gridReadStages, True)
            modDataDiagnostics.ResumeDrawing(gridReadThrows, True)
            modDataDiagnostics.ResumeDrawing(gridHECERead, True)
            modDataDiagnostics.ResumeDrawing(gridReadRanges, True)
            modDataDiagnostics.ModbusDisconnect()
        End If
    End Sub

    ''' <summary>
    ''' Runs one write, wait and read cycle and shows each phase's time in milliseconds. ReadModbus
    ''' runs only after WaitIsBusy has seen offset 274 read as zero following the write.
    ''' </summary>
    Private Sub cmdRefresh_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefresh.Click
        Dim s As Stopwatch = New Stopwatch

        ' Forces gridWrite rows 136 and 37 to 1 before writing; WriteModbus sends these to offsets
        ' 272 and 74 in its last two requests.
        If chkAutoForceeRCMCalcs.Checked Then
            gridWrite.Item(2, 136).Value = 1
            gridWrite.Item(2, 37).Value = 1
        End If
        Me.Cursor = Cursors.WaitCursor
        s.Start()

        'Fill Modbus RegisterVals() from screen
        WriteModbus()

        s.Stop()
        lblwritetime.Text = s.ElapsedMilliseconds & " m/s"
        ' Restart zeroes the watch, so each label shows only its own phase.
        s.Restart()

        WaitIsBusy()

        s.Stop()
        lblExpresstime.Text = s.ElapsedMilliseconds & " m/s"
        s.Restart()

        ReadModbus()

        ' The watch is still running; ElapsedMilliseconds reads it without stopping it.
        lblreadtime.Text = s.ElapsedMilliseconds & " m/s"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens its own connection and polls the float at offset 274 every 20 ms until it reads zero,
    ''' then disconnects and pauses for WaitAfterWriteMilliseconds before returning.
    ''' </summary>
    Private Sub WaitIsBusy()
        Dim k As Integer
        Dim StartReg As Integer
        Dim j As Integer
        Dim RegisterTemp(2) As Int16
        modDataDiagnostics.ModbusConnect()

        k = 2
        StartReg = 274
        ' A non-zero start so the loop body runs at least once.
        j = 1
        ' j is an Integer, so the float is rounded to even on assignment, and any value from -0.5
        ' to 0.5 ends the wait. The loop has no limit; it returns only once the value
        ' reads as zero.
        Do While j <> 0
            System.Threading.Thread.Sleep(20)
            ModbusReadHoldingRegisters(1, StartReg, k, RegisterTemp)
            j = ModbusRegistersToFloat(RegisterTemp(1), RegisterTemp(0))
        Loop
        modDataDiagnostics.ModbusDisconnect()
        System.Threading.Thread.Sleep(modDataDiagnostics.WaitAfterWriteMilliseconds)
    End Sub

    ''' <summary>
    ''' Converts gridWrite column 2 values to register pairs and sends them one request per block,
    ''' row n always going to offset 2n. Rows 0-36, 38, 50-65, 70-79, 136 and finally 37 are
    ''' written; other rows are not sent. Does nothing when ModbusConnect fails.
    ''' </summary>
    Private Sub WriteModbus()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim RegisterTemp(1) As Int16

        If ModbusConnect() Then
            l = 60
            k = 0
            ' RegisterVals is allocated in Load. Each block overwrites only its first l elements,
            ' and only those l are sent.
            For i = 0 To (l / 2) - 1
                ' l registers hold l / 2 values, so 60 registers take rows 0 to 29.
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, i).Value))
                ' RegisterTemp(1) goes to the even index and RegisterTemp(0) to the odd one, the
                ' pair order the reads undo by passing RegisterVals(i) before RegisterVals(i - 1).
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ' Rows 30 to 36 to offsets 60-73; row 37 is left out here and sent in its own final
            ' request.
            j = 30
            l = 14
            k = 60
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ' Row 38 to offset 76.
            j = 38
            l = 2
            k = 76
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ''set read sync
            j = 50
            ' Rows 50 to 59 to offsets 100-119.
            l = 20
            k = 100
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ''COnfig bench - don't need these.  Only have for testing
            j = 70
            ' Rows 70 to 79 to offsets 140-159.
            l = 20
            k = 140
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)


            ''varibles
            j = 60
            ' Rows 60 to 65 go out one request each, to offsets 120 to 130.
            l = 2
            k = 120
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            j = 61
            l = 2
            k = 122
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ''SW_Err
            j = 62
            l = 2
            k = 124
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)


            ''enable logging, Log-Level
            j = 63
            l = 2
            k = 126
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ''ResetHistory,ClrHistoryNewDay
            j = 64
            l = 2
            k = 128
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ''enable scope, pause
            j = 65
            l = 2
            k = 130
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ' Row 136 to offset 272, the same pair the selective read brings back into row 136.
            j = 136
            l = 2
            k = 272
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)

            ' Row 37 to offset 74, sent after every other block.
            j = 37
            l = 2
            k = 74
            For i = 0 To (l / 2) - 1
                RegisterTemp = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, (j)).Value))
                RegisterVals((i * 2)) = RegisterTemp(1)
                RegisterVals((i * 2) + 1) = RegisterTemp(0)
                j = j + 1
            Next
            ModbusWriteMultipleRegisters(1, k, l, RegisterVals)
            modDataDiagnostics.ModbusDisconnect()
        End If
    End Sub

    ''' <summary>
    ''' Reuses the legal dialog as a notice: the text box and reject button are hidden and the
    ''' accept button reads Ok. ShowDialog with this form as owner blocks until it closes.
    ''' </summary>
    Private Sub mnuSoftwareLic_Click(sender As System.Object, e As System.EventArgs) Handles mnuSoftwareLic.Click
        Dim frm As frmLegal = New frmLegal

        frm.TextBox1.Visible = False
        frm.cmdAccept.Text = "Ok"
        frm.cmdReject.Visible = False
        frm.ShowDialog(Me)
    End Sub


End Class
