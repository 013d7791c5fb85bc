Imports System.Reflection

' What the three product windows share, each through its own handlers.
Public Class ProductWindowTests

    ''' <summary>
    ''' Looks up a control as a non-public instance property by name so one test body serves all
    ''' three windows; a wrong name makes GetProperty return Nothing and GetValue throw.
    ''' </summary>
    Private Shared Function Part(window As Form, name As String) As Object
        Return window.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(window)
    End Function

    <Theory>
    <InlineData("cmdNORLETECCustom", GetType(frmNORLETECCustom))>
    <InlineData("cmdNorsavik", GetType(frmNorsavik))>
    <InlineData("cmdWelraVel", GetType(frmWelraVelNORLETECStd))>
    Public Sub ClosingTheChosenWindowBringsTheSelectorBack(button As String, windowType As Type)
        Ui.Run(Sub()
                   Dim Selector = StartProgram()
                   ' Part returns Object, so PerformClick here is bound late, by name.
                   Part(Selector, button).PerformClick()
                   Dim Window As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is windowType)
                   ' The selector hides while a product window is open and comes back when that
                   ' window closes.
                   Assert.False(Selector.Visible)

                   Window.Close()
                   Assert.True(Selector.Visible)
               End Sub)
    End Sub

    <Theory>
    <InlineData(GetType(frmNORLETECCustom))>
    <InlineData(GetType(frmNorsavik))>
    <InlineData(GetType(frmWelraVelNORLETECStd))>
    Public Sub HideRegisterColumnsHidesAndShowsThem(windowType As Type)
        Ui.Run(Sub()
                   Dim Window = OpenWindow(windowType)
                   ' Columns 1 and 3 of these grids are the register columns; column 2, the value,
                   ' stays visible either way.
                   Dim Grids = {"gridReadLS", "gridReadStages", "gridReadThrows", "gridHECERead"}.Select(Function(g) CType(Part(Window, g), DataGridView)).ToList()
                   Dim Menu As ToolStripMenuItem = Part(Window, "mnuHideRegs")

                   Menu.PerformClick()
                   Assert.All(Grids, Sub(g) Assert.False(g.Columns(1).Visible OrElse g.Columns(3).Visible))
                   Assert.True(Grids.All(Function(g) g.Columns(2).Visible))
                   ' The menu text flips with each click, so the same item toggles both ways.
                   Assert.Equal("Show Register Columns", Menu.Text)

                   Menu.PerformClick()
                   Assert.All(Grids, Sub(g) Assert.True(g.Columns(1).Visible AndAlso g.Columns(3).Visible))
                   Assert.Equal("Hide Register Columns", Menu.Text)
               End Sub)
    End Sub

    <Theory>
    <InlineData(GetType(frmNORLETECCustom))>
    <InlineData(GetType(frmNorsavik))>
    <InlineData(GetType(frmWelraVelNORLETECStd))>
    Public Sub ReadWithNoDeviceShowsTheReasonAndKeepsTheTables(windowType As Type)
        Ui.Run(Sub()
                   Using Unit As New Device
                       ' The program was started pointing at this server, so stopping it makes
                       ' every request fail to connect.
                       Unit.Server.Stop()
                       Dim Window = OpenWindow(windowType)
                       Dim Table As DataGridView = Part(Window, "gridWrite")
                       Table(2, 0).Value = "5"
                       Dim Reason As String = Nothing

                       ' The handler copies the error text off the frmError dialog as it is
                       ' answered.
                       Using Watch = Ui.Answer(Sub(f) Reason = CType(f, frmError).lblReadErr.Text)
                           Part(Window, "cmdRead").PerformClick()
                           Assert.Equal({"frmError"}, Watch.Dialogs)
                       End Using
                       Assert.Equal("Connection refused", Reason)
                       ' A failed read leaves the edited cell as it was.
                       Assert.Equal("5", Table(2, 0).Value)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AWriteTheDeviceDropsShowsTheReason()
        Ui.Run(Sub()
                   ' Takes each connection and closes it at once, so connects succeed and requests fail.
                   Dim Dropper As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                   Dropper.Start()
                   Dim Closer As New Threading.Thread(Sub()
                                                          Try
                                                              ' The loop ends when Dropper.Stop makes
                                                              ' AcceptTcpClient throw; the exception is swallowed,
                                                              ' and IsBackground keeps the thread from holding the
                                                              ' process open.
                                                              Do : Dropper.AcceptTcpClient().Close() : Loop
                                                          Catch ex As Exception
                                                          End Try
                                                      End Sub) With {.IsBackground = True}
                   Closer.Start()
                   Try
                       ' Port 0 lets the listener pick a free port, read back from LocalEndpoint.
                       StartProgram({"0", "127.0.0.1", CType(Dropper.LocalEndpoint, Net.IPEndPoint).Port.ToString(), "1000", "0"})
                       Dim Window As New frmNORLETECCustom
                       Window.Show()
                       Window.cmdRead.PerformClick()
                       Dim Reasons As New List(Of String)
                       ' Refresh writes, and each frmError it raises adds its text here; at least
                       ' one must appear with a non-empty reason.
                       Using Watch = Ui.Answer(Sub(f) Reasons.Add(CType(f, frmError).lblReadErr.Text))
                           Window.cmdRefresh.PerformClick()
                       End Using
                       Assert.NotEmpty(Reasons)
                       Assert.NotEqual("", Reasons(0))
                   Finally
                       Dropper.Stop()
                   End Try
               End Sub)
    End Sub

    <Theory>
    <InlineData(GetType(frmNORLETECCustom))>
    <InlineData(GetType(frmNorsavik))>
    <InlineData(GetType(frmWelraVelNORLETECStd))>
    Public Sub AboutOpensTheOneHelpWindowAndTheLicenceNotice(windowType As Type)
        Ui.Run(Sub()
                   Dim Window = OpenWindow(windowType)
                   Part(Window, "mnuHelp").PerformClick()
                   ' A second click must not open another help window; the single one is owned by
                   ' the product window.
                   Part(Window, "mnuHelp").PerformClick()
                   Dim Help = Application.OpenForms.OfType(Of frmDataDiagnosticsHelp).Single()
                   Assert.True(Help.Visible)
                   Assert.Same(Window, Help.Owner)

                   Dim Shown As New List(Of Object)
                   Using Watch = Ui.Answer(Sub(f)
                                               Dim Legal = CType(f, frmLegal)
                                               Shown.AddRange({Legal.TextBox1.Visible, Legal.cmdReject.Visible, Legal.cmdAccept.Visible, Legal.cmdAccept.Text})
                                           End Sub)
                       Part(Window, "mnuSoftwareLic").PerformClick()
                   End Using
                   ' The licence shows as a notice only: text box and Reject hidden, and Accept
                   ' visible reading Ok.
                   Assert.Equal(New Object() {False, False, True, "Ok"}, Shown)
               End Sub)
    End Sub
End Class
