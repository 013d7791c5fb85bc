<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNORLETECCustomClientConfigurator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNORLETECCustomClientConfigurator))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.txtGateway = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.txtSubnetMask = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdDownloadLogFiles = New System.Windows.Forms.Button()
        Me.chkLogMsgs = New System.Windows.Forms.CheckBox()
        Me.chkClearViewerFiles = New System.Windows.Forms.CheckBox()
        Me.pnlActiveFileServ1 = New System.Windows.Forms.Panel()
        Me.optActiveViewerFile9Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile8Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile7Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile6Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile5Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile4Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile3Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile2Serv1 = New System.Windows.Forms.RadioButton()
        Me.optActiveViewerFile1Serv1 = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmdFirmwareSelect = New System.Windows.Forms.Button()
        Me.txtFirmware = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtViewerFile3 = New System.Windows.Forms.TextBox()
        Me.cmdViewerFileBrowse9 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtViewerFile9 = New System.Windows.Forms.TextBox()
        Me.txtViewerFile1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdViewerFileBrowse1 = New System.Windows.Forms.Button()
        Me.cmdViewerFileBrowse8 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtViewerFile8 = New System.Windows.Forms.TextBox()
        Me.txtViewerFile2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdViewerFileBrowse2 = New System.Windows.Forms.Button()
        Me.cmdViewerFileBrowse7 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtViewerFile7 = New System.Windows.Forms.TextBox()
        Me.cmdViewerFileBrowse3 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmdViewerFileBrowse6 = New System.Windows.Forms.Button()
        Me.txtViewerFile4 = New System.Windows.Forms.TextBox()
        Me.txtViewerFile6 = New System.Windows.Forms.TextBox()
        Me.cmdViewerFileBrowse4 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmdViewerFileBrowse5 = New System.Windows.Forms.Button()
        Me.txtViewerFile5 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblServerConfigVersion = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblKernelVersion = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblRunningStatus = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmdDownloadViewerFiles = New System.Windows.Forms.Button()
        Me.lblLAN2Gateway = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblLAN2Subnet = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblLAN2IPAddy = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblFirmwareVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lstViewerFiles = New System.Windows.Forms.ListBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlActiveFileServ1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.White
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(924, 24)
        Me.MenuStrip1.TabIndex = 35
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuAbout
        '
        Me.mnuAbout.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuWebsite})
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(52, 20)
        Me.mnuAbout.Text = "About"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(146, 22)
        Me.mnuHelp.Text = "Help"
        '
        'mnuWebsite
        '
        Me.mnuWebsite.Name = "mnuWebsite"
        Me.mnuWebsite.Size = New System.Drawing.Size(146, 22)
        Me.mnuWebsite.Text = "NORLETEC's Website"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "eRCM Viewer Files (*.rvf)|*.rvf"
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.Color.Black
        Me.cmdSend.Location = New System.Drawing.Point(600, 74)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(225, 40)
        Me.cmdSend.TabIndex = 0
        Me.cmdSend.Text = "Upload Settings"
        Me.ToolTip1.SetToolTip(Me.cmdSend, "Sends above settings to eRCM Express and also retrieves current settings from eR" & _
        "CM Express.")
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'txtGateway
        '
        Me.txtGateway.AcceptsReturn = True
        Me.txtGateway.BackColor = System.Drawing.SystemColors.Window
        Me.txtGateway.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGateway.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGateway.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGateway.Location = New System.Drawing.Point(113, 67)
        Me.txtGateway.MaxLength = 0
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGateway.Size = New System.Drawing.Size(94, 21)
        Me.txtGateway.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtGateway, "IPv4 only. Example: 192.168.1.201")
        '
        'Label15
        '
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(106, 17)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Gateway:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label15, "IPv4 only. Example: 192.168.1.201")
        '
        'txtIPAddress
        '
        Me.txtIPAddress.AcceptsReturn = True
        Me.txtIPAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtIPAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIPAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIPAddress.Location = New System.Drawing.Point(113, 20)
        Me.txtIPAddress.MaxLength = 0
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIPAddress.Size = New System.Drawing.Size(94, 21)
        Me.txtIPAddress.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtIPAddress, "IPv4 only. Example: 192.168.1.201")
        '
        'txtSubnetMask
        '
        Me.txtSubnetMask.AcceptsReturn = True
        Me.txtSubnetMask.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubnetMask.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSubnetMask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubnetMask.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSubnetMask.Location = New System.Drawing.Point(113, 43)
        Me.txtSubnetMask.MaxLength = 0
        Me.txtSubnetMask.Name = "txtSubnetMask"
        Me.txtSubnetMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSubnetMask.Size = New System.Drawing.Size(94, 21)
        Me.txtSubnetMask.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtSubnetMask, "IPv4 only. Example: 192.168.1.201")
        '
        'Label16
        '
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(7, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(106, 17)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "IP Address:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label16, "IPv4 only. Example: 192.168.1.201")
        '
        'Label10
        '
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(7, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(106, 17)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Subnet Mask:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.Label10, "IPv4 only. Example: 192.168.1.201")
        '
        'cmdDownloadLogFiles
        '
        Me.cmdDownloadLogFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.cmdDownloadLogFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDownloadLogFiles.ForeColor = System.Drawing.Color.Black
        Me.cmdDownloadLogFiles.Location = New System.Drawing.Point(6, 191)
        Me.cmdDownloadLogFiles.Name = "cmdDownloadLogFiles"
        Me.cmdDownloadLogFiles.Size = New System.Drawing.Size(243, 40)
        Me.cmdDownloadLogFiles.TabIndex = 59
        Me.cmdDownloadLogFiles.Text = "Download Log File(s) to this PC"
        Me.ToolTip1.SetToolTip(Me.cmdDownloadLogFiles, "Make sure ""Log Messages"" is checked prior to attempting to download log file!")
        Me.cmdDownloadLogFiles.UseVisualStyleBackColor = False
        '
        'chkLogMsgs
        '
        Me.chkLogMsgs.AutoSize = True
        Me.chkLogMsgs.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLogMsgs.ForeColor = System.Drawing.Color.Black
        Me.chkLogMsgs.Location = New System.Drawing.Point(170, 28)
        Me.chkLogMsgs.Name = "chkLogMsgs"
        Me.chkLogMsgs.Size = New System.Drawing.Size(441, 17)
        Me.chkLogMsgs.TabIndex = 50
        Me.chkLogMsgs.Text = "eRCM Express Log Messages (slows eRCM Express down, use only if directed by NORLETEC)." & _
    ""
        Me.ToolTip1.SetToolTip(Me.chkLogMsgs, "When checked, tells eRCM Express to start logging messages which you can then dow" & _
        "nload.")
        Me.chkLogMsgs.UseVisualStyleBackColor = True
        '
        'chkClearViewerFiles
        '
        Me.chkClearViewerFiles.AutoSize = True
        Me.chkClearViewerFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClearViewerFiles.ForeColor = System.Drawing.Color.Black
        Me.chkClearViewerFiles.Location = New System.Drawing.Point(13, 28)
        Me.chkClearViewerFiles.Name = "chkClearViewerFiles"
        Me.chkClearViewerFiles.Size = New System.Drawing.Size(124, 17)
        Me.chkClearViewerFiles.TabIndex = 0
        Me.chkClearViewerFiles.Text = "Clear All Viewer Files"
        Me.ToolTip1.SetToolTip(Me.chkClearViewerFiles, "Deletes all eRCM Viewer files on the eRCM Express unit.")
        Me.chkClearViewerFiles.UseVisualStyleBackColor = True
        '
        'pnlActiveFileServ1
        '
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile9Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile8Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile7Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile6Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile5Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile4Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile3Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile2Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.optActiveViewerFile1Serv1)
        Me.pnlActiveFileServ1.Controls.Add(Me.Label21)
        Me.pnlActiveFileServ1.Location = New System.Drawing.Point(564, 12)
        Me.pnlActiveFileServ1.Name = "pnlActiveFileServ1"
        Me.pnlActiveFileServ1.Size = New System.Drawing.Size(63, 286)
        Me.pnlActiveFileServ1.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.pnlActiveFileServ1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        '
        'optActiveViewerFile9Serv1
        '
        Me.optActiveViewerFile9Serv1.AutoSize = True
        Me.optActiveViewerFile9Serv1.Location = New System.Drawing.Point(23, 269)
        Me.optActiveViewerFile9Serv1.Name = "optActiveViewerFile9Serv1"
        Me.optActiveViewerFile9Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile9Serv1.TabIndex = 37
        Me.optActiveViewerFile9Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile9Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile9Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile8Serv1
        '
        Me.optActiveViewerFile8Serv1.AutoSize = True
        Me.optActiveViewerFile8Serv1.Location = New System.Drawing.Point(23, 240)
        Me.optActiveViewerFile8Serv1.Name = "optActiveViewerFile8Serv1"
        Me.optActiveViewerFile8Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile8Serv1.TabIndex = 36
        Me.optActiveViewerFile8Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile8Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile8Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile7Serv1
        '
        Me.optActiveViewerFile7Serv1.AutoSize = True
        Me.optActiveViewerFile7Serv1.Location = New System.Drawing.Point(23, 211)
        Me.optActiveViewerFile7Serv1.Name = "optActiveViewerFile7Serv1"
        Me.optActiveViewerFile7Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile7Serv1.TabIndex = 35
        Me.optActiveViewerFile7Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile7Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile7Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile6Serv1
        '
        Me.optActiveViewerFile6Serv1.AutoSize = True
        Me.optActiveViewerFile6Serv1.Location = New System.Drawing.Point(23, 182)
        Me.optActiveViewerFile6Serv1.Name = "optActiveViewerFile6Serv1"
        Me.optActiveViewerFile6Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile6Serv1.TabIndex = 34
        Me.optActiveViewerFile6Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile6Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile6Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile5Serv1
        '
        Me.optActiveViewerFile5Serv1.AutoSize = True
        Me.optActiveViewerFile5Serv1.Location = New System.Drawing.Point(23, 153)
        Me.optActiveViewerFile5Serv1.Name = "optActiveViewerFile5Serv1"
        Me.optActiveViewerFile5Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile5Serv1.TabIndex = 33
        Me.optActiveViewerFile5Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile5Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile5Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile4Serv1
        '
        Me.optActiveViewerFile4Serv1.AutoSize = True
        Me.optActiveViewerFile4Serv1.Location = New System.Drawing.Point(23, 124)
        Me.optActiveViewerFile4Serv1.Name = "optActiveViewerFile4Serv1"
        Me.optActiveViewerFile4Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile4Serv1.TabIndex = 32
        Me.optActiveViewerFile4Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile4Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile4Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile3Serv1
        '
        Me.optActiveViewerFile3Serv1.AutoSize = True
        Me.optActiveViewerFile3Serv1.Location = New System.Drawing.Point(23, 95)
        Me.optActiveViewerFile3Serv1.Name = "optActiveViewerFile3Serv1"
        Me.optActiveViewerFile3Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile3Serv1.TabIndex = 31
        Me.optActiveViewerFile3Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile3Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile3Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile2Serv1
        '
        Me.optActiveViewerFile2Serv1.AutoSize = True
        Me.optActiveViewerFile2Serv1.Location = New System.Drawing.Point(23, 66)
        Me.optActiveViewerFile2Serv1.Name = "optActiveViewerFile2Serv1"
        Me.optActiveViewerFile2Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile2Serv1.TabIndex = 30
        Me.optActiveViewerFile2Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile2Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile2Serv1.UseVisualStyleBackColor = True
        '
        'optActiveViewerFile1Serv1
        '
        Me.optActiveViewerFile1Serv1.AutoSize = True
        Me.optActiveViewerFile1Serv1.Location = New System.Drawing.Point(23, 37)
        Me.optActiveViewerFile1Serv1.Name = "optActiveViewerFile1Serv1"
        Me.optActiveViewerFile1Serv1.Size = New System.Drawing.Size(14, 13)
        Me.optActiveViewerFile1Serv1.TabIndex = 29
        Me.optActiveViewerFile1Serv1.TabStop = True
        Me.ToolTip1.SetToolTip(Me.optActiveViewerFile1Serv1, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        Me.optActiveViewerFile1Serv1.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(3, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(53, 30)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "Set" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Current"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label21, "If uploading multiple files, select the one you want eRCM Express to use after up" & _
        "loading.")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(0, 622)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(924, 21)
        Me.lblStatus.TabIndex = 49
        Me.lblStatus.Text = "Status..."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.cmdSend)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(6, 493)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(905, 120)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Send Data:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.DarkRed
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(604, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(216, 45)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "COMPRESSOR SHOULD BE OFFLINE OR IDLE PRIOR TO UPLOADING SETTINGS!"
        '
        'Label14
        '
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(258, 97)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = resources.GetString("Label14.Text")
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(376, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(216, 100)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Click this button to send the above settings to eRCM Express. Blank or incorrect " & _
    "input will not be used." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "After the upload, current settings will" & _
    " be returned by eRCM Express."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.cmdFirmwareSelect)
        Me.GroupBox3.Controls.Add(Me.txtFirmware)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(495, 336)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(416, 95)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Firmware Update to Upload:"
        '
        'Label11
        '
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(9, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(210, 17)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Select the file NORLETEC has given you."
        '
        'cmdFirmwareSelect
        '
        Me.cmdFirmwareSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdFirmwareSelect.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirmwareSelect.ForeColor = System.Drawing.Color.Black
        Me.cmdFirmwareSelect.Location = New System.Drawing.Point(367, 66)
        Me.cmdFirmwareSelect.Name = "cmdFirmwareSelect"
        Me.cmdFirmwareSelect.Size = New System.Drawing.Size(43, 23)
        Me.cmdFirmwareSelect.TabIndex = 30
        Me.cmdFirmwareSelect.Text = ". . ."
        Me.cmdFirmwareSelect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdFirmwareSelect.UseVisualStyleBackColor = False
        '
        'txtFirmware
        '
        Me.txtFirmware.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirmware.ForeColor = System.Drawing.Color.Black
        Me.txtFirmware.Location = New System.Drawing.Point(12, 67)
        Me.txtFirmware.Name = "txtFirmware"
        Me.txtFirmware.Size = New System.Drawing.Size(349, 21)
        Me.txtFirmware.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtGateway)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtIPAddress)
        Me.GroupBox2.Controls.Add(Me.txtSubnetMask)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(273, 336)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 95)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "LAN Port Options to Upload:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.pnlActiveFileServ1)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile3)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse9)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile9)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile1)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse1)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse8)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile8)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile2)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse2)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse7)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile7)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse3)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse6)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile4)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile6)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse4)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.cmdViewerFileBrowse5)
        Me.GroupBox6.Controls.Add(Me.txtViewerFile5)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox6.Location = New System.Drawing.Point(273, 28)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(638, 304)
        Me.GroupBox6.TabIndex = 45
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "eRCM Viewer File(s) to Upload (NOTE: Deletes existing Viewer File(s) on Unit!):"
        '
        'txtViewerFile3
        '
        Me.txtViewerFile3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile3.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile3.Location = New System.Drawing.Point(137, 104)
        Me.txtViewerFile3.Name = "txtViewerFile3"
        Me.txtViewerFile3.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile3.TabIndex = 2
        '
        'cmdViewerFileBrowse9
        '
        Me.cmdViewerFileBrowse9.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse9.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse9.Location = New System.Drawing.Point(515, 276)
        Me.cmdViewerFileBrowse9.Name = "cmdViewerFileBrowse9"
        Me.cmdViewerFileBrowse9.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse9.TabIndex = 28
        Me.cmdViewerFileBrowse9.Text = ". . ."
        Me.cmdViewerFileBrowse9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse9.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "eRCM Viewer File 1:"
        '
        'txtViewerFile9
        '
        Me.txtViewerFile9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile9.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile9.Location = New System.Drawing.Point(137, 278)
        Me.txtViewerFile9.Name = "txtViewerFile9"
        Me.txtViewerFile9.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile9.TabIndex = 8
        '
        'txtViewerFile1
        '
        Me.txtViewerFile1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile1.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile1.Location = New System.Drawing.Point(137, 46)
        Me.txtViewerFile1.Name = "txtViewerFile1"
        Me.txtViewerFile1.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(10, 279)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 19)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "eRCM Viewer File 9:"
        '
        'cmdViewerFileBrowse1
        '
        Me.cmdViewerFileBrowse1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse1.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse1.Location = New System.Drawing.Point(515, 44)
        Me.cmdViewerFileBrowse1.Name = "cmdViewerFileBrowse1"
        Me.cmdViewerFileBrowse1.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse1.TabIndex = 2
        Me.cmdViewerFileBrowse1.Text = ". . ."
        Me.cmdViewerFileBrowse1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse1.UseVisualStyleBackColor = False
        '
        'cmdViewerFileBrowse8
        '
        Me.cmdViewerFileBrowse8.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse8.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse8.Location = New System.Drawing.Point(515, 247)
        Me.cmdViewerFileBrowse8.Name = "cmdViewerFileBrowse8"
        Me.cmdViewerFileBrowse8.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse8.TabIndex = 25
        Me.cmdViewerFileBrowse8.Text = ". . ."
        Me.cmdViewerFileBrowse8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse8.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 19)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "eRCM Viewer File 2:"
        '
        'txtViewerFile8
        '
        Me.txtViewerFile8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile8.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile8.Location = New System.Drawing.Point(137, 249)
        Me.txtViewerFile8.Name = "txtViewerFile8"
        Me.txtViewerFile8.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile8.TabIndex = 7
        '
        'txtViewerFile2
        '
        Me.txtViewerFile2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile2.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile2.Location = New System.Drawing.Point(137, 75)
        Me.txtViewerFile2.Name = "txtViewerFile2"
        Me.txtViewerFile2.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile2.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(10, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 19)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "eRCM Viewer File 8:"
        '
        'cmdViewerFileBrowse2
        '
        Me.cmdViewerFileBrowse2.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse2.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse2.Location = New System.Drawing.Point(515, 73)
        Me.cmdViewerFileBrowse2.Name = "cmdViewerFileBrowse2"
        Me.cmdViewerFileBrowse2.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse2.TabIndex = 7
        Me.cmdViewerFileBrowse2.Text = ". . ."
        Me.cmdViewerFileBrowse2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse2.UseVisualStyleBackColor = False
        '
        'cmdViewerFileBrowse7
        '
        Me.cmdViewerFileBrowse7.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse7.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse7.Location = New System.Drawing.Point(515, 218)
        Me.cmdViewerFileBrowse7.Name = "cmdViewerFileBrowse7"
        Me.cmdViewerFileBrowse7.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse7.TabIndex = 22
        Me.cmdViewerFileBrowse7.Text = ". . ."
        Me.cmdViewerFileBrowse7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse7.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(10, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 19)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "eRCM Viewer File 3:"
        '
        'txtViewerFile7
        '
        Me.txtViewerFile7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile7.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile7.Location = New System.Drawing.Point(137, 220)
        Me.txtViewerFile7.Name = "txtViewerFile7"
        Me.txtViewerFile7.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile7.TabIndex = 6
        '
        'cmdViewerFileBrowse3
        '
        Me.cmdViewerFileBrowse3.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse3.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse3.Location = New System.Drawing.Point(515, 102)
        Me.cmdViewerFileBrowse3.Name = "cmdViewerFileBrowse3"
        Me.cmdViewerFileBrowse3.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse3.TabIndex = 10
        Me.cmdViewerFileBrowse3.Text = ". . ."
        Me.cmdViewerFileBrowse3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse3.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(10, 221)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(125, 19)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "eRCM Viewer File 7:"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(10, 134)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(125, 19)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "eRCM Viewer File 4:"
        '
        'cmdViewerFileBrowse6
        '
        Me.cmdViewerFileBrowse6.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse6.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse6.Location = New System.Drawing.Point(515, 189)
        Me.cmdViewerFileBrowse6.Name = "cmdViewerFileBrowse6"
        Me.cmdViewerFileBrowse6.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse6.TabIndex = 19
        Me.cmdViewerFileBrowse6.Text = ". . ."
        Me.cmdViewerFileBrowse6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse6.UseVisualStyleBackColor = False
        '
        'txtViewerFile4
        '
        Me.txtViewerFile4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile4.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile4.Location = New System.Drawing.Point(137, 133)
        Me.txtViewerFile4.Name = "txtViewerFile4"
        Me.txtViewerFile4.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile4.TabIndex = 3
        '
        'txtViewerFile6
        '
        Me.txtViewerFile6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile6.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile6.Location = New System.Drawing.Point(137, 191)
        Me.txtViewerFile6.Name = "txtViewerFile6"
        Me.txtViewerFile6.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile6.TabIndex = 5
        '
        'cmdViewerFileBrowse4
        '
        Me.cmdViewerFileBrowse4.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse4.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse4.Location = New System.Drawing.Point(515, 131)
        Me.cmdViewerFileBrowse4.Name = "cmdViewerFileBrowse4"
        Me.cmdViewerFileBrowse4.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse4.TabIndex = 13
        Me.cmdViewerFileBrowse4.Text = ". . ."
        Me.cmdViewerFileBrowse4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse4.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(10, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(125, 19)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "eRCM Viewer File 6:"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(10, 163)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(125, 19)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "eRCM Viewer File 5:"
        '
        'cmdViewerFileBrowse5
        '
        Me.cmdViewerFileBrowse5.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmdViewerFileBrowse5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewerFileBrowse5.ForeColor = System.Drawing.Color.Black
        Me.cmdViewerFileBrowse5.Location = New System.Drawing.Point(515, 160)
        Me.cmdViewerFileBrowse5.Name = "cmdViewerFileBrowse5"
        Me.cmdViewerFileBrowse5.Size = New System.Drawing.Size(43, 23)
        Me.cmdViewerFileBrowse5.TabIndex = 16
        Me.cmdViewerFileBrowse5.Text = ". . ."
        Me.cmdViewerFileBrowse5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdViewerFileBrowse5.UseVisualStyleBackColor = False
        '
        'txtViewerFile5
        '
        Me.txtViewerFile5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtViewerFile5.ForeColor = System.Drawing.Color.Black
        Me.txtViewerFile5.Location = New System.Drawing.Point(137, 162)
        Me.txtViewerFile5.Name = "txtViewerFile5"
        Me.txtViewerFile5.Size = New System.Drawing.Size(372, 21)
        Me.txtViewerFile5.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblServerConfigVersion)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.lblKernelVersion)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.cmdDownloadLogFiles)
        Me.GroupBox1.Controls.Add(Me.lblRunningStatus)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.cmdDownloadViewerFiles)
        Me.GroupBox1.Controls.Add(Me.lblLAN2Gateway)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblLAN2Subnet)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblLAN2IPAddy)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblFirmwareVersion)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.lstViewerFiles)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(6, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 463)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Current Settings on eRCM Express:"
        '
        'lblServerConfigVersion
        '
        Me.lblServerConfigVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServerConfigVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServerConfigVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServerConfigVersion.Location = New System.Drawing.Point(156, 310)
        Me.lblServerConfigVersion.Name = "lblServerConfigVersion"
        Me.lblServerConfigVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServerConfigVersion.Size = New System.Drawing.Size(102, 17)
        Me.lblServerConfigVersion.TabIndex = 63
        Me.lblServerConfigVersion.Text = "x.x.x"
        '
        'Label25
        '
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 310)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(144, 17)
        Me.Label25.TabIndex = 62
        Me.Label25.Text = "Server Config. Version:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKernelVersion
        '
        Me.lblKernelVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblKernelVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKernelVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblKernelVersion.Location = New System.Drawing.Point(156, 281)
        Me.lblKernelVersion.Name = "lblKernelVersion"
        Me.lblKernelVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblKernelVersion.Size = New System.Drawing.Size(102, 17)
        Me.lblKernelVersion.TabIndex = 61
        Me.lblKernelVersion.Text = "xxxxxxxxx"
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 281)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(144, 17)
        Me.Label23.TabIndex = 60
        Me.Label23.Text = "Kernel Version:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRunningStatus
        '
        Me.lblRunningStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRunningStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRunningStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRunningStatus.Location = New System.Drawing.Point(156, 428)
        Me.lblRunningStatus.Name = "lblRunningStatus"
        Me.lblRunningStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRunningStatus.Size = New System.Drawing.Size(102, 17)
        Me.lblRunningStatus.TabIndex = 58
        Me.lblRunningStatus.Text = "-"
        '
        'Label22
        '
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(6, 426)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(144, 17)
        Me.Label22.TabIndex = 57
        Me.Label22.Text = "Running Status:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdDownloadViewerFiles
        '
        Me.cmdDownloadViewerFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.cmdDownloadViewerFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDownloadViewerFiles.ForeColor = System.Drawing.Color.Black
        Me.cmdDownloadViewerFiles.Location = New System.Drawing.Point(6, 147)
        Me.cmdDownloadViewerFiles.Name = "cmdDownloadViewerFiles"
        Me.cmdDownloadViewerFiles.Size = New System.Drawing.Size(243, 40)
        Me.cmdDownloadViewerFiles.TabIndex = 0
        Me.cmdDownloadViewerFiles.Text = "Download Viewer File(s) to this PC"
        Me.cmdDownloadViewerFiles.UseVisualStyleBackColor = False
        '
        'lblLAN2Gateway
        '
        Me.lblLAN2Gateway.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLAN2Gateway.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLAN2Gateway.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLAN2Gateway.Location = New System.Drawing.Point(156, 398)
        Me.lblLAN2Gateway.Name = "lblLAN2Gateway"
        Me.lblLAN2Gateway.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLAN2Gateway.Size = New System.Drawing.Size(102, 17)
        Me.lblLAN2Gateway.TabIndex = 56
        Me.lblLAN2Gateway.Text = "none"
        '
        'Label8
        '
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 397)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(144, 17)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "LAN 2 Gateway:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLAN2Subnet
        '
        Me.lblLAN2Subnet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLAN2Subnet.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLAN2Subnet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLAN2Subnet.Location = New System.Drawing.Point(156, 368)
        Me.lblLAN2Subnet.Name = "lblLAN2Subnet"
        Me.lblLAN2Subnet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLAN2Subnet.Size = New System.Drawing.Size(102, 17)
        Me.lblLAN2Subnet.TabIndex = 54
        Me.lblLAN2Subnet.Text = "x.x.x.x"
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 368)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(144, 17)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "LAN 2 Subnet Mask:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLAN2IPAddy
        '
        Me.lblLAN2IPAddy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLAN2IPAddy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLAN2IPAddy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLAN2IPAddy.Location = New System.Drawing.Point(156, 338)
        Me.lblLAN2IPAddy.Name = "lblLAN2IPAddy"
        Me.lblLAN2IPAddy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLAN2IPAddy.Size = New System.Drawing.Size(102, 17)
        Me.lblLAN2IPAddy.TabIndex = 50
        Me.lblLAN2IPAddy.Text = "x.x.x.x"
        '
        'Label4
        '
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 339)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(144, 17)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "LAN 2 IP Address:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFirmwareVersion
        '
        Me.lblFirmwareVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFirmwareVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmwareVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFirmwareVersion.Location = New System.Drawing.Point(156, 253)
        Me.lblFirmwareVersion.Name = "lblFirmwareVersion"
        Me.lblFirmwareVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFirmwareVersion.Size = New System.Drawing.Size(102, 17)
        Me.lblFirmwareVersion.TabIndex = 48
        Me.lblFirmwareVersion.Text = "x.x.x"
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 252)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(144, 17)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Firmware Version:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(106, 17)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "Viewer Files:"
        '
        'lstViewerFiles
        '
        Me.lstViewerFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstViewerFiles.FormattingEnabled = True
        Me.lstViewerFiles.Location = New System.Drawing.Point(6, 37)
        Me.lstViewerFiles.Name = "lstViewerFiles"
        Me.lstViewerFiles.Size = New System.Drawing.Size(243, 108)
        Me.lstViewerFiles.TabIndex = 0
        '
        'Timer2
        '
        Me.Timer2.Interval = 10000
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkClearViewerFiles)
        Me.GroupBox5.Controls.Add(Me.chkLogMsgs)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(273, 437)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(638, 54)
        Me.GroupBox5.TabIndex = 51
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Misc. Options to Upload:"
        '
        'frmNORLETECCustomClientConfigurator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(924, 643)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmNORLETECCustomClientConfigurator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NORLETEC Custom eRCM Express - Client Configurator"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlActiveFileServ1.ResumeLayout(False)
        Me.pnlActiveFileServ1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWebsite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdFirmwareSelect As System.Windows.Forms.Button
    Friend WithEvents txtFirmware As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents txtGateway As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents txtIPAddress As System.Windows.Forms.TextBox
    Public WithEvents txtSubnetMask As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtViewerFile3 As System.Windows.Forms.TextBox
    Friend WithEvents cmdViewerFileBrowse9 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtViewerFile9 As System.Windows.Forms.TextBox
    Friend WithEvents txtViewerFile1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdViewerFileBrowse1 As System.Windows.Forms.Button
    Friend WithEvents cmdViewerFileBrowse8 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtViewerFile8 As System.Windows.Forms.TextBox
    Friend WithEvents txtViewerFile2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdViewerFileBrowse2 As System.Windows.Forms.Button
    Friend WithEvents cmdViewerFileBrowse7 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtViewerFile7 As System.Windows.Forms.TextBox
    Friend WithEvents cmdViewerFileBrowse3 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmdViewerFileBrowse6 As System.Windows.Forms.Button
    Friend WithEvents txtViewerFile4 As System.Windows.Forms.TextBox
    Friend WithEvents txtViewerFile6 As System.Windows.Forms.TextBox
    Friend WithEvents cmdViewerFileBrowse4 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmdViewerFileBrowse5 As System.Windows.Forms.Button
    Friend WithEvents txtViewerFile5 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents lblRunningStatus As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmdDownloadViewerFiles As System.Windows.Forms.Button
    Public WithEvents lblLAN2Gateway As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lblLAN2Subnet As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblLAN2IPAddy As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblFirmwareVersion As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lstViewerFiles As System.Windows.Forms.ListBox
    Friend WithEvents cmdDownloadLogFiles As System.Windows.Forms.Button
    Friend WithEvents chkLogMsgs As System.Windows.Forms.CheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkClearViewerFiles As System.Windows.Forms.CheckBox
    Public WithEvents lblKernelVersion As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblServerConfigVersion As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents pnlActiveFileServ1 As System.Windows.Forms.Panel
    Friend WithEvents optActiveViewerFile9Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile8Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile7Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile6Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile5Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile4Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile3Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile2Serv1 As System.Windows.Forms.RadioButton
    Friend WithEvents optActiveViewerFile1Serv1 As System.Windows.Forms.RadioButton
    Public WithEvents Label21 As System.Windows.Forms.Label
End Class
