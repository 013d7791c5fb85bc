Public Class NORLETECCustomTests

    <Fact>
    Public Sub ReadFillsEveryTabHidesUnfittedRowsAndReadsTheSecondServiceInDualMode()
        Ui.Run(Sub()
                   Using Unit As New Device
                       Unit.PutFloat(6, 1200)              ' Write: Speed, row 3
                       Unit.PutFloat(276, 33)              ' Read1: Kernel Watchdog, row 1
                       Unit.PutFloat(340, 3)               ' Read2: cylinders, load steps, stages, throws
                       Unit.PutFloat(342, 4)
                       Unit.PutFloat(344, 2)
                       Unit.PutFloat(346, 2)
                       Unit.PutFloat(364, 2)               ' Read2: Serv2 load steps and stages
                       Unit.PutFloat(366, 1)
                       Unit.PutFloat(386, 0.5)             ' CondMon: cylinder 1 slippage
                       Unit.PutInt32(446, 7)               ' LS: error of step 2
                       Unit.PutFloat(644, 150)             ' LS: load of step 1
                       ' Two registers per row: base 1104 plus 2 is stage 2's row 1, and stage
                       ' blocks are 60 registers apart (stage 1 at 1044, stage 3 at 1164 in the
                       ' Norsavik test).
                       Unit.PutFloat(1104 + 2, 88)         ' Stage 2, row 1
                       Unit.PutFloat(1404 + 60, 9)         ' Throw 2, row 0
                       Unit.PutFloat(2004 + 80, 4)         ' HE 2, row 0
                       Unit.PutFloat(2804, 5)              ' CE 1, row 0
                       Unit.PutFloat(3606, 900)            ' Ranges, row 1
                       Unit.PutFloat(3654, 100)            ' Ranges2, row 0
                       Unit.PutInt32(544, 11)              ' Serv2 LS: error of step 1, row 50
                       Unit.PutFloat(1284, 66)             ' Serv2 stage, row 0
                       Unit.PutFloat(1344, 77)             ' Serv2 stage 2 (past its count), row 0

                       Dim W As New frmNORLETECCustom
                       W.Show()
                       W.cmdRead.PerformClick()

                       ' Grid cells are indexed column first; column 2 holds the value read.
                       Assert.Equal(1200.0F, W.gridWrite(2, 3).Value)
                       Assert.Equal(33.0F, W.gridRead1(2, 1).Value)
                       Assert.Equal(0.5F, W.gridCondMon(2, 1).Value)
                       ' Stored as a 32-bit integer but shown as a Single.
                       Assert.Equal(7.0F, W.gridReadLS(2, 1).Value)
                       Assert.Equal(150.0F, W.gridReadLS(4, 0).Value)
                       Assert.Equal(88.0F, W.gridReadStages(4, 1).Value)
                       ' Empty rather than 0: with a stage count of 2, stage 3's column is not
                       ' filled at all.
                       Assert.Equal("", W.gridReadStages(6, 1).Value)
                       Assert.Equal(9.0F, W.gridReadThrows(4, 0).Value)
                       Assert.Equal(4.0F, W.gridHECERead(6, 0).Value)
                       Assert.Equal(5.0F, W.gridHECERead(4, 0).Value)
                       Assert.Equal(900.0F, W.gridReadRanges(2, 1).Value)
                       Assert.Equal(100.0F, W.gridReadRanges2(2, 0).Value)
                       ' The Read2 counts (2 stages, 3 cylinders) decide visibility: the last
                       ' fitted stage and cylinder rows stay, the next ones are hidden.
                       Assert.True(W.gridWrite.Rows(5).Visible)      ' stage 2
                       Assert.False(W.gridWrite.Rows(6).Visible)     ' stage 3
                       Assert.True(W.gridWrite.Rows(15).Visible)     ' cylinder 3
                       Assert.False(W.gridWrite.Rows(16).Visible)    ' cylinder 4
                       ' Service 2 cells stay empty until register 122 turns on dual service mode
                       ' and the table is read again.
                       Assert.Equal("", W.gridReadLS(2, 50).Value)   ' single service
                       Assert.Equal("", W.gridReadStages(10, 0).Value)

                       Unit.PutFloat(122, 1)                          ' Use Dual Service Mode
                       W.cmdRead.PerformClick()
                       Assert.Equal(11.0F, W.gridReadLS(2, 50).Value)
                       Assert.Equal(66.0F, W.gridReadStages(10, 0).Value)
                       ' Service 2 has one stage (register 366), so its stage 2 column stays empty
                       ' although 1344 holds 77.
                       Assert.Equal("", W.gridReadStages(12, 0).Value)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteSendsTheTableWaitsWhileBusyAndReadsBack()
        Ui.Run(Sub()
                   Using Unit As New Device
                       Dim W As New frmNORLETECCustom
                       W.Show()
                       W.cmdRead.PerformClick()
                       ' Write-table row r maps to register 2r: rows 3, 52 and 136 go to 6, 104
                       ' and 272, checked after the click.
                       W.gridWrite(2, 3).Value = "1500"
                       W.gridWrite(2, 52).Value = "1"
                       W.gridWrite(2, 136).Value = "1"
                       Unit.PutFloat(274, 1)
                       ' The busy flag stays 1 for 400 ms, and lblExpresstime must then show a
                       ' wait between 350 and 5000 ms.
                       Unit.ClearBusyAfter(274, 400)

                       W.cmdRefresh.PerformClick()

                       Assert.Equal(1500.0F, Unit.GetFloat(6))
                       Assert.Equal(1.0F, Unit.GetFloat(104))
                       Assert.Equal(1.0F, Unit.GetFloat(272))
                       Assert.InRange(CInt(W.lblExpresstime.Text.Replace(" m/s", "")), 350, 5000)
                       Assert.EndsWith(" m/s", W.lblwritetime.Text)
                       Assert.EndsWith(" m/s", W.lblreadtime.Text)
                       Assert.Equal(1500.0F, W.gridWrite(2, 3).Value)
                   End Using
               End Sub)
    End Sub
End Class
