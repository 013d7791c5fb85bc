Imports System.IO

''' <summary>
''' The start window: sets up the communication objects and opens the chosen product window.
''' The product windows show it again when they close.
''' </summary>
Public Class frmSelectProduct

    Private Sub frmSelectProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        eRCMExpressConnection.ModbusTCPIPControl = New WSMBT.WSMBTControl
        eRCMExpressConnection.ModbusSerialControl = New WSMBS.WSMBSControl

        If File.Exists(SettingsFilePath) Then
            LoadSettingsFile()
        Else
            ' The Settings dialog's defaults, with "X" for the product's fixed address
            ComMode = CommunicationModes.Modbus_Over_TCIP
            With eRCMExpressConnection.ModbusTCPIPSettings
                .SlaveIPAddy = "X"
                .SlaveIPPort = 502
                .Timeout = 1000
            End With
            WaitAfterWriteMilliseconds = 500
        End If
        eRCMExpressConnection.ModbusTCPIPSettings.Mode = WSMBT.Mode.Master
        UpdateCommunicationSettings()
    End Sub

    ' All three products are eRCM Express units, so SelectedProduct stays 0.
    Private Sub cmdProduct_Click(sender As Object, e As EventArgs) Handles cmdNORLETECCustom.Click, cmdNorsavik.Click, cmdWelraVel.Click
        Dim ProductForm As Form

        If sender Is cmdNORLETECCustom Then
            ProductForm = New frmNORLETECCustom
        ElseIf sender Is cmdNorsavik Then
            ProductForm = New frmNorsavik
        Else
            ProductForm = New frmWelraVelNORLETECStd
        End If
        Me.Hide()
        ProductForm.Show()
    End Sub
End Class
