' Edits the Modbus TCP/IP connection settings held in eRCMExpressConnection.ModbusTCPIPSettings,
' plus the shared delay after writes. Load fills the text boxes from those settings. OK checks the
' address, copies the values back, saves the settings file and closes. Cancel closes without
' applying anything.
Option Strict Off

Imports System.Net
Imports System.Net.Sockets
Imports eRCM_Express_Diagnostic.modDataDiagnostics


Public Class frmDataDiagnosticsSettings

	Private Sub frmDataDiagosticsSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

		With eRCMExpressConnection.ModbusTCPIPSettings

			' "X" marks an address that was never set, so a per-product default is shown instead;
			' a SelectedProduct outside 0–2 leaves the box as designed.
			If .SlaveIPAddy = "X" Then
				Select Case SelectedProduct
                    Case 0
						txtIPAddress.Text = "192.168.1.201"
                    Case 1
						txtIPAddress.Text = "192.168.10.220"
                    Case 2
						txtIPAddress.Text = "192.168.1.201"
                End Select
			Else
                txtIPAddress.Text = .SlaveIPAddy
			End If

			txtIPPort.Text = .SlaveIPPort
			txtTCPIPTimeout.Text = .Timeout
			txtDelayAfterWrite.Text = WaitAfterWriteMilliseconds
		End With
	End Sub
	Private Sub Apply_Settings()
		With eRCMExpressConnection.ModbusTCPIPSettings
		.Mode = WSMBT.Mode.Master 'Master seems to be the only supported one.

		If txtIPAddress.Text <> .SlaveIPAddy Then
			.SlaveIPAddy = txtIPAddress.Text
		End If
		.SlaveIPPort = StringToNum(txtIPPort.Text)
		.Timeout = StringToNum(txtTCPIPTimeout.Text)
		WaitAfterWriteMilliseconds = StringToNum(txtDelayAfterWrite.Text)
		End with
		' Applying always switches ComMode to Modbus over TCP/IP, whatever mode was active before.
		ComMode = CommunicationModes.Modbus_Over_TCIP
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		Me.Close()


    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Dim ipadd As IPAddress
        ' Text that is not a literal IP address is treated as a host name, and the first DNS
        ' result replaces it, so the saved address is numeric. A failed lookup or an empty result
        ' shows a message and exits, leaving the settings unapplied and the form open.
        If Not IPAddress.TryParse(txtIPAddress.Text, ipadd) Then
            Try
                Dim ih As IPHostEntry = Dns.GetHostEntry(txtIPAddress.Text)
                If ih.AddressList.Count > 0 Then
                    ipadd = ih.AddressList(0)
                    txtIPAddress.Text = ipadd.ToString
                Else
                    MsgBox("Can't find IP address.")
                    Exit Sub
                End If

            Catch ex As Exception
                MsgBox("Bad input for IP/DNS name.")
                Exit Sub
            End Try

        End If
        ' Apply_Settings must run before SaveSettingsFile so that the file receives the new
        ' values.
        Apply_Settings()
        SaveSettingsFile()
        Me.Close()

    End Sub

	''' <summary>
	''' Only refills the boxes; nothing takes effect until OK.
	''' </summary>
	Private Sub cmdDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefaults.Click
        txtIPAddress.Text = "192.168.1.201"
        txtIPPort.Text = 502
        txtTCPIPTimeout.Text = 1000
        txtDelayAfterWrite.Text = 500
	End Sub
End Class
