' Sets up seven DataGridViews as a map of Modbus holding-register addresses, then fills them with
' values read from the device. SetupGrids writes labels and one-based addresses (starting at
' 40001) into the address columns once, at load. ReadModbus reads the matching zero-based offsets
' (displayed address minus 40001) in pairs of registers, turns each pair into one number and puts
' it in the next value column. It does not read the address cells, so the two sets of numbers must
' be kept in step by hand. The counts read into gridRead1 decide how many registers and columns
' the load-step, stage, throw and gridHECERead blocks cover, and Refresh runs a write, waits for
' the busy value to clear, then reads again.
Partial Public Class frmWelraVelNORLETECStd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. It must come before any read, because it sizes the shared
    ''' register buffer and builds the rows that ReadModbus writes into by index.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'https://stackoverflow.com/questions/14552335/datagridview-repaints-without-invalidating
        EnableDoubleBuffered(gridRead1, True)
        EnableDoubleBuffered(gridReadLS, True)
        EnableDoubleBuffered(gridWrite, True)
        EnableDoubleBuffered(gridReadStages, True)
        EnableDoubleBuffered(gridReadThrows, True)
        EnableDoubleBuffered(gridHECERead, True)
        EnableDoubleBuffered(gridReadRanges, True)

        ' RegisterVals gets indices 0 to 500, so it holds 501 entries. Each read below fills
        ' entries from 0 up to RegCount - 1, so no single read may ask for more than 501
        ' registers.
        ReDim RegisterVals(500)
        SetupGrids()
    End Sub
    ''' <summary>
    ''' Lays out each grid in turn. It sets column widths as fractions of the grid width, adds the
    ''' rows, writes labels in column 0 and writes register addresses in the address columns. The
    ''' value columns stay empty until ReadModbus runs.
    ''' </summary>
    Private Sub SetupGrids()
        Dim RegAdd As Integer


        'Define Column Names and Register Addresses
        With gridWrite ' DI Status
            'Setup Columns
            .Columns(0).Width = .Width * 0.47
            .Columns(1).Width = .Width * 0.2
            .Columns(2).Width = .Width * 0.27


            ' Rows must exist before any .Item(col, row) access below, because a row index at or
            ' past RowCount throws.
            .Rows.Add(19)

            'Read Parameters to Display
            .Item(0, 0).Value = "Torque Set Point (%):"
            .Item(0, 1).Value = "Load Step Selection Mode:"
            .Item(0, 2).Value = "Current Load Step:"
            .Item(0, 3).Value = "Ambient Temperature (°F):"
            .Item(0, 4).Value = "Suction Pressure (psiG):"
            .Item(0, 5).Value = "Discharge Pressure (psiG):"
            .Item(0, 6).Value = "Speed (RPM):"
            .Item(0, 7).Value = "Stage 1 Inlet Temperature (°F):"
            .Item(0, 8).Value = "Stage 2 Inlet Temperature (°F):"
            .Item(0, 9).Value = "Stage 3 Inlet Temperature (°F):"
            .Item(0, 10).Value = "Stage 4 Inlet Temperature (°F):"
            .Item(0, 11).Value = "Stage 5 Inlet Temperature (°F):"
            .Item(0, 12).Value = "Stage 6 Inlet Temperature (°F):"
            .Item(0, 13).Value = "Min LoadFlow Chng Allowed (%):"
            .Item(0, 14).Value = "Max Load Change Allowed (%):"
            .Item(0, 15).Value = "Load Step Selection On Flow:"
            .Item(0, 16).Value = "Check Safe Startup:"
            .Item(0, 17).Value = "Next Viewer File Request:"
            .Item(0, 18).Value = "Driver Max Load (HP):"

            ' Starting one below 40001 and adding 2 before each write gives rows 0 to 12 the
            ' addresses 40001, 40003, … 40025, one address per two-register value. ReadModbus
            ' reads these 13 values as 26 registers from offset 0.
            RegAdd = 39999
            For i = 0 To 12
                RegAdd += 2
                .Item(1, i).Value = RegAdd
            Next

            ' Rows 13 to 16 sit apart from the first block. ReadModbus reads them as 8 registers
            ' from offset 2718, which is the displayed 42719 minus 40001.
            .Item(1, 13).Value = "42719" '  Addresses are 1 higher than PLC addresses
            .Item(1, 14).Value = "42721" '  Addresses are 1 higher than PLC addresses
            .Item(1, 15).Value = "42723" '  Addresses are 1 higher than PLC addresses
            .Item(1, 16).Value = "42725" '  Addresses are 1 higher than PLC addresses
            ' Rows 17 and 18 are read together as 4 registers from offset 2798.
            .Item(1, 17).Value = "42799" 'VFin Bit
            .Item(1, 18).Value = "42801"


            For i = 0 To .RowCount - 1
                .Item(2, i).Style.BackColor = Color.White
            Next i
        End With

        With gridRead1 ' DI Status
            'Setup Columns
            .Columns(0).Width = .Width * 0.48
            .Columns(1).Width = .Width * 0.15
            .Columns(2).Width = .Width * 0.27


            ' This grid gets more rows than its 27 labels. The address loop below runs to RowCount
            ' - 2, so every row but the last gets an address, and ReadModbus reads the same
            ' RowCount - 1 values.
            .Rows.Add(29)

            'Read Parameters to Display
            .Item(0, 0).Value = "Is Kernel Busy:"
            .Item(0, 1).Value = "Find Optimal Load Step:"
            .Item(0, 2).Value = "Next Load Step Up:"
            .Item(0, 3).Value = "Next Load Step Down:"
            .Item(0, 4).Value = "Min Speed Current Load Step (RPM):"
            .Item(0, 5).Value = "Max Speed Current Load Step (RPM):"
            .Item(0, 6).Value = "Min Suction Pressure Current Load Step (psiG):"
            .Item(0, 7).Value = "Max Suction Pressure Current Load Step (psiG):"
            .Item(0, 8).Value = "Atmospheric Pressure (psiA):"
            .Item(0, 9).Value = "Auxiliary Load (HP):"
            .Item(0, 10).Value = "Current Torque (%):"
            .Item(0, 11).Value = "Driver Max BHP (HP):"


            .Item(0, 12).Value = "Elevation (ft):"
            .Item(0, 13).Value = "Isentropic Efficiency:"
            .Item(0, 14).Value = "Max Allowed Load (HP):"
            .Item(0, 15).Value = "Max Discharge Temperature (°F):"
            .Item(0, 16).Value = "Mechanical Efficiency:"
            .Item(0, 17).Value = "Number of Cylinders:"
            .Item(0, 18).Value = "Number of Load Steps:"
            .Item(0, 19).Value = "Number of Stages:"
            .Item(0, 20).Value = "Number of Throws:"
            .Item(0, 21).Value = "OEM ID:"
            .Item(0, 22).Value = "Next Load Step Up Change (%):"
            .Item(0, 23).Value = "Next Load Step Down Change (%):"
            .Item(0, 24).Value = "Watchdog Pulse:"
            .Item(0, 25).Value = "Relative Humidity (%):"
            .Item(0, 26).Value = "Safe Load Step Start Up:"

            ' Row i shows 40027 + 2i, which matches the read from offset 26. Row 0 (offset 26) is
            ' the value WaitIsBusy polls. Rows 17 to 20 hold the counts that ReadModbus uses to
            ' size its later reads.
            RegAdd = 40025
            For i = 0 To .RowCount - 2
                RegAdd += 2
                .Item(1, i).Value = RegAdd
            Next
            ' Row 26 is set after the loop, which replaces the 40079 the loop gave it. ReadModbus
            ' likewise replaces this row's value with a separate read at offset 2726.
            .Item(1, 26).Value = "42727"

        End With

        With gridReadLS ' DI Status
            'Setup Columns
            .Columns(0).Width = .Width * 0.08
            ' Column 0 holds the load-step number. From column 1 on, odd columns are narrow
            ' address columns and even columns are wider value columns. ClearGrids relies on this
            ' pairing when it clears only the even columns from 2.
            For col = 1 To .ColumnCount - 1
                If col Mod 2 = 0 Then
                    .Columns(col).Width = .Width * 0.17
                Else
                    .Columns(col).Width = .Width * 0.07
                End If
            Next

            .Rows.Add(50)

            'Read ER Addresses
            For i = 0 To .RowCount - 1
                ' Load steps are numbered from 1, so row i shows i + 1.
                .Item(0, i).Value = i + 1
            Next

            ' Each address column (1, 3, 5) carries on from the one before it. With 50 rows,
            ' column 1 shows 40101 to 40199, column 3 shows 40201 to 40299 and column 5 shows
            ' 40301 to 40399, matching read offsets 100, 200 and 300.
            RegAdd = 40099
            For LSCol = 1 To 3
                For i = 0 To .RowCount - 1
                    RegAdd += 2
                    .Item(LSCol * 2 - 1, i).Value = RegAdd
                Next
            Next
        End With

        With gridReadStages ' DI Status
            'Setup Columns
            .Columns(0).Width = .Width * 0.2
            For col = 1 To .ColumnCount - 1
                If col Mod 2 = 0 Then
                    .Columns(col).Width = .Width * 0.1
                Else
                    .Columns(col).Width = .Width * 0.07
                End If
            Next

            .Rows.Add(21)

            'Read Parameters to Display
            .Item(0, 0).Value = "Suction Pressure @ Gage (psiG):"
            .Item(0, 1).Value = "Discharge Pressure @ Gage (psiG):"
            .Item(0, 2).Value = "Suction Temperature (°F):"
            .Item(0, 3).Value = "Adiabatic Discharge Temperature (°F):"
            .Item(0, 4).Value = "Z-Suction:"
            .Item(0, 5).Value = "Z-Discharge:"
            .Item(0, 6).Value = "Gas K:"
            .Item(0, 7).Value = "Pressure Ratio:"
            .Item(0, 8).Value = "Suction Pressure @ Flange (psiG):"
            .Item(0, 9).Value = "Discharge Pressure @ Flange (psiG):"
            .Item(0, 10).Value = "Load (BHP):"
            .Item(0, 11).Value = "Flow (MMscfd):"
            .Item(0, 12).Value = "Suction Pressure @ Flange (psiG):"
            .Item(0, 13).Value = "Discharge Pressure @ Flange (psiG):"
            .Item(0, 14).Value = "Z @ Current Base Conditions:"
            .Item(0, 15).Value = "Specific Gravity:"
            .Item(0, 16).Value = "Mole Weight:"
            .Item(0, 17).Value = "Base Temperature (°F):"
            .Item(0, 18).Value = "Discharge Pressure Drop (psiA):"
            .Item(0, 19).Value = "Discharge Temperature @ Flange (°R):"
            .Item(0, 20).Value = "Suction Pressure Drop (psiA):"

            ' The six stage columns run back to back. With 21 rows, column 1 starts at 40401 and
            ' column 3 at 40443, matching ReadModbus's start at offset 400 and its step of 42
            ' registers per stage.
            RegAdd = 40399
            For StageCol = 1 To 6
                For i = 0 To .RowCount - 1
                    RegAdd += 2
                    .Item(StageCol * 2 - 1, i).Value = RegAdd
                Next
            Next
        End With

        With gridReadThrows ' DI Status
            'Setup Columns
            .Columns(0).Width = .Width * 0.33
            For col = 1 To .ColumnCount - 1
                If col Mod 2 = 0 Then
                    .Columns(col).Width = .Width * 0.1
                Else
                    .Columns(col).Width = .Width * 0.07
                End If
            Next

            .Rows.Add(26)

            'Read Parameters to Display
            .Item(0, 0).Value = "Flange Gas Pressure Compression Forces (%):"
            .Item(0, 1).Value = "Flange Gas Pressure Tension Forces (%):"
            .Item(0, 2).Value = "Internal Gas Pressure Compression Forces (%):"
            .Item(0, 3).Value = "Internal Gas Pressure Tension Frces (%):"
            .Item(0, 4).Value = "Internal+Recip Weights Gas Pressure Compression Forces (%):"
            .Item(0, 5).Value = "Internal+Recip Weights Gas Pressure Tension Forces (%):"
            .Item(0, 6).Value = "Passed Pin Reversal:"
            .Item(0, 7).Value = "Flange Gas Compression Forces (lbf):"
            .Item(0, 8).Value = "Flange Gas Tension Forces (lbf):"
            .Item(0, 9).Value = "Internal Gas Compression Forces (lbf):"
            .Item(0, 10).Value = "Internal Gas Tension Forces (lbf):"
            .Item(0, 11).Value = "Net Gas Compression Forces (lbf):"
            .Item(0, 12).Value = "Net Gas Tension Forces (lbf):"
            .Item(0, 13).Value = "Tandem Throw:"
            .Item(0, 14).Value = "Head End Cylinder Number of Throw:"
            .Item(0, 15).Value = "Crank End Cylinder Number of Throw:"
            .Item(0, 16).Value = "Crank Angle in Compression (°):"
            .Item(0, 17).Value = "Crank Angle in Tension (°):"
            .Item(0, 18).Value = "Reciprocating Weights (lbs):"
            .Item(0, 19).Value = "Reversal Weights (lbs):"
            .Item(0, 20).Value = "Flange Rod Load Compression Forces (lbf):"
            .Item(0, 21).Value = "Net Rod Load Compression Forces (lbf):"
            .Item(0, 22).Value = "Net Rod Load Tension Forces (lbf):"
            .Item(0, 23).Value = "Flange Rod Load Tension Forces (lbf):"
            .Item(0, 24).Value = "Internal GasOnly Rod Load Compression Forces (lbf):"
            .Item(0, 25).Value = "Internal GasOnly Rod Load Tension Forces (lbf):"

            ' Ten throw columns of 26 values each. Column 1 starts at 40653 (offset 652) and each
            ' column moves on 52 registers, so the tenth column ends at offset 1171, just before
            ' gridHECERead begins at 1172.
            RegAdd = 40651
            For StageCol = 1 To 10
                For i = 0 To .RowCount - 1
                    RegAdd += 2
                    .Item(StageCol * 2 - 1, i).Value = RegAdd
                Next
            Next
        End With

        With gridHECERead ' HECE Read
            'Setup Columns
            .Columns(0).Width = .Width * 0.2
            For col = 1 To .ColumnCount - 1
                If col Mod 2 = 0 Then
                    .Columns(col).Width = .Width * 0.1
                Else
                    .Columns(col).Width = .Width * 0.07
                End If
            Next

            .Rows.Add(31)

            'Read Parameters to Display
            .Item(0, 0).Value = "Suction Pressure (psiG):"
            .Item(0, 1).Value = "Discharge Pressure (psiG):"
            .Item(0, 2).Value = "Suction Temperature (°F):"
            .Item(0, 3).Value = "Estimated Discharge Temperature (°F):"
            .Item(0, 4).Value = "Suction Z:"
            .Item(0, 5).Value = "Discharge Z:"
            .Item(0, 6).Value = "Volumetric Efficiency Suction (%):"
            .Item(0, 7).Value = "Volumetric Efficiency Discharge (%):"
            .Item(0, 8).Value = "Fixed Clearance (%)"
            .Item(0, 9).Value = "Effective Clearance (%):"
            .Item(0, 10).Value = "Isentropic Efficiency (%):"
            .Item(0, 11).Value = "Adiabatic BHP:"
            .Item(0, 12).Value = "Valve Loss (BHP):"
            .Item(0, 13).Value = "Parasitic Loss (BHP):"
            .Item(0, 14).Value = "Total Load (BHP):"
            .Item(0, 15).Value = "Flow (MMscfd):"
            .Item(0, 16).Value = "Stage:"
            .Item(0, 17).Value = "Bore Diameter (in):"
            .Item(0, 18).Value = "Rod Diameter (in):"
            .Item(0, 19).Value = "End Active:"
            .Item(0, 20).Value = "Friction (fraction):"
            .Item(0, 21).Value = "Slippage (fraction):"
            .Item(0, 22).Value = "Deactivation Pressure Source:"
            .Item(0, 23).Value = "MAWP (psiG):"
            .Item(0, 24).Value = "Number of Ps Valves Active Mode:"
            .Item(0, 25).Value = "Number of Pd Valves Active Mode:"
            .Item(0, 26).Value = "Number of Ps Valves De-Active Mode:"
            .Item(0, 27).Value = "Number of Pd Valves De-Active Mode:"
            .Item(0, 28).Value = "Throw Num:"
            .Item(0, 29).Value = "Max Discharge Temperature (°F):"
            .Item(0, 30).Value = "VVCP Stroke Length (in):"


            ' Address columns 1, 5, 9 and so on get one run of addresses, starting at 41173
            ' (offset 1172).
            RegAdd = 41171
            For StageCol = 1 To .ColumnCount - 1 Step 4
                For i = 0 To .RowCount - 1
                    RegAdd += 2
                    .Item(StageCol, i).Value = RegAdd
                Next
            Next

            ' Columns 3, 7, 11 and so on get a second run starting at 41793. The gap of 620 from
            ' the first run is ten columns of 62 registers, and ten more columns from here would
            ' end at offset 2411, next to the ranges block.
            RegAdd = 41791
            For StageCol = 3 To .ColumnCount - 1 Step 4
                For i = 0 To .RowCount - 1
                    RegAdd += 2
                    .Item(StageCol, i).Value = RegAdd
                Next
            Next
        End With

        With gridReadRanges ' DI Status
            'Setup Columns
            .Columns(0).Width = .Width * 0.47
            .Columns(1).Width = .Width * 0.2
            .Columns(2).Width = .Width * 0.27


            .Rows.Add(22)

            'Read Parameters to Display
            .Item(0, 0).Value = "Suction Pressure Min (psiG):"
            .Item(0, 1).Value = "Suction Pressure Max (psiG):"
            .Item(0, 2).Value = "Discharge Pressure Min (psiG):"
            .Item(0, 3).Value = "Discharge Pressure Max (psiG):"
            .Item(0, 4).Value = "Speed Min (RPM):"
            .Item(0, 5).Value = "Speed Max (RPM):"
            .Item(0, 6).Value = "Torque Min (fraction):"
            .Item(0, 7).Value = "Torque Max (fraction):"
            .Item(0, 8).Value = "Ambient Temp Min (°F):"
            .Item(0, 9).Value = "Ambient Temp Max (°F):"
            .Item(0, 10).Value = "Suction Temperature 1 Min (°F):"
            .Item(0, 11).Value = "Suction Temperature 1 Max (°F):"
            .Item(0, 12).Value = "Suction Temperature 2 Min (°F):"
            .Item(0, 13).Value = "Suction Temperature 2 Max (°F):"
            .Item(0, 14).Value = "Suction Temperature 3 Min (°F):"
            .Item(0, 15).Value = "Suction Temperature 3 Max (°F):"
            .Item(0, 16).Value = "Suction Temperature 4 Min (°F):"
            .Item(0, 17).Value = "Suction Temperature 4 Max (°F):"
            .Item(0, 18).Value = "Suction Temperature 5 Min (°F):"
            .Item(0, 19).Value = "Suction Temperature 5 Max (°F):"
            .Item(0, 20).Value = "Suction Temperature 6 Min (°F):"
            .Item(0, 21).Value = "Suction Temperature 6 Max (°F):"

            ' 22 addresses starting at 42413 (offset 2412), which match the 44-register ranges
            ' read in ReadModbus.
            RegAdd = 42411
            For i = 0 To .RowCount - 1
                RegAdd += 2
                .Item(1, i).Value = RegAdd
            Next
        End With
    End Sub

    ''' <summary>
    ''' Blanks the value cells before each read, so columns the read skips show empty rather than
    ''' old values. This covers stages or throws beyond the counts just read. The single-value grids
    ''' clear every column from 2, while the multi-column grids step by 2 so the odd address columns
    ''' keep their addresses.
    ''' </summary>
    Private Sub ClearGrids()
        For c = 2 To gridWrite.ColumnCount - 1
            For r = 0 To gridWrite.RowCount - 1
                gridWrite.Item(c, r).Value = ""
            Next
        Next

        For c = 2 To gridRead1.ColumnCount - 1
            For r = 0 To gridRead1.RowCount - 1
                gridRead1.Item(c, r).Value = ""
            Next
        Next

        For c = 2 To gridReadLS.ColumnCount - 1 Step 2
            For r = 0 To gridReadLS.RowCount - 1
                gridReadLS.Item(c, r).Value = ""
            Next
        Next

        For c = 2 To gridReadStages.ColumnCount - 1 Step 2
            For r = 0 To gridReadStages.RowCount - 1
                gridReadStages.Item(c, r).Value = ""
            Next
        Next

        For c = 2 To gridReadThrows.ColumnCount - 1 Step 2
            For r = 0 To gridReadThrows.RowCount - 1
                gridReadThrows.Item(c, r).Value = ""
            Next
        Next

        For c = 2 To gridHECERead.ColumnCount - 1 Step 2
            For r = 0 To gridHECERead.RowCount - 1
                gridHECERead.Item(c, r).Value = ""
            Next
        Next

        For c = 2 To gridReadRanges.ColumnCount - 1
            For r = 0 To gridReadRanges.RowCount - 1
                gridReadRanges.Item(c, r).Value = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Does nothing unless ModbusConnect returns True. Otherwise it suspends drawing, clears the
    ''' grids and reads each block in a fixed order, then resumes drawing and disconnects. gridRead1
    ''' must be read before the load-step, stage, throw and gridHECERead blocks, because its counts
    ''' size them.
    ''' </summary>
    Private Sub ReadModbus()
        Dim RegAdd, RegCount, Idx, GridColIdx As Integer

        If ModbusConnect() = True Then
            ' Drawing stays suspended until every block has been read, so each grid repaints once
            ' at the end instead of once per cell.
            SuspendDrawing(gridWrite)
            SuspendDrawing(gridRead1)
            SuspendDrawing(gridReadLS)
            SuspendDrawing(gridReadStages)
            SuspendDrawing(gridReadThrows)
            SuspendDrawing(gridHECERead)
            SuspendDrawing(gridReadRanges)

            ClearGrids()


            ' Idx carries on across the three gridWrite reads: 13 values from offset 0, 4 from
            ' 2718 and 2 from 2798 fill rows 0 to 18 in turn. Each loop step i = 1, 3, 5, … joins
            ' entries i-1 and i into one value.
            Idx = 1
            RegCount = 26
            RegAdd = 0
            ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
            For i = 1 To RegCount Step 2
                gridWrite.Item(2, Idx - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                Idx += 1
            Next

            RegCount = 8
            RegAdd = 2718
            ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
            For i = 1 To RegCount Step 2
                gridWrite.Item(2, Idx - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                Idx += 1
            Next

            RegCount = 4
            RegAdd = 2798
            ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
            For i = 1 To RegCount Step 2
                gridWrite.Item(2, Idx - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                Idx += 1
            Next


            ' Reads RowCount - 1 values from offset 26, matching the rows that SetupGrids gave
            ' addresses (row i at offset 26 + 2i).
            RegCount = (gridRead1.RowCount - 1) * 2
            RegAdd = 26
            ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
            Idx = 1
            For i = 1 To RegCount Step 2
                gridRead1.Item(2, Idx - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                Idx += 1
            Next

            'Get Number of Cylinders, Stages, Throws
            NumCyls = CInt(gridRead1.Item(2, 17).Value)
            NumLS = CInt(gridRead1.Item(2, 18).Value)
            NumStages = CInt(gridRead1.Item(2, 19).Value)
            NumThrows = CInt(gridRead1.Item(2, 20).Value)


            ' This two-register read runs after the block read, so its value replaces whatever the
            ' block put in row 26.
            RegAdd = 2726
            RegCount = 2
            ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
            gridRead1.Item(2, 26).Value = ModbusRegistersToFloat(RegisterVals(0), RegisterVals(1))


            'LoadSteps
            RegCount = NumLS * 2
            GridColIdx = 0
            ' j picks the first value column (2, 4 or 6) and its base offset (100, 200 or 300).
            ' Every fourth column from j is then read in turn, with the offset moving on by
            ' RegCount after each column, and rows always filled from 0.
            For j = 2 To 6 Step 2
                If j = 2 Then
                    RegAdd = 100
                ElseIf j = 4 Then
                    RegAdd = 200
                Else
                    RegAdd = 300
                End If
                For c = j To gridReadLS.ColumnCount - 1 Step 4
                    ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
                    Idx = 1
                    For i = 1 To RegCount Step 2
                        gridReadLS.Item(c, GridColIdx).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                        GridColIdx += 1
                    Next
                    RegAdd += RegCount
                    GridColIdx = 0
                Next
            Next


            'Stages
            RegCount = gridReadStages.RowCount * 2
            GridColIdx = 0
            RegAdd = 400
            For c = 2 To gridReadStages.ColumnCount - 1 Step 2
                ' The character at index 4 of the column header is parsed as the stage number. The
                ' first column numbered above NumStages ends the loop, and the later columns stay
                ' blank from ClearGrids. Substring or CDbl throws if a header lacks a numeric
                ' character at that position.
                If CDbl(gridReadStages.Columns(c).HeaderText.Substring(4, 1)) > NumStages Then
                    Exit For
                End If

                ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
                Idx = 1
                For i = 1 To RegCount Step 2
                    gridReadStages.Item(c, GridColIdx).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                    GridColIdx += 1
                Next
                ' Stages sit back to back in the device, so the next one starts RegCount registers
                ' further on: 400, 442, 484 and so on with 21 rows.
                RegAdd += RegCount
                GridColIdx = 0
            Next


            '*****************Load THrows
            RegCount = gridReadThrows.RowCount * 2
            GridColIdx = 0
            RegAdd = 652
            For c = 2 To gridReadThrows.ColumnCount - 1 Step 2
                ' Same stop rule as the stages, but it uses the header character at index 5 and
                ' compares it with NumThrows.
                If CDbl(gridReadThrows.Columns(c).HeaderText.Substring(5, 1)) > NumThrows Then
                    Exit For
                End If

                ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
                Idx = 1
                For i = 1 To RegCount Step 2
                    gridReadThrows.Item(c, GridColIdx).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                    GridColIdx += 1
                Next
                RegAdd += RegCount
                GridColIdx = 0
            Next

            '********************************HECE Read
            RegCount = gridHECERead.RowCount * 2
            GridColIdx = 0
            ' The first pass reads columns 2, 6, 10 and so on from offset 1172. The second reads
            ' columns 4, 8, 12 and so on from offset 1792, matching the two address runs set up in
            ' SetupGrids.
            For [Throw] = 2 To 4 Step 2
                If [Throw] = 2 Then
                    RegAdd = 1172
                Else
                    RegAdd = 1792
                End If
                For c = [Throw] To gridHECERead.ColumnCount - 1 Step 4
                    ' The header character at index 3 is the throw number. Exit For leaves only
                    ' this column loop, so the second pass still runs after the first one stops.
                    If CDbl(gridHECERead.Columns(c).HeaderText.Substring(3, 1)) > NumThrows Then
                        Exit For
                    End If
                    ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
                    Idx = 1
                    For i = 1 To RegCount Step 2
                        gridHECERead.Item(c, GridColIdx).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                        GridColIdx += 1
                    Next
                    RegAdd += RegCount
                    GridColIdx = 0
                Next
            Next


            'Ranges
            Idx = 1
            ' 22 range values, read as 44 registers from offset 2412 into rows 0 to 21.
            RegCount = 44
            RegAdd = 2412
            ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegisterVals)
            For i = 1 To RegCount Step 2
                gridReadRanges.Item(2, Idx - 1).Value = ModbusRegistersToFloat(RegisterVals(i - 1), RegisterVals(i))
                Idx += 1
            Next

            ResumeDrawing(gridWrite, True)
            ResumeDrawing(gridRead1, True)
            ResumeDrawing(gridReadLS, True)
            ResumeDrawing(gridReadStages, True)
            ResumeDrawing(gridReadThrows, True)
            ResumeDrawing(gridHECERead, True)
            ResumeDrawing(gridReadRanges, True)
            ModbusDisconnect()
        End If

    End Sub


    ''' <summary>
    ''' ShowDialog blocks until the settings dialog closes. The dialog is then disposed, and
    ''' UpdateCommunicationSettings runs only after that.
    ''' </summary>
    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click
        Dim oFrmSettings As New frmDataDiagnosticsSettings
        oFrmSettings.ShowDialog(Me)
        oFrmSettings.Dispose()
        UpdateCommunicationSettings()
    End Sub


    ''' <summary>
    ''' Runs the write, the wait and the read in that order, timing each phase with one Stopwatch.
    ''' Restart zeroes the watch between phases, and the read time is taken while the watch is still
    ''' running. The wait cursor stays on through all three phases.
    ''' </summary>
    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
        Dim sw As Stopwatch = New Stopwatch
        sw.Start()

        Me.Cursor = Cursors.WaitCursor

        WriteModbus()
        sw.Stop()
        lblwritetime.Text = sw.ElapsedMilliseconds & " m/s"
        sw.Restart()

        ' ReadModbus starts only after the busy value at offset 26 has come back as 0.
        WaitIsBusy()
        sw.Stop()
        lblExpresstime.Text = sw.ElapsedMilliseconds & " m/s"
        sw.Restart()
        ReadModbus()
        lblreadtime.Text = sw.ElapsedMilliseconds & " m/s"

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Polls offset 26 (gridRead1 row 0) every 10 ms on the calling thread and returns only when
    ''' that value converts to 0. There is no limit on the number of polls. CInt rounds, so a value
    ''' of 0.4 ends the wait but 0.6 does not.
    ''' </summary>
    Private Sub WaitIsBusy()
        Dim RegAdd, RegCount, IsBusy As Integer
        ' RegVals(2) has three entries, enough for the two registers read on each poll.
        Dim RegVals(2) As Int16

        ModbusConnect()
        RegCount = 2
        RegAdd = 26
        IsBusy = 1
        While IsBusy <> 0
            Threading.Thread.Sleep(10)
            ModbusReadHoldingRegisters(1, RegAdd, RegCount, RegVals)
            ' With RegCount at 2, this loop runs once and joins entries 0 and 1.
            For Idx = 1 To RegCount Step 2
                IsBusy = CInt(ModbusRegistersToFloat(RegVals(Idx - 1), RegVals(Idx)))
            Next
        End While

        ModbusDisconnect()

    End Sub


    ''' <summary>
    ''' Enables Refresh and hides the first-read warning, then reads without writing or waiting for
    ''' the busy value.
    ''' </summary>
    Private Sub cmdRead_Click(sender As Object, e As EventArgs) Handles cmdRead.Click
        cmdRefresh.Enabled = True
        lblFirstTimeReadWarn.Visible = False
        Me.Cursor = Cursors.WaitCursor
        ReadModbus()
        Me.Cursor = Cursors.Default
    End Sub

End Class
