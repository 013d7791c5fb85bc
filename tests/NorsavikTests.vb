Public Class NorsavikTests

    <Fact>
    Public Sub ReadFillsEveryTabHidesUnfittedRowsAndReadAllReadsEveryBlock()
        Ui.Run(Sub()
                   Using Unit As New Device
                       Unit.PutFloat(6, 1200, lowFirst:=True)           ' Write: Speed, row 3
                       Unit.PutFloat(272, 1, lowFirst:=True)            ' Write: Force eRCM Calcs, row 136
                       Unit.PutFloat(276, 33, lowFirst:=True)           ' Read1: Watch Dog Pulse, row 1
                       Unit.PutFloat(340, 3, lowFirst:=True)            ' Read2: cylinders, load steps, stages, throws
                       Unit.PutFloat(342, 4, lowFirst:=True)
                       ' One stage: gridWrite keeps row 4 (stage 1) and hides row 5 (stage 2).
                       Unit.PutFloat(344, 1, lowFirst:=True)
                       Unit.PutFloat(346, 2, lowFirst:=True)
                       Unit.PutFloat(386, 0.5, lowFirst:=True)          ' CondMon: cylinder 1 slippage
                       Unit.PutInt32(446, 7, lowFirst:=True)            ' LS: error of step 2
                       Unit.PutFloat(1044, 55, lowFirst:=True)          ' Stage 1, row 0
                       ' Set past the counts, so the first read leaves these cells empty and only
                       ' Read All fills them.
                       Unit.PutFloat(1164 + 2, 88, lowFirst:=True)      ' Stage 3 (past the count), row 1
                       Unit.PutFloat(1404 + 60, 9, lowFirst:=True)      ' Throw 2, row 0
                       Unit.PutFloat(1404 + 180, 8, lowFirst:=True)     ' Throw 4 (past the count), row 0
                       Unit.PutFloat(2804 + 80 + 2, 5, lowFirst:=True)  ' CE 2, row 1
                       Unit.PutFloat(3606, 900, lowFirst:=True)         ' Ranges, row 1

                       Dim W As New frmNorsavik
                       W.Show()
                       W.cmdRead.PerformClick()

                       Assert.Equal(1200.0F, W.gridWrite(2, 3).Value)
                       Assert.Equal(1.0F, W.gridWrite(2, 136).Value)
                       Assert.Equal(33.0F, W.gridRead1(2, 1).Value)
                       Assert.Equal(1.0F, W.gridRead2(2, 10).Value)
                       Assert.Equal(0.5F, W.gridCondMon(2, 1).Value)
                       Assert.Equal(7.0F, W.gridReadLS(2, 1).Value)
                       Assert.Equal(55.0F, W.gridReadStages(2, 0).Value)
                       Assert.Equal("", W.gridReadStages(6, 1).Value)
                       Assert.Equal(9.0F, W.gridReadThrows(4, 0).Value)
                       Assert.Equal(5.0F, W.gridHECERead(8, 1).Value)
                       Assert.Equal(900.0F, W.gridReadRanges(2, 1).Value)
                       Assert.True(W.gridWrite.Rows(4).Visible)      ' stage 1
                       Assert.False(W.gridWrite.Rows(5).Visible)     ' stage 2
                       Assert.True(W.gridWrite.Rows(15).Visible)     ' cylinder 3
                       Assert.False(W.gridWrite.Rows(16).Visible)    ' cylinder 4

                       W.chkReadAll.Checked = True
                       W.cmdRead.PerformClick()
                       Assert.Equal(88.0F, W.gridReadStages(6, 1).Value)
                       Assert.Equal(8.0F, W.gridReadThrows(8, 0).Value)
                       ' Cells read the first time keep their values after Read All.
                       Assert.Equal(5.0F, W.gridHECERead(8, 1).Value)
                       Assert.Equal(1.0F, W.gridWrite(2, 136).Value)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteForcesCalcsWaitsWhileBusyAndReadsBack()
        Ui.Run(Sub()
                   Using Unit As New Device
                       Dim W As New frmNorsavik
                       W.Show()
                       W.cmdRead.PerformClick()
                       ' With this box ticked the write also sets register 272 (row 136) and
                       ' register 74 to 1, though only Speed was edited.
                       W.chkAutoForceeRCMCalcs.Checked = True
                       W.gridWrite(2, 3).Value = "1500"
                       ' Register 274 is the busy flag the window waits on before reading back; it
                       ' clears after 400 ms.
                       Unit.PutFloat(274, 1, lowFirst:=True)            ' Read1: Is Kernel Busy
                       Unit.ClearBusyAfter(274, 400)

                       W.cmdRefresh.PerformClick()

                       Assert.Equal(1500.0F, Unit.GetFloat(6, lowFirst:=True))
                       Assert.Equal(1.0F, Unit.GetFloat(272, lowFirst:=True))
                       Assert.Equal(1.0F, Unit.GetFloat(74, lowFirst:=True))
                       ' The wait shown must fall between 350 and 5000 ms, matching the 400 ms
                       ' busy period.
                       Assert.InRange(CInt(W.lblExpresstime.Text.Replace(" m/s", "")), 350, 5000)
                       Assert.EndsWith(" m/s", W.lblwritetime.Text)
                       Assert.EndsWith(" m/s", W.lblreadtime.Text)
                       Assert.Equal(1500.0F, W.gridWrite(2, 3).Value)
                       Assert.Equal(1.0F, W.gridWrite(2, 136).Value)
                   End Using
               End Sub)
    End Sub
End Class
