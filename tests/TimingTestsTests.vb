Imports System.Windows.Forms.DataVisualization.Charting

Public Class TimingTestsTests

    ' Reads the stand-in from a Norsavik window, then opens the timing form with its button and
    ' hands the form and the stand-in to test while the form is shown.
    Private Shared Sub WithTimingForm(test As Action(Of frmNorsavikTimingTests, Device))
        Ui.Run(Sub()
                   Using Unit As New Device
                       ' Every value is stored low word first. The range pairs set here give the
                       ' middles that the test checks at the end, such as 800 to 900 with its
                       ' middle at 850.
                       Unit.PutFloat(2, 100, lowFirst:=True)    ' Ranges read from the window: Ps, Pd, RPM
                       Unit.PutFloat(3604 + 2, 200, lowFirst:=True)
                       Unit.PutFloat(3604 + 4, 800, lowFirst:=True)
                       Unit.PutFloat(3604 + 6, 900, lowFirst:=True)
                       Unit.PutFloat(3604 + 8, 1000, lowFirst:=True)
                       Unit.PutFloat(3604 + 10, 1200, lowFirst:=True)
                       Unit.PutFloat(3604 + 20, 50, lowFirst:=True)   ' stage 1 suction temperature
                       Unit.PutFloat(3604 + 22, 150, lowFirst:=True)
                       Unit.PutFloat(340, 2, lowFirst:=True)    ' cylinders, load steps, stages, throws
                       Unit.PutFloat(342, 3, lowFirst:=True)
                       Unit.PutFloat(344, 2, lowFirst:=True)
                       Unit.PutFloat(346, 2, lowFirst:=True)
                       Dim W As New frmNorsavik
                       W.Show()
                       W.cmdRead.PerformClick()
                       Dim Shown As frmNorsavikTimingTests = Nothing
                       ' The timing form opens modally, so the click does not return until the
                       ' form closes. The handler runs the test body from the watch's timer while
                       ' the form is still shown.
                       Using Watch = Ui.Answer(Sub(f)
                                                   Shown = f
                                                   test(Shown, Unit)
                                               End Sub)
                           W.cmdTimingTests.PerformClick()
                       End Using
                       Assert.NotNull(Shown)
                       Assert.Same(W, Shown.frmRef)
                       ' Opening the timing form switched the unit into diagnostic mode, which
                       ' shows both in the unit's register and in the window's write grid.
                       Assert.Equal(1.0F, Unit.GetFloat(272, lowFirst:=True))   ' IsInDiagMode
                       Assert.Equal(1.0F, W.gridWrite(2, 136).Value)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub EachTestRunsItsPointsAndChartsTheTimes()
        WithTimingForm(Sub(T, Unit)
                           ' Every test length, from quick to full, is expected to record 100
                           ' points per chart and to end with a full progress bar.
                           For Each Test In {T.optQuickTest, T.optRegularTest, T.optFullTest}
                               Test.Checked = True
                               T.cmdTest.PerformClick()
                               Assert.Equal(100, T.ProgressBar1.Value)
                               For Each Chart As Chart In {T.chartWrite, T.chartCalc, T.chartRead}
                                   Assert.Equal(100, Chart.Series(0).Points.Count)
                               Next
                               Assert.All(T.chartCalc.Series(0).Points, Sub(p) Assert.True(p.YValues(0) > 0))   ' each point waited for the unit
                               For Each Result In {T.lblWriteMin, T.lblWriteMax, T.lblWriteAvg, T.lblCalcMin, T.lblCalcMax, T.lblCalcAvg, T.lblReadMin, T.lblReadMax, T.lblReadAvg}
                                   Assert.EndsWith(" ms", Result.Text)
                               Next
                               ' The button is enabled again once a run ends, so the next option
                               ' can start.
                               Assert.True(T.cmdTest.Enabled)
                               ' The last point's Pd, RPM and stage 1 Ts, each within 31 % of the middle of its range
                               Assert.InRange(Unit.GetFloat(4, lowFirst:=True), 819.0F, 881.0F)
                               Assert.InRange(Unit.GetFloat(6, lowFirst:=True), 1038.0F, 1162.0F)
                               Assert.InRange(Unit.GetFloat(8, lowFirst:=True), 69.0F, 131.0F)
                           Next
                       End Sub)
    End Sub

    ' Delivers a key-down to a control as its window receives one.
    Private Shared Sub PressKey(target As Control, key As Keys)
        ' &H100 is the Windows key-down message, with the key code as its wParam.
        Dim KeyDown = Message.Create(target.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        ' Calling the protected WndProc by reflection hands the message straight to the control's
        ' own handling, without the message queue, so it takes effect at once.
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {KeyDown})
    End Sub

    <Fact>
    Public Sub EscStopsTheTestAfterTheCurrentPoint()
        WithTimingForm(Sub(T, Unit)
                           ' A forms timer ticks only while the UI thread handles messages, so the
                           ' key press lands in the middle of the run only if the test loop keeps
                           ' pumping messages.
                           Dim PressEsc As New Timer With {.Interval = 800}
                           AddHandler PressEsc.Tick, Sub()
                                                         PressEsc.Stop()
                                                         PressKey(T.ProgressBar1, Keys.Escape)
                                                     End Sub
                           T.optFullTest.Checked = True
                           PressEsc.Start()
                           T.cmdTest.PerformClick()
                           ' A value strictly between 0 and 100 shows that the full test started
                           ' and stopped before its last point.
                           Assert.InRange(T.ProgressBar1.Value, 1, 99)
                       End Sub)
    End Sub
End Class
