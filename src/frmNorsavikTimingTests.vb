''' <summary>
''' Measures how long a Modbus device takes to accept inputs, finish a calculation and return
''' outputs, over a run of NUM_TEST_POINTS random operating points. The load handler copies value
''' ranges and counts from two grids on frmRef into fields. cmdTest_Click resets the display, runs
''' the quick, regular or full routine chosen by the option buttons, and then ShowResults charts and
''' summarizes the three timing arrays. Each routine calls GenOptPoint to put a new point in the
''' Curr fields, then times the writes, the busy wait in WaitIsBusy and the block reads, storing
''' milliseconds by point index. Escape sets a flag that each routine checks before every point.
''' </summary>
Public Class frmNorsavikTimingTests

    ''' <summary>
    ''' Sets both the number of points per run and the upper bound of the timing arrays, so the
    ''' arrays have elements 0 to 100. Every loop uses 1 to 100, so element 0 is never written or
    ''' shown.
    ''' </summary>
    Const NUM_TEST_POINTS As Integer = 100

    ''' <summary>
    ''' Cleared at the start of each run and set by the Escape handler. The test routines only look
    ''' at it at the top of each point, so a point already under way finishes first.
    ''' </summary>
    Dim CancelTest As Boolean

    ''' <summary>
    ''' Elapsed milliseconds per point for the write phase, the busy wait and the read phase,
    ''' indexed 1 to NUM_TEST_POINTS and zeroed before each run.
    ''' </summary>
    Dim WriteTime(NUM_TEST_POINTS) As Single
    Dim CalcTime(NUM_TEST_POINTS) As Single
    Dim ReadTime(NUM_TEST_POINTS) As Single
    ''' <summary>
    ''' Limits read from the parent form at load. GenOptPoint draws each new value near the middle
    ''' of these ranges and clamps it to them.
    ''' </summary>
    Dim PsMin As Single, PsMax As Single
    Dim PdMin As Single, PdMax As Single
    Dim RPMMin As Single, RPMMax As Single
    ''' <summary>
    ''' Indexed 1 to 6 by GenOptPoint, one pair per slot; index 0 is not used.
    ''' </summary>
    Dim TsMin(6) As Single, TsMax(6) As Single
    ''' <summary>
    ''' LSMin is fixed at 1 on load. LSMax also caps how many blocks RegularTest reads in its first
    ''' three output regions.
    ''' </summary>
    Dim LSMin As Integer, LSMax As Integer

    ''' <summary>
    ''' The operating point most recently generated. It persists between calls so GenOptPoint can
    ''' compare each new value with the previous one before the test routines encode it.
    ''' </summary>
    Dim CurrPs As Single, CurrPd As Single, CurrRPM As Single, CurrTs(6) As Single, CurrLS As Integer
    ''' <summary>
    ''' Counts read from gridRead2. RegularTest uses NumThrows and NumCyls to cap the number of
    ''' blocks it reads in its later output regions.
    ''' </summary>
    Dim NumThrows As Integer, NumCyls As Integer, NumStgs As Integer

    ''' <summary>
    ''' Must be set before the form is shown, because the load handler reads both grids through it.
    ''' </summary>
    Public frmRef As frmNorsavik

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Every value comes from column 2 of a grid. Rows 0 to 5 hold the minimum and maximum of Ps,
    ''' Pd and RPM in turn.
    ''' </summary>
    Private Sub frmNorsavikTimingTests_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' READ INPUTS
        Dim gRef As DataGridView, LSCnt As Integer
        ' LEARN NORSAVIK READ AND FIND APPROPRIATE INDICES
        gRef = frmRef.gridReadRanges
        PsMin = StringToNum(gRef.Item(2, 0).Value)
        PsMax = StringToNum(gRef.Item(2, 1).Value)
        PdMin = StringToNum(gRef.Item(2, 2).Value)
        PdMax = StringToNum(gRef.Item(2, 3).Value)
        RPMMin = StringToNum(gRef.Item(2, 4).Value)
        RPMMax = StringToNum(gRef.Item(2, 5).Value)
        LSCnt = 1
        ' The loop runs with cntr 1, 3 and 5. Rows 10 and 11 go to index 1, rows 12 and 13 to
        ' index 2, and rows 14 and 15 to index 3.
        For cntr As Integer = 1 To 6 Step 2
            TsMin(LSCnt) = StringToNum(gRef.Item(2, 9 + cntr).Value)
            TsMax(LSCnt) = StringToNum(gRef.Item(2, 9 + cntr + 1).Value)
            LSCnt += 1
        Next
        gRef = Nothing

        ' LEARN READ OUTPUTS QUICK RANGES
        gRef = frmRef.gridRead2
        ' LS is always drawn from 1 upward. Row 9 gives its maximum, row 8 the cylinder count, row
        ' 10 the stage count and row 11 the throw count.
        LSMin = 1
        LSMax = StringToNum(gRef.Item(2, 9).Value)
        NumCyls = StringToNum(gRef.Item(2, 8).Value)
        NumThrows = StringToNum(gRef.Item(2, 11).Value)
        NumStgs = StringToNum(gRef.Item(2, 10).Value)
        gRef = Nothing

    End Sub

    ''' <summary>
    ''' Only sets the flag. The test loops run on the UI thread, so the key press can only be
    ''' processed when a loop calls Application.DoEvents at the end of a point.
    ''' </summary>
    Private Sub frmNorsavikTimingTests_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            CancelTest = True
        End If

    End Sub

    ''' <summary>
    ''' Polls the device by reading two registers at offset 274, which the comment numbers 40275,
    ''' and rebuilds a float from them. The loop ends only when that float, converted to Integer for
    ''' the Do While test, becomes 0, so a value such as 0.4 also ends it. The cancel flag is not
    ''' checked inside.
    ''' </summary>
    Private Sub WaitIsBusy()
        Dim RRegAddr As Integer, RCnt As Integer, RVals(2) As Short, Temp As Integer

        RCnt = 2
        RRegAddr = 274  ' Read Input = Register 40275
        Temp = 1
        Do While Temp
            ' Sleeping before the first read means even an instant calculation is timed as at
            ' least 20 ms.
            Threading.Thread.Sleep(20)
            ModbusReadHoldingRegisters(1, RRegAddr, RCnt, RVals)
            ' RVals(1) is passed as the first argument, the reverse of array order, mirroring how
            ' the writes put the second converted word into the lower register.
            Temp = ModbusRegistersToFloat(RVals(1), RVals(0))
        Loop
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click


        ' Opens and at once closes a connection only to check that the device is reachable before
        ' the display is touched. Each test routine connects again on its own.
        If Not ModbusConnect() Then
            MsgBox("Unable to connect to mCore.")
            Exit Sub
        End If
        ModbusDisconnect()

        CancelTest = False
        Me.chartWrite.Series(0).Points.Clear()
        Me.chartCalc.Series(0).Points.Clear()
        Me.chartRead.Series(0).Points.Clear()
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = NUM_TEST_POINTS
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        Array.Clear(WriteTime, 0, WriteTime.Length)
        Array.Clear(CalcTime, 0, CalcTime.Length)
        Array.Clear(ReadTime, 0, ReadTime.Length)
        ' The button and options stay disabled for the whole run. Without this, the DoEvents calls
        ' inside the test loops would let a second click start a nested run or change the chosen
        ' mode.
        cmdTest.Enabled = False
        optFullTest.Enabled = False
        optQuickTest.Enabled = False
        optRegularTest.Enabled = False
        lblWriteMin.Text = ""
        lblWriteMax.Text = ""
        lblWriteAvg.Text = ""
        lblCalcMin.Text = ""
        lblCalcMax.Text = ""
        lblCalcAvg.Text = ""
        lblReadMin.Text = ""
        lblReadMax.Text = ""
        lblReadAvg.Text = ""
        ' Lets the cleared charts, labels and progress bar repaint before the chosen routine
        ' blocks the UI thread.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor


        ' If no option is checked, no routine runs and ShowResults reports all zeros.
        If optQuickTest.Checked Then
            QuickTest()
        ElseIf optRegularTest.Checked Then
            RegularTest()
        ElseIf optFullTest.Checked Then
            FullTest()
        End If

        ' Runs even when a routine returned early. After a failed connection inside a routine,
        ' every point shows 0 ms.
        ShowResults()

        ProgressBar1.Visible = False
        cmdTest.Enabled = True
        optFullTest.Enabled = True
        optQuickTest.Enabled = True
        optRegularTest.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Times the smallest exchange: 20 input registers written from offset 0, a one-float write at
    ''' offset 272, the busy wait, and a single 82-register read from offset 274.
    ''' </summary>
    Private Sub QuickTest()
        Dim swTime As New Stopwatch
        Dim wAddr As Integer, RCnt As Integer
        Dim WVals(1) As Short
        Dim cntr As Integer, RResp(300) As Short

        If Not ModbusConnect() Then
            MsgBox("Unable to connect to mCore.")
            Exit Sub
        End If

        ' Quick test
        For cntr = 1 To NUM_TEST_POINTS
            If CancelTest Then Exit For
            ' Generate operating point
            GenOptPoint()
            'Write operating conditions and read error codes
            'EXPRESS PART: A)  Write
            '1)  Array function:  Fill array with values to write
            '2)  Call ModbusWriteMultipleRegisters
            Array.Clear(RResp, 0, RResp.Length)
            ' Restarted only after GenOptPoint and the buffer clear, so the write time covers
            ' encoding and the two writes but not point generation.
            swTime.Restart()
            'Write LS, Throws, Cyls*, Stgs*, Ps, Pd, RPM, Ts(1:6), Pf(1:6), Tf(1:6),Vf(1:6) beginning at Register 40001
            RCnt = 20
            ' The 20 registers are ten floats in pairs: LS at 0 and 1, Ps at 2 and 3, Pd at 4 and
            ' 5, RPM at 6 and 7, then Ts(1) to Ts(6) at 8 to 19.
            wAddr = 0   ' 40001

            ' Each float becomes two 16-bit words. The second word returned goes to the lower
            ' register, the same order WaitIsBusy uses when it rebuilds a float.
            WVals = ModbusFloatToRegisters(CurrLS)
            RResp(0) = WVals(1)
            RResp(1) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrPs)
            RResp(2) = WVals(1)
            RResp(3) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrPd)
            RResp(4) = WVals(1)
            RResp(5) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrRPM)
            RResp(6) = WVals(1)
            RResp(7) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(1))
            RResp(8) = WVals(1)
            RResp(9) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(2))
            RResp(10) = WVals(1)
            RResp(11) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(3))
            RResp(12) = WVals(1)
            RResp(13) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(4))
            RResp(14) = WVals(1)
            RResp(15) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(5))
            RResp(16) = WVals(1)
            RResp(17) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(6))
            RResp(18) = WVals(1)
            RResp(19) = WVals(0)
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)
            'Write Calculate [=1]
            ' (Calculate register# 40273 at location 272)
            Array.Clear(RResp, 0, RResp.Length)
            ' RResp is reused from the input write, which is why it was cleared above; only its
            ' first two words, holding 1.0, are sent.
            RCnt = 2
            wAddr = 272
            WVals = ModbusFloatToRegisters(1)
            RResp(0) = WVals(1)
            RResp(1) = WVals(0)
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)
            swTime.Stop()
            ' ElapsedMilliseconds is a whole Long count, so each stored time is a whole number of
            ' milliseconds.
            WriteTime(cntr) = swTime.ElapsedMilliseconds

            'B) Wait for mCore to finish calculations
            swTime.Restart()
            WaitIsBusy()
            swTime.Stop()
            CalcTime(cntr) = swTime.ElapsedMilliseconds

            'C)  Read error codes
            '1)  Call ModbusReadHoldingRegisters from Register 40275 in blocks of 100 registers
            Array.Clear(RResp, 0, RResp.Length)
            swTime.Restart()
            ' Registers are numbered from 40001 and turned into zero-based offsets by subtracting
            ' 40001. Each RCnt is the inclusive span counted in whole float pairs. Here the cap
            ' cuts the first block to 40275 through 40355, so RCnt is ((40355 - 40275) / 2 + 1) *
            ' 2 = 82 at offset 274, and the next start, 40357, passes the cap and ends the loop.
            Dim RStart As Integer = 40275
            Dim REnd As Integer = RStart + 98
            Dim MaxReg As Integer = 40355
            If REnd > MaxReg Then REnd = MaxReg
            Do While RStart < MaxReg
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ' Each block overwrites RResp from the start, and its 301 words hold a full
                ' 100-register block. The values are not examined; only the elapsed time is kept.
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
            Loop
            swTime.Stop()
            ReadTime(cntr) = swTime.ElapsedMilliseconds
            ' Updating the bar and pumping messages here is the only point where Escape can be
            ' seen between points.
            ProgressBar1.Value = cntr
            Application.DoEvents()

        Next cntr
        ' Also reached after Escape, since Exit For falls through to here. A connect failure
        ' returns before any connection is open.
        ModbusDisconnect()
    End Sub

    ''' <summary>
    ''' Moves every input of the shared operating point to a new random value. For Ps, Pd, RPM and
    ''' each Ts it takes the middle of the range, adds an integer offset of up to about 31 percent
    ''' of the range, and clamps the result to the limits. LS is drawn as a whole number.
    ''' </summary>
    Private Sub GenOptPoint()
        Dim ValRange As Single, ValTemp As Single
        Dim RanGen As New Random
        Dim cntr2 As Integer

        ValRange = PsMax - PsMin
        ValTemp = PsMin + ValRange / 2
        ' Random.Next takes Integer bounds and excludes the upper one, so the Single limits are
        ' rounded. For example, a range of 100 gives Next(-31, 31), an offset from -31 to 30 added
        ' to the middle of the range, then clamped to the minimum and maximum.
        ValTemp += RanGen.Next(-ValRange * 0.31, ValRange * 0.31)
        If ValTemp < PsMin Then ValTemp = PsMin
        If ValTemp > PsMax Then ValTemp = PsMax
        ' If the result equals the value from the previous point, it is moved by 0.1: down at the
        ' maximum and otherwise up. For example, a repeat of 50 in a 0 to 100 range becomes 50.1.
        If ValTemp = CurrPs Then
            If ValTemp = PsMin Then
                ValTemp += 0.1
            ElseIf ValTemp = PsMax Then
                ValTemp -= 0.1
            Else
                ValTemp += 0.1
            End If
        End If
        CurrPs = ValTemp
        ValRange = PdMax - PdMin
        ValTemp = PdMin + ValRange / 2
        ValTemp += RanGen.Next(-ValRange * 0.31, ValRange * 0.31)
        If ValTemp < PdMin Then ValTemp = PdMin
        If ValTemp > PdMax Then ValTemp = PdMax
        If ValTemp = CurrPd Then
            If ValTemp = PdMin Then
                ValTemp += 0.1
            ElseIf ValTemp = PdMax Then
                ValTemp -= 0.1
            Else
                ValTemp += 0.1
            End If
        End If
        CurrPd = ValTemp
        ValRange = RPMMax - RPMMin
        ValTemp = RPMMin + ValRange / 2
        ValTemp += RanGen.Next(-ValRange * 0.31, ValRange * 0.31)
        If ValTemp < RPMMin Then ValTemp = RPMMin
        If ValTemp > RPMMax Then ValTemp = RPMMax
        If ValTemp = CurrRPM Then
            If ValTemp = RPMMin Then
                ValTemp += 0.1
            ElseIf ValTemp = RPMMax Then
                ValTemp -= 0.1
            Else
                ValTemp += 0.1
            End If
        End If
        CurrRPM = ValTemp
        ' Each of the six slots uses its own limits and its own previous value, with the same
        ' middle, offset, clamp and nudge steps as above.
        For cntr2 = 1 To 6
            ValRange = TsMax(cntr2) - TsMin(cntr2)
            ValTemp = TsMin(cntr2) + ValRange / 2
            ValTemp += RanGen.Next(-ValRange * 0.31, ValRange * 0.31)
            If ValTemp < TsMin(cntr2) Then ValTemp = TsMin(cntr2)
            If ValTemp > TsMax(cntr2) Then ValTemp = TsMax(cntr2)
            If ValTemp = CurrTs(cntr2) Then
                If ValTemp = TsMin(cntr2) Then
                    ValTemp += 0.1
                ElseIf ValTemp = TsMax(cntr2) Then
                    ValTemp -= 0.1
                Else
                    ValTemp += 0.1
                End If
            End If
            CurrTs(cntr2) = ValTemp
        Next
        ' The upper bound is exclusive, so the value runs from LSMin to LSMax.
        CurrLS = RanGen.Next(LSMin, LSMax + 1)

    End Sub

    ''' <summary>
    ''' Times a fuller exchange than QuickTest. It writes offsets 0 to 273 in five writes, with only
    ''' the operating point and the value 1.0 at 272 nonzero, waits on the busy value, then reads
    ''' six output regions in 100-register blocks whose number is capped by LSMax, NumThrows or
    ''' NumCyls.
    ''' </summary>
    Private Sub RegularTest()
        Dim swTime As New Stopwatch
        Dim wAddr As Integer, RCnt As Integer
        Dim WVals(1) As Short
        Dim cntr As Integer, RResp(300) As Short

        If Not ModbusConnect() Then
            MsgBox("Unable to connect to mCore.")
            Exit Sub
        End If

        ' Regular Test
        For cntr = 1 To NUM_TEST_POINTS
            If CancelTest Then Exit For
            ' Generate operating point
            GenOptPoint()
            'Write operating conditions and read error codes
            'EXPRESS PART: A)  Write
            '1)  Array function:  Fill array with values to write
            '2)  Call ModbusWriteMultipleRegisters
            Array.Clear(RResp, 0, RResp.Length)
            swTime.Restart()
            'Write LS, Throws, Cyls*, Stgs*, Ps, Pd, RPM, Ts(1:6), Pf(1:6), Tf(1:6),Vf(1:6) beginning at Register 40001
            RCnt = 98
            ' 98 registers are sent, but only the first 20 hold the encoded point; the rest go out
            ' as the zeros left by the clear above.
            wAddr = 0   ' 40001

            WVals = ModbusFloatToRegisters(CurrLS)
            RResp(0) = WVals(1)
            RResp(1) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrPs)
            RResp(2) = WVals(1)
            RResp(3) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrPd)
            RResp(4) = WVals(1)
            RResp(5) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrRPM)
            RResp(6) = WVals(1)
            RResp(7) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(1))
            RResp(8) = WVals(1)
            RResp(9) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(2))
            RResp(10) = WVals(1)
            RResp(11) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(3))
            RResp(12) = WVals(1)
            RResp(13) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(4))
            RResp(14) = WVals(1)
            RResp(15) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(5))
            RResp(16) = WVals(1)
            RResp(17) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(6))
            RResp(18) = WVals(1)
            RResp(19) = WVals(0)
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write Pf(1:6), Tf(1:6),Vf(1:6) beginning at Register 40097
            Array.Clear(RResp, 0, RResp.Length)
            ' From here the buffer stays zeroed, so these three writes send only zeros. The writes
            ' cover 0 to 97, 96 to 147, 146 to 197, 196 to 247 and 246 to 273, so offsets 96, 97,
            ' 146, 147, 196, 197, 246 and 247 are each written twice.
            RCnt = 52
            wAddr = 96  ' 40097
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write Present(1:6), HkBkLshft(1:6),CompNumStages(1:6),Tbtdc(1:6) beginning at Register 40147
            RCnt = 52
            wAddr = 146 ' 40147
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write Tx(1:6),VolTx(1:6),CHTx(1:6),ClrnceTx(1:6) beginning at Register 40197
            RCnt = 52
            wAddr = 196 ' 40197
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write SegmntWd(1:6),KeyPh(1:6),Calc, Retrg beginning at Register 40247
            RCnt = 28
            wAddr = 246 ' 40247
            ' Words 26 and 27 of this 28-register write land on offsets 272 and 273, the register
            ' QuickTest writes on its own; everything before them is zero.
            WVals = ModbusFloatToRegisters(1)
            RResp(26) = WVals(1)
            RResp(27) = WVals(0)
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            swTime.Stop()
            WriteTime(cntr) = swTime.ElapsedMilliseconds

            'B) Wait for mCore to finish calculations
            swTime.Restart()
            WaitIsBusy()
            swTime.Stop()
            CalcTime(cntr) = swTime.ElapsedMilliseconds

            'C)  Read output registers
            swTime.Restart()
            ' Each region is read in 100-register blocks but stops after as many blocks as its
            ' count allows. The range 40445 to 40643 holds two blocks, 40445 to 40543 and 40545 to
            ' 40643, so an LSMax of 1 reads one block, any larger LSMax reads two, and an LSMax of
            ' 0 reads none.
            Dim RStart As Integer = 40445
            Dim REnd As Integer = RStart + 98
            Dim MaxReg As Integer = 40643
            If REnd > MaxReg Then REnd = MaxReg
            Dim cntr2 As Integer = 1
            Do While RStart < MaxReg
                If cntr2 > LSMax Then Exit Do
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
                cntr2 += 1
            Loop
            ' The second and third regions, 40645 to 40843 and 40845 to 41043, likewise hold two
            ' blocks each under the LSMax cap.
            RStart = 40645
            REnd = RStart + 98
            MaxReg = 40843
            If REnd > MaxReg Then REnd = MaxReg
            cntr2 = 1
            Do While RStart < MaxReg
                If cntr2 > LSMax Then Exit Do
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
                cntr2 += 1
            Loop
            RStart = 40845
            REnd = RStart + 98
            MaxReg = 41043
            If REnd > MaxReg Then REnd = MaxReg
            cntr2 = 1
            Do While RStart < MaxReg
                If cntr2 > LSMax Then Exit Do
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
                cntr2 += 1
            Loop
            ' This region spans six blocks, from 41405 to 42003, and reads at most NumThrows of
            ' them.
            RStart = 41405
            REnd = RStart + 98
            MaxReg = 42003
            If REnd > MaxReg Then REnd = MaxReg
            cntr2 = 1
            Do While RStart < MaxReg
                If cntr2 > NumThrows Then Exit Do
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
                cntr2 += 1
            Loop
            ' This region and the next each span eight blocks, 42005 to 42803 and 42805 to 43603,
            ' and both are capped by NumCyls.
            RStart = 42005
            REnd = RStart + 98
            MaxReg = 42803
            If REnd > MaxReg Then REnd = MaxReg
            cntr2 = 1
            Do While RStart < MaxReg
                If cntr2 > NumCyls Then Exit Do
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
                cntr2 += 1
            Loop
            RStart = 42805
            REnd = RStart + 98
            MaxReg = 43603
            If REnd > MaxReg Then REnd = MaxReg
            cntr2 = 1
            Do While RStart < MaxReg
                If cntr2 > NumCyls Then Exit Do
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
                cntr2 += 1
            Loop

            ' The registers after 41043 and before 41405 are not read in this mode, nor those
            ' after 43603.
            swTime.Stop()
            ReadTime(cntr) = swTime.ElapsedMilliseconds
            ProgressBar1.Value = cntr
            Application.DoEvents()

        Next cntr
        ModbusDisconnect()
    End Sub

    ''' <summary>
    ''' Uses the same five writes as RegularTest, then reads one contiguous range from 40275 to
    ''' 43653 with no count cap. That is 33 full blocks from offset 274, plus a final block of
    ''' ((43653 - 43575) / 2 + 1) * 2 = 80 registers, 3380 registers in all.
    ''' </summary>
    Private Sub FullTest()
        Dim swTime As New Stopwatch
        Dim wAddr As Integer, RCnt As Integer
        Dim WVals(1) As Short
        Dim cntr As Integer, RResp(300) As Short

        If Not ModbusConnect() Then
            MsgBox("Unable to connect to mCore.")
            Exit Sub
        End If

        ' Full Test
        For cntr = 1 To NUM_TEST_POINTS
            If CancelTest Then Exit For
            ' Generate operating point
            GenOptPoint()
            'Write operating conditions and read error codes
            'EXPRESS PART: A)  Write
            '1)  Array function:  Fill array with values to write
            '2)  Call ModbusWriteMultipleRegisters
            Array.Clear(RResp, 0, RResp.Length)
            swTime.Restart()
            'Write LS, Throws, Cyls*, Stgs*, Ps, Pd, RPM, Ts(1:6), Pf(1:6), Tf(1:6),Vf(1:6) beginning at Register 40001
            RCnt = 98
            wAddr = 0   ' 40001

            WVals = ModbusFloatToRegisters(CurrLS)
            RResp(0) = WVals(1)
            RResp(1) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrPs)
            RResp(2) = WVals(1)
            RResp(3) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrPd)
            RResp(4) = WVals(1)
            RResp(5) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrRPM)
            RResp(6) = WVals(1)
            RResp(7) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(1))
            RResp(8) = WVals(1)
            RResp(9) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(2))
            RResp(10) = WVals(1)
            RResp(11) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(3))
            RResp(12) = WVals(1)
            RResp(13) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(4))
            RResp(14) = WVals(1)
            RResp(15) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(5))
            RResp(16) = WVals(1)
            RResp(17) = WVals(0)
            WVals = ModbusFloatToRegisters(CurrTs(6))
            RResp(18) = WVals(1)
            RResp(19) = WVals(0)
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write Pf(1:6), Tf(1:6),Vf(1:6) beginning at Register 40097
            Array.Clear(RResp, 0, RResp.Length)
            RCnt = 52
            wAddr = 96  ' 40097
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write Present(1:6), HkBkLshft(1:6),CompNumStages(1:6),Tbtdc(1:6) beginning at Register 40147
            RCnt = 52
            wAddr = 146 ' 40147
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write Tx(1:6),VolTx(1:6),CHTx(1:6),ClrnceTx(1:6) beginning at Register 40197
            RCnt = 52
            wAddr = 196 ' 40197
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            'Write SegmntWd(1:6),KeyPh(1:6),Calc, Retrg beginning at Register 40247
            RCnt = 28
            wAddr = 246 ' 40247
            WVals = ModbusFloatToRegisters(1)
            RResp(26) = WVals(1)
            RResp(27) = WVals(0)
            ModbusWriteMultipleRegisters(1, wAddr, RCnt, RResp)

            swTime.Stop()
            WriteTime(cntr) = swTime.ElapsedMilliseconds

            'B) Wait for mCore to finish calculations
            swTime.Restart()
            WaitIsBusy()
            swTime.Stop()
            CalcTime(cntr) = swTime.ElapsedMilliseconds

            'C)  Read all output registers
            swTime.Restart()
            Dim RStart As Integer = 40275
            Dim REnd As Integer = RStart + 98
            Dim MaxReg As Integer = 43653
            If REnd > MaxReg Then REnd = MaxReg
            Do While RStart < MaxReg
                RCnt = ((REnd - RStart) / 2 + 1) * 2
                wAddr = RStart - 40001
                ModbusReadHoldingRegisters(1, wAddr, RCnt, RResp)
                RStart = REnd + 2
                REnd = RStart + 98
                If REnd > MaxReg Then REnd = MaxReg
            Loop

            swTime.Stop()
            ReadTime(cntr) = swTime.ElapsedMilliseconds
            ProgressBar1.Value = cntr
            Application.DoEvents()

        Next cntr
        ModbusDisconnect()
    End Sub

    Private Sub ShowResults()
        ' Minimum and maximum start from 999999 and -999999, so the first stored time replaces
        ' both. Format with ########0 prints each result as a whole number of milliseconds.
        Dim minValueTemp As Single = 999999
        Dim maxValueTemp As Single = -minValueTemp
        Dim avgValueTemp As Single = 0.0
        Dim cntr As Integer

        For cntr = 1 To NUM_TEST_POINTS
            ' Points are appended. The series were emptied in cmdTest_Click before the run, so
            ' each run starts a fresh chart.
            chartWrite.Series(0).Points.AddXY(cntr, WriteTime(cntr))
            If WriteTime(cntr) < minValueTemp Then minValueTemp = WriteTime(cntr)
            If WriteTime(cntr) > maxValueTemp Then maxValueTemp = WriteTime(cntr)
            avgValueTemp += WriteTime(cntr)
        Next cntr
        ' After Esc, the points that were not run keep the 0 set in cmdTest_Click, so they chart
        ' as 0 ms, make the minimum 0 and pull the average down.
        avgValueTemp /= NUM_TEST_POINTS
        lblWriteMax.Text = Format(maxValueTemp, "########0") & " ms"
        lblWriteMin.Text = Format(minValueTemp, "########0") & " ms"
        lblWriteAvg.Text = Format(avgValueTemp, "########0") & " ms"

        ' The three passes share these variables, so the sentinels and the sum are reset before
        ' the calculation phase and again before the read phase.
        minValueTemp = 999999
        maxValueTemp = -minValueTemp
        avgValueTemp = 0.0
        For cntr = 1 To NUM_TEST_POINTS
            chartCalc.Series(0).Points.AddXY(cntr, CalcTime(cntr))
            If CalcTime(cntr) < minValueTemp Then minValueTemp = CalcTime(cntr)
            If CalcTime(cntr) > maxValueTemp Then maxValueTemp = CalcTime(cntr)
            avgValueTemp += CalcTime(cntr)
        Next
        avgValueTemp /= NUM_TEST_POINTS
        lblCalcMax.Text = Format(maxValueTemp, "########0") & " ms"
        lblCalcMin.Text = Format(minValueTemp, "########0") & " ms"
        lblCalcAvg.Text = Format(avgValueTemp, "########0") & " ms"

        minValueTemp = 999999
        maxValueTemp = -minValueTemp
        avgValueTemp = 0.0
        For cntr = 1 To NUM_TEST_POINTS
            chartRead.Series(0).Points.AddXY(cntr, ReadTime(cntr))
            If ReadTime(cntr) < minValueTemp Then minValueTemp = ReadTime(cntr)
            If ReadTime(cntr) > maxValueTemp Then maxValueTemp = ReadTime(cntr)
            avgValueTemp += ReadTime(cntr)
        Next
        avgValueTemp /= NUM_TEST_POINTS
        lblReadMax.Text = Format(maxValueTemp, "########0") & " ms"
        lblReadMin.Text = Format(minValueTemp, "########0") & " ms"
        lblReadAvg.Text = Format(avgValueTemp, "########0") & " ms"


    End Sub

End Class
