Imports ConfigUnit

Public Class ConfiguratorTests

    ''' <summary>
    ''' The tests take this status text as the sign that the form's opening fetch succeeded, and
    ''' Sent below as the sign that a send has finished; WaitFor polls lblStatus for them.
    ''' </summary>
    Private Const Fetched As String = "Successfully retrieved current settings from eRCM Express."
    Private Const Sent As String = "Settings successfully sent to eRCM Express."

    ' Starts the unit's stand-in on ::1 and points the configurator's address setting at it.
    Private Shared Function StartUnit() As ConfigUnitServer
        Dim Unit As New ConfigUnitServer("::1", 80, "127.0.0.1", 80)
        Unit.Start()
        Global.eRCM_Express_Diagnostic.My.MySettings.Default("eRCMExpressConfigAddress") = "::1"
        Return Unit
    End Function

    Private Shared Function OpenConfigurator() As frmNORLETECCustomClientConfigurator
        Dim Configurator As New frmNORLETECCustomClientConfigurator
        Configurator.Show()
        ' Returns only once the status reads Fetched, so callers assert on labels the opening
        ' fetch has already filled in.
        WaitFor(Function() Configurator.lblStatus.Text = Fetched)
        Return Configurator
    End Function

    Private Shared Function TempFolder() As String
        ' A fresh GUID name per call keeps each test's files apart.
        Dim Folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & "_v1.2")
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    <Fact>
    Public Sub OpeningFetchesAndShowsTheUnitsSettings()
        Ui.Run(Sub()
                   Dim Unit = StartUnit()
                   Try
                       ' Added before the form opens, so the opening fetch lists it in
                       ' lstViewerFiles.
                       Unit.ViewerFiles.Add(New KeyValuePair(Of String, Byte())("site.rvf", {1, 2}))
                       Dim C = OpenConfigurator()
                       Assert.Equal("192.168.3.201", C.lblLAN2IPAddy.Text)
                       Assert.Equal("255.255.255.0", C.lblLAN2Subnet.Text)
                       Assert.Equal("None", C.lblLAN2Gateway.Text)
                       Assert.Equal("1.0", C.lblFirmwareVersion.Text)
                       Assert.Equal("stand-in", C.lblKernelVersion.Text)
                       Assert.Equal("stand-in", C.lblServerConfigVersion.Text)
                       Assert.Equal("RUNNING", C.lblRunningStatus.Text)
                       Assert.Equal({"site.rvf"}, C.lstViewerFiles.Items.Cast(Of String))
                   Finally
                       Unit.Stop()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub UploadSendsViewerFilesLan2AndAFirmwareFileThatPassesItsCheck()
        Ui.Run(Sub()
                   Dim Unit = StartUnit()
                   Try
                       Dim Folder = TempFolder()
                       File.WriteAllBytes(Path.Combine(Folder, "a.rvf"), {1, 2, 3})
                       File.WriteAllBytes(Path.Combine(Folder, "b.rvf"), {4, 5})
                       Dim Firmware As Byte() = {9, 8, 7, 6}
                       ' The CRC is taken over the Base64 text of the firmware bytes, not the raw
                       ' bytes, and its finished value goes into the file name; the configurator
                       ' sends the file only when its own check agrees, as the next test shows
                       ' with a name that does not fit.
                       Dim Crc = modCRC32.AddCrc32(Convert.ToBase64String(Firmware), modCRC32.InitCrc32(-416694972, -1))
                       Dim FirmwareFile = Path.Combine(Folder, "fw_" & modCRC32.GetCrc32(Crc) & ".exe")
                       File.WriteAllBytes(FirmwareFile, Firmware)
                       Dim C = OpenConfigurator()
                       C.txtViewerFile1.Text = Path.Combine(Folder, "a.rvf")
                       C.txtViewerFile2.Text = Path.Combine(Folder, "b.rvf")
                       ' Makes viewer file 2 the active one for service 1, which the unit's
                       ' ActiveViewerFile shows as 2 after the send.
                       C.optActiveViewerFile2Serv1.Checked = True
                       ' Addresses take dots and no commas, whatever the culture's decimal separator.
                       Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
                       ' de-DE uses a comma as its decimal separator, which is what makes the
                       ' comma case meaningful.
                       Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                       Dim Dot As New KeyPressEventArgs("."c), Comma As New KeyPressEventArgs(","c)
                       For Each Key In {Dot, Comma}
                           ' OnKeyPress is protected on Control, so it is invoked by reflection to
                           ' run the text box's KeyPress handlers; Handled set to True means the
                           ' key was refused.
                           GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(C.txtIPAddress, {Key})
                       Next
                       ' Restored before the asserts, so a failing assert cannot leave de-DE on
                       ' this thread for later tests.
                       Threading.Thread.CurrentThread.CurrentCulture = Culture
                       Assert.False(Dot.Handled)
                       Assert.True(Comma.Handled)
                       C.txtIPAddress.Text = "10.1.2.3"
                       C.txtSubnetMask.Text = "255.255.0.0"
                       C.txtGateway.Text = "10.1.0.1"
                       C.txtFirmware.Text = FirmwareFile

                       ' Dialogs raised inside the block are answered by the helper and recorded
                       ' in Watch, so the click cannot block the test; the WaitFor stays inside so
                       ' every message of the whole send is counted.
                       Using Watch = Ui.Answer()
                           C.cmdSend.PerformClick()
                           WaitFor(Function() C.lblStatus.Text = Sent)
                           Assert.Single(Watch.Messages)   ' the warning, answered Yes
                       End Using
                       Assert.Equal({"a.rvf", "b.rvf"}, Unit.ViewerFiles.Select(Function(v) v.Key))
                       Assert.Equal({4, 5}, Unit.ViewerFiles(1).Value.Select(Function(b) CInt(b)))
                       Assert.Equal(2, Unit.ActiveViewerFile)
                       Assert.Equal("10.1.2.3", C.lblLAN2IPAddy.Text)
                       Assert.Equal("255.255.0.0", C.lblLAN2Subnet.Text)
                       Assert.Equal("10.1.0.1", C.lblLAN2Gateway.Text)
                       ' The unit's firmware version becomes the accepted file's name without its
                       ' extension.
                       Assert.Equal(Path.GetFileNameWithoutExtension(FirmwareFile), C.lblFirmwareVersion.Text)
                       Assert.Equal({"a.rvf", "b.rvf"}, C.lstViewerFiles.Items.Cast(Of String))
                   Finally
                       Unit.Stop()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AFirmwareFileWhoseChecksumDoesNotFitIsNotSent()
        Ui.Run(Sub()
                   Dim Unit = StartUnit()
                   Try
                       ' The number in this name does not fit the content, so the configurator
                       ' must reject the file.
                       Dim FirmwareFile = Path.Combine(TempFolder(), "fw_123.exe")
                       File.WriteAllBytes(FirmwareFile, {9, 8, 7, 6})
                       Dim C = OpenConfigurator()
                       C.txtFirmware.Text = FirmwareFile
                       Using Watch = Ui.Answer()
                           C.cmdSend.PerformClick()
                           ' The send still completes with the Sent status; only the firmware part
                           ' is dropped, with the message below.
                           WaitFor(Function() C.lblStatus.Text = Sent)
                           Assert.Contains("Invalid firmware file.", Watch.Messages)
                       End Using
                       Assert.Equal("1.0", Unit.FirmwareVersion)
                   Finally
                       Unit.Stop()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DownloadsCopyTheViewerFilesAndTheLogToTheChosenFolder()
        Ui.Run(Sub()
                   Dim Unit = StartUnit()
                   Try
                       Unit.ViewerFiles.Add(New KeyValuePair(Of String, Byte())("site.rvf", {1, 2}))
                       Dim C = OpenConfigurator()
                       Dim Folder = TempFolder()
                       ' Each click's dialog is closed with OK by the handler, so both downloads
                       ' go to this preset folder.
                       C.FolderBrowserDialog1.SelectedPath = Folder
                       Using Watch = Ui.Answer(Sub(f) f.DialogResult = DialogResult.OK)
                           C.cmdDownloadViewerFiles.PerformClick()
                       End Using
                       Using Watch = Ui.Answer(Sub(f) f.DialogResult = DialogResult.OK)
                           C.cmdDownloadLogFiles.PerformClick()
                       End Using
                       ' The downloads may finish after the clicks return; the test takes the form
                       ' being enabled as the sign that both are done before reading the files.
                       WaitFor(Function() C.Enabled)
                       Assert.Equal({1, 2}, File.ReadAllBytes(Path.Combine(Folder, "site.rvf")).Select(Function(b) CInt(b)))
                       Dim Log = File.ReadAllLines(Path.Combine(Folder, "unit.log"))
                       Assert.Equal(2, Log.Length)   ' the opening request and the log request
                   Finally
                       Unit.Stop()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub WithNoUnitTheErrorIsShownAndClosingReopensNORLETECCustom()
        Ui.Run(Sub()
                   ' No ConfigUnitServer is started here, so the address set below points at
                   ' nothing and the configurator's opening fetch fails.
                   Dim Selector = StartProgram()
                   Global.eRCM_Express_Diagnostic.My.MySettings.Default("eRCMExpressConfigAddress") = "::1"
                   Selector.cmdNORLETECCustom.PerformClick()
                   Dim Custom = Application.OpenForms.OfType(Of frmNORLETECCustom).Single()
                   Using Watch = Ui.Answer()
                       Custom.mnuConfig.PerformClick()
                       Assert.Equal(1, Watch.Messages.Count)
                       Assert.StartsWith("An error occurred trying to send settings to eRCM Express.", Watch.Messages(0))
                   End Using
                   ' After the error the configurator is hidden, the NORLETECCustom window that
                   ' opened it is disposed and a new one is shown in its place, while the selector
                   ' stays hidden.
                   Assert.False(Application.OpenForms.OfType(Of frmNORLETECCustomClientConfigurator).Single().Visible)
                   Assert.True(Custom.IsDisposed)
                   Assert.True(Application.OpenForms.OfType(Of frmNORLETECCustom).Single(Function(f) f IsNot Custom).Visible)
                   Assert.False(Selector.Visible)
               End Sub)
    End Sub
End Class
