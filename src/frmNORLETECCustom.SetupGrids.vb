' Builds the fixed layout of the form's register grids and handles the settings menu. Each block
' in SetupGrids sizes the columns as fractions of the grid's width and adds a fixed number of
' rows. It then writes labels into column 0 and register numbers into one or more register
' columns, counting up by 2 from a base set for that grid. With the rows added here, the read
' grids' bases chain together: each base is the last number of the grid before it, so the read
' numbers run from 45001 to 46529 without gaps. HideAllReservedRows then hides the placeholder
' rows by their label text, so it has to run after the labels are written.
Option Explicit On

Partial Public Class frmNORLETECCustom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every block depends on the row count it adds itself, because the labels go to fixed row
    ''' indices and the register loops walk RowCount. Calling this a second time would append
    ''' another full set of rows, since Rows.Add(n) adds to whatever rows the grid already holds.
    ''' </summary>
    Private Sub SetupGrids()
        ' All three are Integer. x is first the cylinder number and then the running register
        ' counter, and y is first a row offset and later the register column selector.
        Dim i, x, y As Integer

        ' *** Write Tab ***
        With gridWrite
            ' The three widths add up to 94% of the grid's current width. Each Double product is
            ' converted to an Integer when it is assigned to Width.
            .Columns(0).Width = .Width * 0.5
            .Columns(1).Width = .Width * 0.17
            .Columns(2).Width = .Width * 0.27
            ' This adds 137 rows, indices 0 to 136, and the last label below writes to row 136, so
            ' the two counts must change together.
            .Rows.Add(137)

            .Item(0, 0).Value = "Current Load Step:"
            .Item(0, 1).Value = "Suction Pressure (psiG):"
            .Item(0, 2).Value = "Discharge Pressure (psiG):"
            .Item(0, 3).Value = "Speed (RPM):"
            .Item(0, 4).Value = "Stage 1 Inlet Temperature (°F):"
            .Item(0, 5).Value = "Stage 2 Inlet Temperature (°F):"
            .Item(0, 6).Value = "Stage 3 Inlet Temperature (°F):"
            .Item(0, 7).Value = "Stage 4 Inlet Temperature (°F):"
            .Item(0, 8).Value = "Stage 5 Inlet Temperature (°F):"
            .Item(0, 9).Value = "Stage 6 Inlet Temperature (°F):"
            ' x is the cylinder number and y is the offset from row 9, growing by 2 per cylinder,
            ' so each cylinder gets a pressure row and a temperature row next to each other.
            x = 1
            y = 1
            For i = 1 To 10
                ' Traced: at i = 1, cylinder 1 gets rows 10 and 11. At i = 10, y = 19, so cylinder
                ' 10 gets rows 28 and 29. This leaves row 30 free for the labels that follow.
                .Item(0, 9 + y).Value = "Cond. Mon. Cyl" & x & " Disch Press (psiG):"
                .Item(0, 9 + y + 1).Value = "Cond. Mon. Cyl" & x & " Disch Temp (°F):"

                x += 1
                y = y + 2
            Next
            ' These labels pick up at row 30, right after the last condition-monitoring pair that
            ' the loop filled.
            .Item(0, 30).Value = "Serv2 CurrLS:"
            .Item(0, 31).Value = "Serv2Ps (psiG):"
            .Item(0, 32).Value = "Serv2Pd (psiG):"
            .Item(0, 33).Value = "Serv2Ts1 (°F):"
            .Item(0, 34).Value = "Serv2Ts2 (°F):"

            ' Placeholder rows are hidden later by HideAllReservedRows, but they still receive
            ' register numbers below, so the numbering of the labelled rows after them does not
            ' shift.
            For i = 35 To 49
                .Item(0, i).Value = "<RESERVED>"
            Next

            .Item(0, 50).Value = "Load Viewer File (1-9):"
            .Item(0, 51).Value = "Driver Max BHP (HP):"
            .Item(0, 52).Value = "LS Sel On Flow (0-1):"
            .Item(0, 53).Value = "Check Safe Startup (0-1):"
            .Item(0, 54).Value = "Torque Setpoint (%):"
            .Item(0, 55).Value = "LSMode (0):"
            .Item(0, 56).Value = "Ambient Temp (°F):"
            .Item(0, 57).Value = "Ignore Non Crit Errs (0-1):"
            .Item(0, 58).Value = "Min Perc Change (%):"
            .Item(0, 59).Value = "Max Perc Change (%):"
            .Item(0, 60).Value = "Force Cond Mon Calcs (0-1):"
            .Item(0, 61).Value = "Use Dual Service Mode (0-1):"
            .Item(0, 62).Value = "Serv2 Viewer File (1-9):"
            .Item(0, 63).Value = "Serv2 LS Sel On Flow (0-1):"
            .Item(0, 64).Value = "Serv2 Chk Safe Startup (0-1):"
            .Item(0, 65).Value = "Serv2 Torque Setpoint (%):"
            .Item(0, 66).Value = "Serv2 LSMode (0):"
            .Item(0, 67).Value = "Serv2 Ignore Non Crit Errs (0-1):"
            .Item(0, 68).Value = "Serv2 Min Perc Change (%):"
            .Item(0, 69).Value = "Serv2 Max Perc Change (%):"
            .Item(0, 70).Value = "Side Str1_2 Vol:"
            .Item(0, 71).Value = "Side Str2_3 Vol:"
            .Item(0, 72).Value = "Side Str3_4 Vol:"
            .Item(0, 73).Value = "Side Str4_5 Vol:"
            .Item(0, 74).Value = "Side Str5_6 Vol:"
            .Item(0, 75).Value = "Side Str1_2 In Temp (°F):"
            .Item(0, 76).Value = "Side Str2_3 In Temp (°F):"
            .Item(0, 77).Value = "Side Str3_4 In Temp (°F):"
            .Item(0, 78).Value = "Side Str4_5 In Temp (°F):"
            .Item(0, 79).Value = "Side Str5_6 In Temp (°F):"
            .Item(0, 80).Value = "Serv2 Side Str1_2 Vol:"
            .Item(0, 81).Value = "Serv2 Side Str1_2 In Temp (°F):"
            For i = 82 To 135
                .Item(0, i).Value = "<RESERVED>"
            Next
            .Item(0, 136).Value = "Force eRCM Calcs (0-1):"

            ' Register data
            x = 39999
            ' Every row, hidden or not, gets a number, so row r holds 40001 + 2r. Traced: row 0
            ' gets 40001, row 50 gets 40101, and row 136 gets 40273. Inserting a row would shift
            ' the number of every row after it.
            For i = 0 To .RowCount - 1
                x += 2
                .Item(1, i).Value = x
            Next
        End With

        ' *** Read1 Tab ***
        With gridRead1
            .Columns(0).Width = .Width * 0.48
            .Columns(1).Width = .Width * 0.15
            .Columns(2).Width = .Width * 0.27
            ' This adds 25 rows, indices 0 to 24, which matches the labels written below.
            .Rows.Add(25)

            .Item(0, 0).Value = "Kernel Busy (0-1):"
            .Item(0, 1).Value = "Kernel Watchdog:"
            .Item(0, 2).Value = "Next LS Up:"
            .Item(0, 3).Value = "Next LS Down:"
            .Item(0, 4).Value = "Next LS Up Load Perc Chg (%):"
            .Item(0, 5).Value = "Next LS Down Load Perc Chg (%):"
            .Item(0, 6).Value = "Min Speed Curr LS (rpm):"
            .Item(0, 7).Value = "Max Speed Curr LS (rpm):"
            .Item(0, 8).Value = "Min Ps Curr LS:"
            .Item(0, 9).Value = "Max Ps Curr LS:"
            .Item(0, 10).Value = "Optimal LS:"
            .Item(0, 11).Value = "Current Torque (%):"
            .Item(0, 12).Value = "Isen. Eff.:"
            .Item(0, 13).Value = "Fuel Rate (scf/hr):"
            .Item(0, 14).Value = "Serv2 Next LS Up:"
            .Item(0, 15).Value = "Serv2 Next LS Down:"
            .Item(0, 16).Value = "Serv2 Next LS Up Perc Chg (%):"
            .Item(0, 17).Value = "Serv2 Next LS Down Perc Chg (%):"
            .Item(0, 18).Value = "Serv2 Min Speed Curr LS (rpm):"
            .Item(0, 19).Value = "Serv2 Max Speed Curr LS (rpm):"
            .Item(0, 20).Value = "Serv2 Min Ps Curr LS:"
            .Item(0, 21).Value = "Serv2 Max Ps Curr LS:"
            .Item(0, 22).Value = "Serv2 Optimal LS:"
            .Item(0, 23).Value = "Serv2 Current Torque (%):"
            .Item(0, 24).Value = "Serv2 Isen. Eff.:"


            ' Register data
            x = 44999
            ' Starting from 44999 and adding 2 before each write gives 45001 for row 0 and 45049
            ' for row 24.
            For i = 0 To .RowCount - 1
                x += 2
                .Item(1, i).Value = x
            Next
        End With

        ' *** Read2 Tab ***
        With gridRead2
            .Columns(0).Width = .Width * 0.48
            .Columns(1).Width = .Width * 0.15
            .Columns(2).Width = .Width * 0.27
            .Rows.Add(30)

            .Item(0, 0).Value = "Get Min Perc Chg Allowed (%):"
            .Item(0, 1).Value = "Get Max Perc Chg Allowed (%):"
            .Item(0, 2).Value = "LS to Set for S.U:"
            .Item(0, 3).Value = "Aux Load (HP):"
            .Item(0, 4).Value = "BHP Max (HP):"
            .Item(0, 5).Value = "BHP Max @ Torq. Set (HP):"
            .Item(0, 6).Value = "Elevation (ft):"
            .Item(0, 7).Value = "ATM Press (psiA):"
            .Item(0, 8).Value = "Num Cylinders:"
            .Item(0, 9).Value = "Num Load Steps:"
            .Item(0, 10).Value = "Num Stages:"
            .Item(0, 11).Value = "Num Throws:"
            .Item(0, 12).Value = "OEM ID:"
            .Item(0, 13).Value = "Mech Eff.:"
            .Item(0, 14).Value = "Max Disch Temp (°F):"
            .Item(0, 15).Value = "Rel Humidity (%):"
            .Item(0, 16).Value = "Serv2 Get Min Perc Chg Allowed (%):"
            .Item(0, 17).Value = "Serv2 Get Max Perc Chg Allowed (%):"
            .Item(0, 18).Value = "Serv2 LS to Set for S.U:"
            .Item(0, 19).Value = "Serv2 Num Cylinders:"
            .Item(0, 20).Value = "Serv2 Num LSs:"
            .Item(0, 21).Value = "Serv2 Num Stages:"
            .Item(0, 22).Value = "Serv2 Num Throws:"
            .Item(0, 23).Value = "Serv2 Max Disch Temp (°F):"
            .Item(0, 24).Value = "Serv2 Relative Humidity (%)"
            .Item(0, 25).Value = "<RESERVED>"
            .Item(0, 26).Value = "<RESERVED>"
            .Item(0, 27).Value = "<RESERVED>"
            .Item(0, 28).Value = "<RESERVED>"
            .Item(0, 29).Value = "<RESERVED>"

            ' Register data
            x = 45049
            ' The base 45049 is the last number used in gridRead1, so this grid continues the
            ' series at 45051 and ends at 45109 on row 29.
            For i = 0 To .RowCount - 1
                x += 2
                .Item(1, i).Value = x
            Next
        End With


        ' *** CondMon Tab ***
        With gridCondMon
            .Columns(0).Width = .Width * 0.48
            .Columns(1).Width = .Width * 0.15
            .Columns(2).Width = .Width * 0.27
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

            For i = 11 To 29
                .Item(0, i).Value = "<RESERVED>"
            Next

            ' Register data
            x = 45109
            ' The base 45109 continues from gridRead2, which gives 45111 for row 0 and 45169 for
            ' row 29.
            For i = 0 To .RowCount - 1
                x += 2
                .Item(1, i).Value = x
            Next
        End With

        ' *** LS Tab ***
        With gridReadLS
            ' Column 0 is kept narrow for the row index. After it, the odd columns are 7% wide and
            ' hold register numbers, and the even columns are 17% wide and are left empty here.
            ' The loop covers however many columns the grid was designed with.
            .Columns(0).Width = .Width * 0.08
            For i = 1 To .ColumnCount - 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = .Width * 0.17
                Else
                    .Columns(i).Width = .Width * 0.07
                End If
            Next
            .Rows.Add(100)
            ' Column 0 shows a 1-based index, 1 to 100, for the 100 rows added just above.
            For i = 0 To .RowCount - 1
                .Item(0, i).Value = i + 1
            Next

            ' Register data
            x = 29999
            ' Column 1 is a separate block: 30001 for row 0 up to 30199 for row 99.
            For i = 0 To .RowCount - 1
                x += 2
                .Item(1, i).Value = x
            Next

            ' The base 45169 continues from gridCondMon. y = 2 and y = 3 select columns 3 and 5. x
            ' is not reset between them, so column 3 gets 45171 to 45369 and column 5 gets 45371
            ' to 45569.
            x = 45169
            For y = 2 To 3
                For i = 0 To .RowCount - 1
                    x += 2
                    .Item(y * 2 - 1, i).Value = x
                Next
            Next
        End With

        ' *** Stages Tab ***
        With gridReadStages
            .Columns(0).Width = .Width * 0.2
            ' The same alternating pattern applies as in the LS grid: the odd register columns are
            ' narrower than the even columns between them.
            For i = 1 To .ColumnCount - 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = .Width * 0.1
                Else
                    .Columns(i).Width = .Width * 0.07
                End If
            Next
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

            ' Register data
            x = 45569
            ' The numbers are filled column by column. y = 1 to 6 selects columns 1, 3, 5, 7, 9
            ' and 11, so the grid needs at least 12 columns. Traced: column 1 gets 45571 to 45629,
            ' column 3 starts at 45631, and column 11 ends at 45929.
            For y = 1 To 6
                For i = 0 To .RowCount - 1
                    x += 2
                    .Item(y * 2 - 1, i).Value = x
                Next
            Next
        End With

        ' *** Throws Tab ***
        With gridReadThrows
            .Columns(0).Width = .Width * 0.33
            For i = 1 To .ColumnCount - 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = .Width * 0.1
                Else
                    .Columns(i).Width = .Width * 0.07
                End If
            Next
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

            ' Register data
            x = 45929

            ' Ten register columns are filled, 1, 3 and so on up to 19, with 30 rows each, so at
            ' least 20 columns must exist. Column 1 gets 45931 to 45989 and the block ends at
            ' 46529, which is the base of gridHECERead.
            For y = 1 To 10
                For i = 0 To .RowCount - 1
                    x += 2
                    .Item(y * 2 - 1, i).Value = x
                Next
            Next
        End With

        ' *** HECERead Tab ***
        With gridHECERead
            .Columns(0).Width = .Width * 0.2
            For i = 1 To .ColumnCount - 1
                If i Mod 2 = 0 Then
                    .Columns(i).Width = .Width * 0.1
                Else
                    .Columns(i).Width = .Width * 0.07
                End If
            Next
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


            ' Register data
            x = 46529

            ' The step of 4 fills columns 1, 5, 9 and so on, for as many columns as the grid has.
            ' Each column takes 40 numbers, a span of 80. Column 1 gets 46531 to 46609 and column
            ' 5 starts at 46611.
            For y = 1 To .ColumnCount - 1 Step 4
                For i = 0 To .RowCount - 1
                    x += 2
                    .Item(y, i).Value = x
                Next
            Next

            ' This second series restarts at a fixed base rather than following the first one. It
            ' fills columns 3, 7, 11 and so on, with column 3 getting 47531 to 47609. The two
            ' series stay apart only while the first covers at most 12 columns. Twelve columns end
            ' at 46529 + 12 × 80 = 47489, while a thirteenth would run up to 47569.
            x = 47529

            For y = 3 To .ColumnCount - 1 Step 4
                For i = 0 To .RowCount - 1
                    x += 2
                    .Item(y, i).Value = x
                Next
            Next
        End With

        ' *** Ranges Tab ***
        With gridReadRanges
            ' This is the same three-column layout as the other single-column grids, with a wider
            ' register column.
            .Columns(0).Width = .Width * 0.47
            .Columns(1).Width = .Width * 0.2
            .Columns(2).Width = .Width * 0.27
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

            ' Register data
            x = 48129
            ' There are 25 rows here: row 0 gets 48131 and row 24 gets 48179.
            For i = 0 To .RowCount - 1
                x += 2
                .Item(1, i).Value = x
            Next

        End With

        ' *** Ranges2 Tab ***
        With gridReadRanges2
            .Columns(0).Width = .Width * 0.47
            .Columns(1).Width = .Width * 0.2
            .Columns(2).Width = .Width * 0.27
            .Rows.Add(25)

            .Item(0, 0).Value = "Serv2 Suction Pressure Min (psiG):"
            .Item(0, 1).Value = "Serv2 Suction Pressure Max (psiG):"
            .Item(0, 2).Value = "Serv2 Discharge Pressure Min (psiG):"
            .Item(0, 3).Value = "Serv2 Discharge Pressure Max (psiG):"
            .Item(0, 4).Value = "<RESERVED>"
            .Item(0, 5).Value = "<RESERVED>"
            .Item(0, 6).Value = "Serv2 Torque Min (fraction):"
            .Item(0, 7).Value = "Serv2 Torque Max (fraction):"
            .Item(0, 8).Value = "Serv2 Ambient Temp Min (°F):"
            .Item(0, 9).Value = "Serv2 Ambient Temp Max (°F):"
            .Item(0, 10).Value = "Serv2 Suction Temperature 1 Min (°F):"
            .Item(0, 11).Value = "Serv2 Suction Temperature 1 Max (°F):"
            .Item(0, 12).Value = "Serv2 Suction Temperature 2 Min (°F):"
            .Item(0, 13).Value = "Serv2 Suction Temperature 2 Max (°F):"
            .Item(0, 14).Value = "Serv2 Suction Temperature 3 Min (°F):"
            .Item(0, 15).Value = "Serv2 Suction Temperature 3 Max (°F):"
            .Item(0, 16).Value = "Serv2 Suction Temperature 4 Min (°F):"
            .Item(0, 17).Value = "Serv2 Suction Temperature 4 Max (°F):"
            .Item(0, 18).Value = "Serv2 Suction Temperature 5 Min (°F):"
            .Item(0, 19).Value = "Serv2 Suction Temperature 5 Max (°F):"
            .Item(0, 20).Value = "Serv2 Suction Temperature 6 Min (°F):"
            .Item(0, 21).Value = "Serv2 Suction Temperature 6 Max (°F):"
            .Item(0, 22).Value = "<RESERVED>"
            .Item(0, 23).Value = "<RESERVED>"
            .Item(0, 24).Value = "<RESERVED>"

            ' Register data
            x = 48179
            ' The base 48179 continues from gridReadRanges, so this grid gets 48181 to 48229. Its
            ' reserved rows keep their numbers, just as in the other grids.
            For i = 0 To .RowCount - 1
                x += 2
                .Item(1, i).Value = x
            Next

        End With
        ' This has to come after every label is written, because hiding is decided by the label
        ' text in column 0.
        Call HideAllReservedRows()

    End Sub

    ''' <summary>
    ''' Each listed grid is scanned for rows whose column-0 value matches the placeholder text
    ''' exactly, and those rows are made invisible. The rows stay in the grid, so RowCount and the
    ''' register numbers they carry do not change. gridReadLS is not scanned because its column 0
    ''' holds row indices, not labels.
    ''' </summary>
    Private Sub HideAllReservedRows()
        Dim i As Integer

        With gridWrite
            For i = 0 To .RowCount - 1
                ' The cell value is an Object compared with a String. A cell with a different
                ' label, or with no label, does not match and keeps its current visibility.
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridRead1
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridRead2
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridCondMon
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridReadStages
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridReadThrows
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridHECERead
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridReadRanges
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

        With gridReadRanges2
            For i = 0 To .RowCount - 1
                If .Item(0, i).Value = "<RESERVED>" Then .Rows(i).Visible = False
            Next
        End With

    End Sub

    ''' <summary>
    ''' A new dialog instance is created for each click. Because it is shown modally with this form
    ''' as owner, the code after ShowDialog runs only once the dialog has closed.
    ''' </summary>
    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        Dim DataDiagnosticsSettings As New frmDataDiagnosticsSettings
        DataDiagnosticsSettings.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here once
        ' it is no longer needed.
        DataDiagnosticsSettings.Dispose()

        ' This runs whether the dialog was confirmed or cancelled, because the ShowDialog result
        ' is ignored. The communication settings are reloaded after every visit to the settings
        ' dialog.
        UpdateCommunicationSettings()
    End Sub

End Class
