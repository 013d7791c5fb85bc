' Lays out the form's register grids and handles its menu, read and close events. SetupGrids
' writes row labels into column 0 and an address value into each address cell, two higher than the
' cell before. Each grid starts from the last value the previous grid assigned, so with the row
' counts added here all grids form one unbroken sequence: gridWrite, gridRead1, gridRead2,
' gridCondMon, gridReadLS, gridReadStages, gridReadThrows, gridHECERead, gridReadRanges. In the
' multi-column grids odd columns hold addresses and even columns hold values, and
' mnuHideRegs_Click and ClearGrids both depend on that layout. ClearGrids blanks value cells but
' keeps labels and addresses.
Option Explicit On
Option Strict On
Partial Public Class frmNorsavik
    Inherits System.Windows.Forms.Form

    ' --------------------------------------------------------
    ' Private Methods
    ' --------------------------------------------------------
    Private Sub SetupGrids()

        ' Every grid section below reuses these. n carries the running address and is reset to
        ' each grid's start constant. iMod serves as a running row index in gridWrite and as the
        ' column-pair counter in the multi-column grids.
        Dim i, n, iMod As Integer

        ' --------------------
        ' GRID WRITE
        ' --------------------
        With Me.gridWrite
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.47)
            .Columns(1).Width = CInt(.Width * 0.2)
            .Columns(2).Width = CInt(.Width * 0.27)

            ' The label writes below use row indices 0 to 136, so all 137 rows must exist first; a
            ' DataGridView throws an out-of-range exception for a row index it does not have.
            .Rows.Add(137)

            ' Set Default values
            .Item(0, 0).Value = "Load Step:"
            .Item(0, 1).Value = "Suction Pressure (psiG):"
            .Item(0, 2).Value = "Discharge Pressure (psiG):"
            .Item(0, 3).Value = "Speed (RPM):"
            .Item(0, 4).Value = "Stage 1 Inlet Temperature (°F):"
            .Item(0, 5).Value = "Stage 2 Inlet Temperature (°F):"
            .Item(0, 6).Value = "Stage 3 Inlet Temperature (°F):"
            .Item(0, 7).Value = "Stage 4 Inlet Temperature (°F):"
            .Item(0, 8).Value = "Stage 5 Inlet Temperature (°F):"
            .Item(0, 9).Value = "Stage 6 Inlet Temperature (°F):"

            ' iMod advances by two per cylinder, so each cylinder gets a pressure row followed by
            ' a temperature row. Cylinder 1 lands on rows 10 and 11, cylinder 2 on 12 and 13, and
            ' cylinder 10 on 28 and 29.
            n = 1
            iMod = 1
            For i = 1 To 10 Step 1
                .Item(0, 9 + iMod).Value = "Cond. Mon. Cyl" & n & " Disch Press (psiG):"
                .Item(0, 9 + iMod + 1).Value = "Cond. Mon. Cyl" & n & " Disch Temp (°F):"
                n += 1
                iMod += 2
            Next
            ' Rows 30 to 49 are marked reserved first. The stage labels written next overwrite
            ' rows 30 to 38, so only rows 39 to 49 keep the reserved label.
            iMod = 30
            For i = 1 To 20 Step 1
                .Item(0, iMod).Value = "<RESERVED>"
                iMod = iMod + 1
            Next

            .Item(0, 30).Value = "Stage 1 Ps (psiG):"
            .Item(0, 31).Value = "Stage 1 Pd (psiG):"
            .Item(0, 32).Value = "Stage 2 Pd (psiG):"
            .Item(0, 33).Value = "Stage 3 Pd (psiG):"
            .Item(0, 34).Value = "Stage 4 Pd (psiG):"
            .Item(0, 35).Value = "Stage 5 Pd (psiG):"
            .Item(0, 36).Value = "Stage 6 Pd (psiG):"
            .Item(0, 37).Value = "Force eRCM Calcs (0-1):"
            .Item(0, 38).Value = "Field Ps (psiG):"


            ' Several of these labels state an accepted range such as (0-1) or (0-9), but nothing
            ' in this method checks the values entered against it.
            .Item(0, 50).Value = "Set Viewer File (0-9):"
            .Item(0, 51).Value = "Set Driver Max HP:"
            .Item(0, 52).Value = "Load Step Selection Mode:"
            .Item(0, 53).Value = "Check Safe Start Up (0-1):"
            .Item(0, 54).Value = "Torque Set point (%):"
            .Item(0, 55).Value = "<RESERVED>:"
            .Item(0, 56).Value = "Ambient Temperature (°F):"
            .Item(0, 57).Value = "Ignore Non-critical Errors (0-1):"
            .Item(0, 58).Value = "Set Min Perc Change for Next LS (%):"
            .Item(0, 59).Value = "Set Max Perc Change for Next LS (%):"
            .Item(0, 60).Value = "Force Cond. Monitoring Calcs (0-1):"
            .Item(0, 61).Value = "Force Live Pressures (0-1):"
            .Item(0, 62).Value = "Enable Offline Safe Press Calcs (0-1):"
            .Item(0, 63).Value = "Shutdown Avoidance Option:"
            .Item(0, 64).Value = "Liquids Prevention Mode:"
            .Item(0, 65).Value = "Load Unload Mode for RPM vs LS:"
            ' Marks rows 66 to 71 reserved. The side-stream loop below then rewrites rows 70 and
            ' 71, so only rows 66 to 69 end up reserved.
            iMod = 66
            For i = 1 To 6 Step 1
                .Item(0, iMod).Value = "<RESERVED>"
                iMod = iMod + 1
            Next

            ' The 69 + i offset puts the five side-stream volume labels on rows 70 to 74. The next
            ' loop uses 74 + i to put the matching temperature labels on rows 75 to 79.
            For i = 1 To 5 Step 1
                .Item(0, 69 + i).Value = "Side Stream Stg " & i & " Vol IN/OUT (MMscfd):"
            Next
            For i = 1 To 5 Step 1
                .Item(0, 74 + i).Value = "Side Stream Stg " & i & " Temp. IN (°F):"
            Next
            ' Fills rows 80 to 135, leaving row 136, the last of the 137, for the label set just
            ' after.
            For i = 1 To 56 Step 1
                .Item(0, 79 + i).Value = "<RESERVED>"
            Next
            .Item(0, 136).Value = "Force eRCM Calcs (0-1):"

            ' Set Location and ModbusAddress
            n = &H9C3F
            ' n is incremented before it is stored, so row 0 gets &H9C41, and each later row gets
            ' a value two higher. Row 136 ends at &H9C3F + 2 × 137 = &H9D51, which is exactly the
            ' start constant of gridRead1.
            For i = 0 To .RowCount - 1 Step 1
                n = n + 2
                .Item(1, i).Value = n
            Next
            ' Column 2 is painted white on every row. Column 3 gets the plain zero-based row index
            ' 0 to 136, which ClearGrids leaves alone because it stops one column short of the
            ' last.
            For i = 0 To .RowCount - 1 Step 1
                .Item(2, i).Style.BackColor = Color.White
                .Item(3, i).Value = i
            Next
        End With

        ' --------------------
        ' GRID READ 1
        ' --------------------
        With Me.gridRead1
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.48)
            ' Same three-column scheme as gridWrite, with a narrower address column: 0.48 + 0.15 +
            ' 0.27 = 0.90 of the grid width.
            .Columns(1).Width = CInt(.Width * 0.15)
            .Columns(2).Width = CInt(.Width * 0.27)
            ' Creates 25 rows, one for each label index 0 to 24 below.
            .Rows.Add(25)
            .Item(0, 0).Value = "Is Kernel Busy:"
            .Item(0, 1).Value = "Watch Dog Pulse:"
            .Item(0, 2).Value = "Next LS Up:"
            .Item(0, 3).Value = "Next LS Down:"
            .Item(0, 4).Value = "Next LS Up Load Perc Chg:"
            .Item(0, 5).Value = "Next LS Down Load Perc Chg:"
            .Item(0, 6).Value = "Min Allowed RPM:"
            .Item(0, 7).Value = "Max Allowed RPM:"
            .Item(0, 8).Value = "Min Allowed Ps (psiG):"
            .Item(0, 9).Value = "Max Allowed Ps (psiG):"
            .Item(0, 10).Value = "Optimal LS:"
            .Item(0, 11).Value = "Torque (%):"
            .Item(0, 12).Value = "Isen. Eff.:"
            .Item(0, 13).Value = "Fuel Rate (scf/hr):"
            .Item(0, 14).Value = "<RESERVED>"
            .Item(0, 15).Value = "<RESERVED>"
            .Item(0, 16).Value = "Max Load LS:"
            .Item(0, 17).Value = "Min Load LS:"
            .Item(0, 18).Value = "Max Flow LS:"
            .Item(0, 19).Value = "Min Flow LS:"
            .Item(0, 20).Value = "PsT_LS:"
            .Item(0, 21).Value = "PsT_Ps:"
            .Item(0, 22).Value = "PsT_Flow:"
            .Item(0, 23).Value = "PsT_Power:"
            .Item(0, 24).Value = "LS vs Speed Suggestion:"

            ' Set Location and ModbusAddress
            n = &H9D51
            ' Rows get &H9D53 through &H9D51 + 50 = &H9D83, which is the constant gridRead2 starts
            ' from.
            For i = 0 To .RowCount - 1 Step 1
                n = n + 2
                .Item(1, i).Value = n
            Next
        End With

        ' --------------------
        ' GRID READ 2
        ' --------------------
        With Me.gridRead2
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.48)
            .Columns(1).Width = CInt(.Width * 0.15)
            .Columns(2).Width = CInt(.Width * 0.27)
            .Rows.Add(30)
            .Item(0, 0).Value = "Min LS Perc Chg Allowed (%):"
            .Item(0, 1).Value = "Max LS Perc Chg Allowed (%):"
            .Item(0, 2).Value = "Start Up Load Step:"
            .Item(0, 3).Value = "Aux Load (BHP):"
            .Item(0, 4).Value = "BHP Max:"
            .Item(0, 5).Value = "BHP Max @ Torque Set Point:"
            .Item(0, 6).Value = "Elevation (ft):"
            .Item(0, 7).Value = "Atm Press (psiA):"
            .Item(0, 8).Value = "Number of Cylinders:"
            .Item(0, 9).Value = "Number of Load Steps:"
            .Item(0, 10).Value = "Number of Stages:"
            .Item(0, 11).Value = "Number of Throws:"
            .Item(0, 12).Value = "<RESERVED>"
            .Item(0, 13).Value = "Mech Eff:"
            .Item(0, 14).Value = "Max Disch Temp. (°F):"
            .Item(0, 15).Value = "Rel. Humidity (%):"
            .Item(0, 16).Value = "NORLETEC Kernel Version:"
            .Item(0, 17).Value = "Offline Min Safe Ps1:"
            .Item(0, 18).Value = "Offline Max Safe Ps1:"
            .Item(0, 19).Value = "Offline Min Safe Pd1:"
            .Item(0, 20).Value = "Offline Max Safe Pd1:"
            .Item(0, 21).Value = "Offline Min Safe Ps2:"
            .Item(0, 22).Value = "Offline Max Safe Ps2:"
            .Item(0, 23).Value = "Offline Min Safe Pd2:"
            .Item(0, 24).Value = "Offline Max Safe Pd2:"


            ' nOffset runs rows 25 to 29, so every one of the 30 added rows carries a label.
            Dim nOffset As Integer
            nOffset = 25
            For i = 1 To 5 Step 1
                .Item(0, nOffset).Value = "<RESERVED>"
                nOffset = nOffset + 1
            Next

            ' Set Location and ModbusAddress
            n = &H9D83
            ' Addresses run &H9D85 to &H9D83 + 60 = &H9DBF, and gridCondMon starts from that last
            ' value.
            For i = 0 To .RowCount - 1 Step 1
                n = n + 2
                .Item(1, i).Value = n
            Next


        End With

        ' --------------------
        ' GRID CONDITIONAL MONITORING
        ' --------------------
        With Me.gridCondMon
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.48)
            .Columns(1).Width = CInt(.Width * 0.15)
            .Columns(2).Width = CInt(.Width * 0.27)
            .Rows.Add(30)
            .Item(0, 0).Value = "Unit Slippage:"
            .Item(0, 1).Value = "Cylinder 1 Slippage:"
            .Item(0, 2).Value = "Cylinder 2 Slippage:"
            .Item(0, 3).Value = "Cylinder 3 Slippage:"
            .Item(0, 4).Value = "Cylinder 4 Slippage:"
            .Item(0, 5).Value = "Cylinder 5 Slippage:"
            .Item(0, 6).Value = "Cylinder 6 Slippage:"
            .Item(0, 7).Value = "Cylinder 7 Slippage:"
            .Item(0, 8).Value = "Cylinder 8 Slippage:"
            .Item(0, 9).Value = "Cylinder 9 Slippage:"
            .Item(0, 10).Value = "Cylinder 10 Slippage:"
            .Item(0, 11).Value = "<RESERVED>"
            .Item(0, 12).Value = "<RESERVED>"
            .Item(0, 13).Value = "<RESERVED>"
            .Item(0, 14).Value = "<RESERVED>"
            .Item(0, 15).Value = "<RESERVED>"
            .Item(0, 16).Value = "<RESERVED>"
            .Item(0, 17).Value = "<RESERVED>"
            .Item(0, 18).Value = "<RESERVED>"
            .Item(0, 19).Value = "<RESERVED>"
            .Item(0, 20).Value = "<RESERVED>"
            .Item(0, 21).Value = "<RESERVED>"
            .Item(0, 22).Value = "<RESERVED>"
            .Item(0, 23).Value = "<RESERVED>"
            .Item(0, 24).Value = "<RESERVED>"
            .Item(0, 25).Value = "<RESERVED>"
            .Item(0, 26).Value = "<RESERVED>"
            .Item(0, 27).Value = "<RESERVED>"
            .Item(0, 28).Value = "Live Pressures being Used:"
            .Item(0, 29).Value = "Live Pressures Apparent LS:"

            ' Set Location and ModbusAddress
            n = &H9DBF
            ' Addresses run &H9DC1 to &H9DBF + 60 = &H9DFB, the start constant of gridReadLS.
            For i = 0 To .RowCount - 1 Step 1
                n = n + 2
                .Item(1, i).Value = n
            Next
        End With


        ' --------------------
        ' GRID READ LS
        ' --------------------
        With Me.gridReadLS
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.08)
            ' Column 0 holds the row number. After it, odd columns are narrow address columns and
            ' even columns are wider value columns. mnuHideRegs_Click and ClearGrids use Step 2
            ' over this same pairing.
            For i = 1 To .ColumnCount - 1 Step 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = CInt(.Width * 0.17)
                Else
                    .Columns(i).Width = CInt(.Width * 0.07)
                End If
            Next
            .Rows.Add(100)

            ' Row numbers shown are one-based (1 to 100), while the address loop below counts rows
            ' from zero.
            For i = 0 To .RowCount - 1 Step 1
                .Item(0, i).Value = i + 1
            Next

            ' Set Location and ModbusAddress
            n = &H9DFB
            ' Fills one column at a time: all 100 rows of column 1, then column 3, then column 5,
            ' so column 5 must exist. Column 1 row 0 gets &H9DFD, and column 3 row 0 gets &H9DFB +
            ' 2 × 101 = &H9EC5. The last cell, column 5 row 99, gets &H9DFB + 600 = &HA053, the
            ' start of gridReadStages.
            For iMod = 1 To 3 Step 1
                For i = 0 To .RowCount - 1 Step 1
                    n = n + 2
                    .Item(iMod * 2 - 1, i).Value = n
                Next
            Next
        End With

        ' --------------------
        ' GRID READ STAGES
        ' --------------------
        With Me.gridReadStages
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.2)
            ' Uses the same odd address and even value column pairing as gridReadLS, with a wider
            ' label column 0.
            For i = 1 To .ColumnCount - 1 Step 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = CInt(.Width * 0.1)
                Else
                    .Columns(i).Width = CInt(.Width * 0.07)
                End If
            Next
            ' Creates 30 rows, one per stage quantity listed below; the same rows serve every
            ' stage column pair.
            .Rows.Add(30)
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
            .Item(0, 12).Value = "<RESERVED>"
            .Item(0, 13).Value = "<RESERVED>"
            .Item(0, 14).Value = "Z @ Current Base Conditions:"
            .Item(0, 15).Value = "Specific Gravity:"
            .Item(0, 16).Value = "Mole Weight:"
            .Item(0, 17).Value = "<RESERVED>"
            .Item(0, 18).Value = "<RESERVED>"
            .Item(0, 19).Value = "<RESERVED>"
            .Item(0, 20).Value = "Base Temperature (°F):"
            .Item(0, 21).Value = "Discharge Pressure Drop (psiA):"
            .Item(0, 22).Value = "Discharge Temperature @ Flange (°R):"
            .Item(0, 23).Value = "<RESERVED>"
            .Item(0, 24).Value = "<RESERVED>"
            .Item(0, 25).Value = "Suction Pressure Drop (psiA):"
            .Item(0, 26).Value = "<RESERVED>"
            .Item(0, 27).Value = "<RESERVED>"
            .Item(0, 28).Value = "<RESERVED>"
            .Item(0, 29).Value = "<RESERVED>"

            ' Set Location and ModbusAddress
            n = &HA053
            ' Six column pairs use address columns 1, 3 through 11, each filled for all 30 rows
            ' before the next. That gives 180 addresses ending at &HA053 + 360 = &HA1BB, the start
            ' of gridReadThrows.
            For iMod = 1 To 6 Step 1
                For i = 0 To .RowCount - 1 Step 1
                    n = n + 2
                    .Item(iMod * 2 - 1, i).Value = n
                Next
            Next
        End With

        ' --------------------
        ' GRID READ THROWS
        ' --------------------
        With Me.gridReadThrows
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.33)
            ' Column 0 gets a third of the width because the throw labels are the longest of any
            ' grid.
            For i = 1 To .ColumnCount - 1 Step 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = CInt(.Width * 0.1)
                Else
                    .Columns(i).Width = CInt(.Width * 0.07)
                End If
            Next
            ' Creates 30 rows to match the 30 label indices 0 to 29 below.
            .Rows.Add(30)
            .Item(0, 0).Value = "Flange Gas Pressure Compression Forces (%):"
            .Item(0, 1).Value = "Flange Gas Pressure Tension Forces (%):"
            .Item(0, 2).Value = "Internal Gas Pressure Compression Forces (%):"
            .Item(0, 3).Value = "Internal Gas Pressure Tension Frces (%):"
            .Item(0, 4).Value = "Internal+Recip Weights Gas Pressure Compression Forces (%):"
            .Item(0, 5).Value = "Internal+Recip Weights Gas Pressure Tension Forces (%):"
            .Item(0, 6).Value = "Passed Pin Reversal:"
            .Item(0, 7).Value = "<RESERVED>"
            .Item(0, 8).Value = "<RESERVED>"
            .Item(0, 9).Value = "<RESERVED>"
            .Item(0, 10).Value = "Flange Gas Compression Forces (lbf):"
            .Item(0, 11).Value = "Flange Gas Tension Forces (lbf):"
            .Item(0, 12).Value = "Internal Gas Compression Forces (lbf):"
            .Item(0, 13).Value = "Internal Gas Tension Forces (lbf):"
            .Item(0, 14).Value = "Net Gas Compression Forces (lbf):"
            .Item(0, 15).Value = "Net Gas Tension Forces (lbf):"
            .Item(0, 16).Value = "Tandem Throw:"
            .Item(0, 17).Value = "Head End Cylinder Number of Throw:"
            .Item(0, 18).Value = "Crank End Cylinder Number of Throw:"
            .Item(0, 19).Value = "Crank Angle in Compression (°):"
            .Item(0, 20).Value = "Crank Angle in Tension (°):"
            .Item(0, 21).Value = "Reciprocating Weights (lbs):"
            .Item(0, 22).Value = "Reversal Weights (lbs):"
            .Item(0, 23).Value = "Flange Rod Load Compression Forces (lbf):"
            .Item(0, 24).Value = "Net Rod Load Compression Forces (lbf):"
            .Item(0, 25).Value = "Net Rod Load Tension Forces (lbf):"
            .Item(0, 26).Value = "Flange Rod Load Tension Forces (lbf):"
            .Item(0, 27).Value = "<RESERVED>"
            .Item(0, 28).Value = "Internal GasOnly Rod Load Compression Forces (lbf):"
            .Item(0, 29).Value = "Internal GasOnly Rod Load Tension Forces (lbf):"

            ' Set Location and ModbusAddress
            n = &HA1BB
            ' Ten column pairs (address columns 1 to 19) of 30 rows each give 300 addresses. They
            ' end at &HA1BB + 600 = &HA413, the first block start of gridHECERead.
            For iMod = 1 To 10 Step 1
                For i = 0 To .RowCount - 1 Step 1
                    n = n + 2
                    .Item(iMod * 2 - 1, i).Value = n
                Next
            Next
        End With

        ' --------------------
        ' GRID READ HECE
        ' --------------------
        With Me.gridHECERead
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.2)
            ' Widths alternate by i Mod 2 as in the other multi-column grids. The address
            ' assignment below, however, treats the columns in groups of four.
            For i = 1 To .ColumnCount - 1 Step 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = CInt(.Width * 0.1)
                Else
                    .Columns(i).Width = CInt(.Width * 0.07)
                End If
            Next
            ' Creates 40 rows, one per label index 0 to 39.
            .Rows.Add(40)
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
            .Item(0, 29).Value = "<RESERVED>"
            .Item(0, 30).Value = "<RESERVED>"
            .Item(0, 31).Value = "<RESERVED>"
            .Item(0, 32).Value = "Max Discharge Temperature (°F):"
            .Item(0, 33).Value = "<RESERVED>"
            .Item(0, 34).Value = "<RESERVED>"
            .Item(0, 35).Value = "<RESERVED>"
            .Item(0, 36).Value = "<RESERVED>"
            .Item(0, 37).Value = "VVCP Stroke Length (in):"
            .Item(0, 38).Value = "<RESERVED>"
            .Item(0, 39).Value = "<RESERVED>"

            ' Set Location and ModbusAddress
            n = &HA413
            ' Step 4 selects address columns 1, 5, 9 and so on, and ColumnCount decides how many
            ' are filled. The second block's start is a fixed constant: &HA733 − &HA413 = &H320 =
            ' 800, which is 400 steps of two, or ten columns of 40 rows. The two sequences
            ' therefore meet only when this loop covers ten columns.
            For iMod = 1 To .ColumnCount - 1 Step 4
                For i = 0 To .RowCount - 1 Step 1
                    n = n + 2
                    .Item(iMod, i).Value = n
                Next
            Next

            ' Address columns 3, 7, 11 and so on get their own sequence, starting at &HA735. With
            ' ten columns of 40 rows it ends at &HA733 + 800 = &HAA53, the start constant of
            ' gridReadRanges.
            n = &HA733
            For iMod = 3 To .ColumnCount - 1 Step 4
                For i = 0 To .RowCount - 1 Step 1
                    n = n + 2
                    .Item(iMod, i).Value = n
                Next
            Next

        End With

        ' --------------------
        ' GRID READ RANGES
        ' --------------------
        With Me.gridReadRanges
            ' Set Column Widths
            .Columns(0).Width = CInt(.Width * 0.47)
            .Columns(1).Width = CInt(.Width * 0.2)
            .Columns(2).Width = CInt(.Width * 0.27)
            ' Creates 25 rows: 22 min/max range labels in pairs, followed by three reserved rows.
            .Rows.Add(25)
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
            .Item(0, 22).Value = "<RESERVED>"
            .Item(0, 23).Value = "<RESERVED>"
            .Item(0, 24).Value = "<RESERVED>"

            ' Set Location and ModbusAddress
            n = &HAA53
            ' Addresses run &HAA55 to &HAA53 + 50 = &HAA85, closing the sequence shared by all the
            ' grids.
            For i = 0 To .RowCount - 1 Step 1
                n = n + 2
                .Item(1, i).Value = n
            Next
        End With

    End Sub

    Private Sub mnuSettings_Click(sender As Object, e As EventArgs) Handles mnuSettings.Click

        Dim frmTmp As frmDataDiagnosticsSettings
        frmTmp = New frmDataDiagnosticsSettings
        ' ShowDialog with this form as owner blocks until the settings window closes. A form shown
        ' modally is not disposed when it closes, so Dispose is called here to release it.
        frmTmp.ShowDialog(Me)
        frmTmp.Dispose()
        ' Runs after every close of the dialog, whichever way it was closed, so communication
        ' settings are reapplied each time.
        modDataDiagnostics.UpdateCommunicationSettings()

    End Sub

    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click

        ' frmDataDiagnosticsHelp is used through its default instance and shown modeless, owned by
        ' this form. A second click brings the open window to the front instead of opening
        ' another.
        If Not frmDataDiagnosticsHelp.Visible Then
            frmDataDiagnosticsHelp.Show(Me)
        Else
            frmDataDiagnosticsHelp.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Runs when this window closes.
    ''' </summary>
    Private Sub frmDataDiagnostics_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' The Modbus connection is closed before the product selection form is shown again.
        ModbusDisconnect()
        frmSelectProduct.Show()

    End Sub

    Private Sub mnuWebsite_Click(sender As Object, e As EventArgs) Handles mnuWebsite.Click

        Dim Ex As Exception
        ' Any exception thrown by Process.Start is caught and reported with a message box; it is
        ' not rethrown.
        Try
            System.Diagnostics.Process.Start("http://www.compressor-vendor.example/")
        Catch Ex
            MsgBox("Failed to navigate to NORLETEC's website.")
        End Try

    End Sub

    Private Sub mnuHideRegs_Click(sender As Object, e As EventArgs) Handles mnuHideRegs.Click

        Dim i As Integer

        ' Flips the visibility of every odd (address) column in the four multi-column grids. In
        ' gridHECERead this covers both address blocks. Because each column's current state is
        ' inverted, the grids stay in step only if their address columns start with the same
        ' visibility.
        For i = 1 To Me.gridReadLS.ColumnCount - 1 Step 2
            Me.gridReadLS.Columns(i).Visible = Not (Me.gridReadLS.Columns(i).Visible)
        Next
        For i = 1 To Me.gridReadStages.ColumnCount - 1 Step 2
            Me.gridReadStages.Columns(i).Visible = Not (Me.gridReadStages.Columns(i).Visible)
        Next
        For i = 1 To Me.gridReadThrows.ColumnCount - 1 Step 2
            Me.gridReadThrows.Columns(i).Visible = Not (Me.gridReadThrows.Columns(i).Visible)
        Next
        For i = 1 To Me.gridHECERead.ColumnCount - 1 Step 2
            Me.gridHECERead.Columns(i).Visible = Not (Me.gridHECERead.Columns(i).Visible)
        Next

        ' The menu caption is taken from gridHECERead column 1 alone, on the assumption that the
        ' other grids were toggled in step with it.
        If Me.gridHECERead.Columns(1).Visible Then
            Me.mnuHideRegs.Text = "Hide Register Columns"
        Else
            Me.mnuHideRegs.Text = "Show Register Columns"
        End If

    End Sub

    Private Sub cmdRead_Click(sender As Object, e As EventArgs) Handles cmdRead.Click

        ' The refresh and timing-test buttons become enabled and the first-read warning is hidden
        ' on each Read click, before ReadModbus runs.
        Me.cmdRefresh.Enabled = True
        Me.cmdTimingTests.Enabled = True
        Me.lblFirstTimeReadWarn.Visible = False

        ' The wait cursor covers only the synchronous ReadModbus call and is then set back to the
        ' default cursor.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ReadModbus()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Blanks value cells by writing an empty string. Column 0 labels and row numbers and every
    ''' address column are left as SetupGrids set them.
    ''' </summary>
    Private Sub ClearGrids()

        Dim i, row As Integer

        ' Stops at ColumnCount − 2, so gridWrite's last column, where SetupGrids puts each row's
        ' index, is not cleared.
        For i = 2 To Me.gridWrite.ColumnCount - 2 Step 1
            For row = 0 To Me.gridWrite.RowCount - 1 Step 1
                Me.gridWrite.Item(i, row).Value = ""
            Next
        Next
        ' gridRead1, gridRead2, gridCondMon and gridReadRanges have one address column, so
        ' everything from column 2 to the last is treated as value.
        For i = 2 To Me.gridRead1.ColumnCount - 1 Step 1
            For row = 0 To Me.gridRead1.RowCount - 1 Step 1
                Me.gridRead1.Item(i, row).Value = ""
            Next
        Next

        For i = 2 To Me.gridRead2.ColumnCount - 1 Step 1
            For row = 0 To Me.gridRead2.RowCount - 1 Step 1
                Me.gridRead2.Item(i, row).Value = ""
            Next
        Next

        For i = 2 To Me.gridCondMon.ColumnCount - 1 Step 1
            For row = 0 To Me.gridCondMon.RowCount - 1 Step 1
                Me.gridCondMon.Item(i, row).Value = ""
            Next
        Next

        ' Step 2 from column 2 visits only the even value columns, leaving the odd address columns
        ' intact.
        For i = 2 To Me.gridReadLS.ColumnCount - 1 Step 2
            For row = 0 To Me.gridReadLS.RowCount - 1 Step 1
                Me.gridReadLS.Item(i, row).Value = ""
            Next
        Next

        For i = 2 To Me.gridReadStages.ColumnCount - 1 Step 2
            For row = 0 To Me.gridReadStages.RowCount - 1 Step 1
                Me.gridReadStages.Item(i, row).Value = ""
            Next
        Next

        For i = 2 To Me.gridReadThrows.ColumnCount - 1 Step 2
            For row = 0 To Me.gridReadThrows.RowCount - 1 Step 1
                Me.gridReadThrows.Item(i, row).Value = ""
            Next
        Next

        ' The even columns here are the value columns of both address blocks in gridHECERead,
        ' since the address columns 1, 3, 5 and onward are all odd.
        For i = 2 To Me.gridHECERead.ColumnCount - 1 Step 2
            For row = 0 To Me.gridHECERead.RowCount - 1 Step 1
                Me.gridHECERead.Item(i, row).Value = ""
            Next
        Next

        ' Same full-width clear as the other single-address grids, from column 2 through the last
        ' column.
        For i = 2 To Me.gridReadRanges.ColumnCount - 1 Step 1
            For row = 0 To Me.gridReadRanges.RowCount - 1 Step 1
                Me.gridReadRanges.Item(i, row).Value = ""
            Next
        Next

    End Sub

End Class
