<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNORLETECCustomClientConfiguratorHelp
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtHelp
        '
        Me.txtHelp.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.txtHelp.Location = New System.Drawing.Point(12, 12)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHelp.Size = New System.Drawing.Size(560, 300)
        Me.txtHelp.TabStop = False
        Me.txtHelp.Text = "The configurator talks to eRCM Express over LAN 1 (Config LAN). On opening it fetches the unit's current settings and shows them under Current Settings." & vbCrLf & vbCrLf & _
            "Upload Settings sends, in one go:" & vbCrLf & _
            "- eRCM Viewer Files: up to nine .rvf files; the one marked active is the one the unit runs. Sent files replace the files on the unit." & vbCrLf & _
            "- LAN Port Options: the LAN 2 address, subnet mask and gateway. Empty fields leave the unit's values as they are." & vbCrLf & _
            "- Firmware Update: a firmware file whose name carries its checksum. A file that fails the check is not sent." & vbCrLf & _
            "- Misc. Options: logging of eRCM Express messages, and Clear All Viewer Files." & vbCrLf & vbCrLf & _
            "Download Viewer File(s) copies the unit's viewer files, as last fetched, to a folder you choose." & vbCrLf & _
            "Download Log File(s) asks the unit for its log file(s) and copies them to a folder you choose."
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(497, 322)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "Ok"
        '
        'frmNORLETECCustomClientConfiguratorHelp
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 359)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNORLETECCustomClientConfiguratorHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Client Configurator Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
