''' <summary>
''' Checks the program's start through the product selector: a settings file written before start
''' sets the connection and the write delay, and without one the fixed address, port 502 and TCP
''' mode are used and no file is created.
''' </summary>
Public Class SelectProductTests

    <Fact>
    Public Sub StartLoadsTheSettingsFileAndOpensTheChosenProduct()
        Ui.Run(Sub()
                   ' The second to fifth lines of the file come back as the address, port,
                   ' response timeout and write delay.
                   Dim Selector = StartProgram({"0", "127.0.0.1", "1502", "700", "250"})

                   Assert.Equal("127.0.0.1", eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPAddy)
                   Assert.Equal(1502, eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPPort)
                   Assert.Equal(700, eRCMExpressConnection.ModbusTCPIPControl.ResponseTimeout)
                   Assert.Equal(250, WaitAfterWriteMilliseconds)

                   ' Choosing a product hides the selector and shows that product's window.
                   Selector.cmdNorsavik.PerformClick()
                   Assert.False(Selector.Visible)
                   Assert.True(Application.OpenForms.OfType(Of frmNorsavik).Single().Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub WithoutASettingsFileTheProductsFixedAddressIsUsed()
        Ui.Run(Sub()
                   StartProgram()

                   Assert.Equal("X", eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPAddy)
                   Assert.Equal(502, eRCMExpressConnection.ModbusTCPIPSettings.SlaveIPPort)
                   Assert.Equal(CommunicationModes.Modbus_Over_TCIP, ComMode)
                   Assert.False(File.Exists(SettingsFilePath))
               End Sub)
    End Sub
End Class
