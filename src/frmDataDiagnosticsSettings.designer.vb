<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataDiagnosticsSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataDiagnosticsSettings))
		Me.gbTCPIP = New System.Windows.Forms.GroupBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.txtTCPIPTimeout = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.txtIPAddress = New System.Windows.Forms.TextBox()
		Me.txtIPPort = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.cmdDefaults = New System.Windows.Forms.Button()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.txtDelayAfterWrite = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.gbTCPIP.SuspendLayout()
		Me.SuspendLayout()
		'
		'gbTCPIP
		'
		Me.gbTCPIP.Controls.Add(Me.txtDelayAfterWrite)
		Me.gbTCPIP.Controls.Add(Me.Label4)
		Me.gbTCPIP.Controls.Add(Me.Label1)
		Me.gbTCPIP.Controls.Add(Me.txtTCPIPTimeout)
		Me.gbTCPIP.Controls.Add(Me.Label3)
		Me.gbTCPIP.Controls.Add(Me.txtIPAddress)
		Me.gbTCPIP.Controls.Add(Me.txtIPPort)
		Me.gbTCPIP.Controls.Add(Me.Label2)
		Me.gbTCPIP.Controls.Add(Me.Label9)
		Me.gbTCPIP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.gbTCPIP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.gbTCPIP.Location = New System.Drawing.Point(12, 12)
		Me.gbTCPIP.Name = "gbTCPIP"
		Me.gbTCPIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbTCPIP.Size = New System.Drawing.Size(362, 119)
		Me.gbTCPIP.TabIndex = 40
		Me.gbTCPIP.TabStop = False
		Me.gbTCPIP.Text = "TCP/IP"
		'
		'Label1
		'
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(250, 45)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(105, 17)
		Me.Label1.TabIndex = 29
		Me.Label1.Text = "ex: 192.168.1.201"
		Me.ToolTip1.SetToolTip(Me.Label1, "DNS host name also supported.")
		'
		'txtTCPIPTimeout
		'
		Me.txtTCPIPTimeout.AcceptsReturn = True
		Me.txtTCPIPTimeout.BackColor = System.Drawing.SystemColors.Window
		Me.txtTCPIPTimeout.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTCPIPTimeout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTCPIPTimeout.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTCPIPTimeout.Location = New System.Drawing.Point(150, 68)
		Me.txtTCPIPTimeout.MaxLength = 0
		Me.txtTCPIPTimeout.Name = "txtTCPIPTimeout"
		Me.txtTCPIPTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTCPIPTimeout.Size = New System.Drawing.Size(94, 21)
		Me.txtTCPIPTimeout.TabIndex = 27
		Me.txtTCPIPTimeout.Text = "1000"
		'
		'Label3
		'
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(7, 69)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(143, 17)
		Me.Label3.TabIndex = 28
		Me.Label3.Text = "Timeout (ms):"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtIPAddress
		'
		Me.txtIPAddress.AcceptsReturn = True
		Me.txtIPAddress.BackColor = System.Drawing.SystemColors.Window
		Me.txtIPAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIPAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIPAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIPAddress.Location = New System.Drawing.Point(150, 43)
		Me.txtIPAddress.MaxLength = 0
		Me.txtIPAddress.Name = "txtIPAddress"
		Me.txtIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIPAddress.Size = New System.Drawing.Size(94, 21)
		Me.txtIPAddress.TabIndex = 26
		Me.txtIPAddress.Text = "192.168.1.201"
		Me.ToolTip1.SetToolTip(Me.txtIPAddress, "DNS host name also supported.")
		'
		'txtIPPort
		'
		Me.txtIPPort.AcceptsReturn = True
		Me.txtIPPort.BackColor = System.Drawing.SystemColors.Window
		Me.txtIPPort.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIPPort.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIPPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIPPort.Location = New System.Drawing.Point(150, 19)
		Me.txtIPPort.MaxLength = 0
		Me.txtIPPort.Name = "txtIPPort"
		Me.txtIPPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIPPort.Size = New System.Drawing.Size(94, 21)
		Me.txtIPPort.TabIndex = 24
		Me.txtIPPort.Text = "502"
		'
		'Label2
		'
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(7, 46)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(143, 17)
		Me.Label2.TabIndex = 27
		Me.Label2.Text = "eRCM Express IP Address:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.ToolTip1.SetToolTip(Me.Label2, "DNS host name also supported.")
		'
		'Label9
		'
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(7, 22)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(143, 17)
		Me.Label9.TabIndex = 25
		Me.Label9.Text = "eRCM Express IP Port:"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cmdDefaults
		'
		Me.cmdDefaults.BackColor = System.Drawing.Color.LightSteelBlue
		Me.cmdDefaults.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDefaults.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDefaults.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDefaults.Location = New System.Drawing.Point(162, 150)
		Me.cmdDefaults.Name = "cmdDefaults"
		Me.cmdDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDefaults.Size = New System.Drawing.Size(73, 25)
		Me.cmdDefaults.TabIndex = 44
		Me.cmdDefaults.Tag = "Cancel"
		Me.cmdDefaults.Text = "Defaults"
		Me.cmdDefaults.UseVisualStyleBackColor = False
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(201, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(198, Byte), Integer))
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(301, 150)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(73, 25)
		Me.cmdOK.TabIndex = 42
		Me.cmdOK.Tag = "OK"
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(217, Byte), Integer))
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(12, 150)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.TabIndex = 43
		Me.cmdCancel.Tag = "Cancel"
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'txtDelayAfterWrite
		'
		Me.txtDelayAfterWrite.AcceptsReturn = True
		Me.txtDelayAfterWrite.BackColor = System.Drawing.SystemColors.Window
		Me.txtDelayAfterWrite.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDelayAfterWrite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDelayAfterWrite.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDelayAfterWrite.Location = New System.Drawing.Point(150, 93)
		Me.txtDelayAfterWrite.MaxLength = 0
		Me.txtDelayAfterWrite.Name = "txtDelayAfterWrite"
		Me.txtDelayAfterWrite.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDelayAfterWrite.Size = New System.Drawing.Size(94, 21)
		Me.txtDelayAfterWrite.TabIndex = 30
		Me.txtDelayAfterWrite.Text = "500"
		'
		'Label4
		'
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(7, 94)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(143, 17)
		Me.Label4.TabIndex = 31
		Me.Label4.Text = "Delay after Writing (ms):"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'frmDataDiagnosticsSettings
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoSize = True
		Me.BackColor = System.Drawing.Color.Silver
		Me.ClientSize = New System.Drawing.Size(383, 180)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdDefaults)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.gbTCPIP)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDataDiagnosticsSettings"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Settings"
		Me.gbTCPIP.ResumeLayout(False)
		Me.gbTCPIP.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents gbTCPIP As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents txtTCPIPTimeout As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents txtIPAddress As System.Windows.Forms.TextBox
	Public WithEvents txtIPPort As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents cmdDefaults As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents txtDelayAfterWrite As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
#End Region
End Class
