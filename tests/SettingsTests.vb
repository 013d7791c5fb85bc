''' <summary>
''' Drives the settings dialog. OK with valid input saves a file that a later load reads back. A bad
''' address shows a message, keeps the dialog open and saves nothing, and Defaults followed by
''' Cancel still write no file.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub OkSavesTheSettingsThatTheNextStartLoads()
        Ui.Run(Sub()
                   UseTempSettingsFile()
                   Dim Dialog As New frmDataDiagnosticsSettings
                   Dialog.Show()
                   Dialog.txtIPAddress.Text = "localhost"
                   Dialog.txtIPPort.Text = "1502"
                   Dialog.txtTCPIPTimeout.Text = "800"
                   Dialog.txtDelayAfterWrite.Text = "300"
                   Dialog.cmdOK.PerformClick()
                   Assert.False(Dialog.Visible)

                   ' Clearing the loaded values first makes the load below the only source of what
                   ' is asserted.
                   eRCMExpressConnection.ModbusTCPIPSettings = Nothing
                   WaitAfterWriteMilliseconds = 0
                   Assert.True(LoadSettingsFile())
                   With eRCMExpressConnection.ModbusTCPIPSettings
                       ' The typed host name comes back as the loopback address, so the name is
                       ' resolved somewhere between OK and the load.
                       Assert.Equal("127.0.0.1", .SlaveIPAddy)
                       Assert.Equal(1502, .SlaveIPPort)
                       Assert.Equal(800, .Timeout)
                   End With
                   Assert.Equal(300, WaitAfterWriteMilliseconds)
               End Sub)
    End Sub

    <Fact>
    Public Sub ABadAddressIsRefusedAndNothingIsSaved()
        Ui.Run(Sub()
                   UseTempSettingsFile()
                   Dim Dialog As New frmDataDiagnosticsSettings
                   Dialog.Show()
                   Dialog.txtIPAddress.Text = "no host@here"
                   ' The watch records the message box text and answers the box, since OK would
                   ' otherwise block on it.
                   Using Watch = Ui.Answer()
                       Dialog.cmdOK.PerformClick()
                       Assert.Equal({"Bad input for IP/DNS name."}, Watch.Messages)
                   End Using
                   Assert.True(Dialog.Visible)
                   Assert.False(File.Exists(SettingsFilePath))

                   Dialog.cmdDefaults.PerformClick()
                   Assert.Equal("502", Dialog.txtIPPort.Text)
                   Dialog.cmdCancel.PerformClick()
                   Assert.False(File.Exists(SettingsFilePath))
               End Sub)
    End Sub
End Class
