''' <summary>
''' Checks a product window against a Device. Read fills each grid from the unit's registers, leaves
''' columns past the unit's counts empty and gives the cells a register tooltip. An edit enables a
''' write that waits out the busy flag and then reads the value back.
''' </summary>
Public Class WelraVelTests

    <Fact>
    Public Sub ReadFillsEveryTabSkipsUnfittedColumnsAndTipsTheRegister()
        Ui.Run(Sub()
                   Using Unit As New Device
                       ' Each register pair holds one float, and rows sit two registers apart, as
                       ' stage 2 row 1 at 400 + 42 + 2 shows.
                       Unit.PutFloat(12, 1200)             ' Write: Speed, row 6
                       Unit.PutFloat(60, 3)                ' Read1: cylinders, load steps, stages, throws
                       Unit.PutFloat(62, 2)
                       Unit.PutFloat(64, 2)
                       Unit.PutFloat(66, 2)
                       Unit.PutFloat(2726, 1)              ' Read1: Safe Load Step Start Up, row 26
                       Unit.PutFloat(202, 150)             ' LS: load of step 2
                       Unit.PutFloat(204, 160)             ' LS: load of step 3 (past the count)
                       Unit.PutFloat(400 + 42 + 2, 88)     ' Stage 2, row 1
                       Unit.PutFloat(400 + 84 + 2, 77)     ' Stage 3 (past the count), row 1
                       Unit.PutFloat(652 + 52, 9)          ' Throw 2, row 0
                       Unit.PutFloat(1792 + 62 + 2, 5)     ' CE 2, row 1
                       Unit.PutFloat(2414, 900)            ' Ranges, row 1

                       Dim W As New frmWelraVelNORLETECStd
                       W.Show()
                       W.cmdRead.PerformClick()

                       Assert.Equal(1200.0F, W.gridWrite(2, 6).Value)
                       Assert.Equal(2.0F, W.gridRead1(2, 19).Value)
                       Assert.Equal(1.0F, W.gridRead1(2, 26).Value)
                       Assert.Equal(150.0F, W.gridReadLS(4, 1).Value)
                       ' Rows and columns past the unit's counts hold an empty string rather than
                       ' a value, even where the register is set, as step 3 and stage 3 are.
                       Assert.Equal("", W.gridReadLS(4, 2).Value)
                       Assert.Equal(88.0F, W.gridReadStages(4, 1).Value)
                       Assert.Equal("", W.gridReadStages(6, 1).Value)
                       Assert.Equal(9.0F, W.gridReadThrows(4, 0).Value)
                       Assert.Equal("", W.gridReadThrows(6, 0).Value)
                       Assert.Equal(5.0F, W.gridHECERead(8, 1).Value)
                       Assert.Equal(900.0F, W.gridReadRanges(2, 1).Value)

                       For Each Cell In {W.gridReadStages(4, 1), W.gridReadThrows(4, 0), W.gridReadLS(4, 1)}
                           ' The tooltips are checked only after formatting, as the test expects
                           ' them to be set by then.
                           Dim Shown = Cell.FormattedValue        ' formats the cell, as painting does
                       Next
                       ' Each tooltip number is 40001 plus the register address: 400 + 42 + 2 =
                       ' 444 gives 40445, 652 + 52 = 704 gives 40705, and 202 gives 40203.
                       Assert.Equal("Register 40445", W.gridReadStages(4, 1).ToolTipText)
                       Assert.Equal("Register 40705", W.gridReadThrows(4, 0).ToolTipText)
                       Assert.Equal("Register 40203", W.gridReadLS(4, 1).ToolTipText)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub EditEnablesWriteWhichWaitsWhileBusyAndReadsBack()
        Ui.Run(Sub()
                   Using Unit As New Device
                       Dim W As New frmWelraVelNORLETECStd
                       W.Show()
                       ' Refresh starts disabled and is enabled by an edit in the write grid.
                       Assert.False(W.cmdRefresh.Enabled)
                       W.gridWrite.CurrentCell = W.gridWrite(2, 6)
                       W.gridWrite.BeginEdit(True)
                       W.gridWrite.EditingControl.Text = "1500"
                       W.gridWrite.EndEdit()
                       Assert.True(W.cmdRefresh.Enabled)
                       Unit.PutFloat(26, 1)                ' Read1: Is Kernel Busy
                       ' With the busy flag set, the write must wait, and the express time check
                       ' of 350 to 5000 below shows that wait.
                       Unit.ClearBusyAfter(26, 400)

                       W.cmdRefresh.PerformClick()

                       ' The edited Speed cell in row 6 is written to register 12, the same
                       ' register Read fills it from.
                       Assert.Equal(1500.0F, Unit.GetFloat(12))
                       Assert.InRange(CInt(W.lblExpresstime.Text.Replace(" m/s", "")), 350, 5000)
                       Assert.EndsWith(" m/s", W.lblwritetime.Text)
                       Assert.EndsWith(" m/s", W.lblreadtime.Text)
                       ' After writing, the window reads back, so the grid shows the unit's value.
                       Assert.Equal(1500.0F, W.gridWrite(2, 6).Value)
                   End Using
               End Sub)
    End Sub
End Class
