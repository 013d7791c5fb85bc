<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataDiagnosticsHelp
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
        Me.cmdClose = New System.Windows.Forms.Button()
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
        Me.txtHelp.Text = "1. Connect the PC to the unit and check the address, port, timeout and write delay under Settings." & vbCrLf & vbCrLf & _
            "2. Press Read first. It reads every register block of the unit into the tabs and enables Write. Rows for stages and cylinders the unit does not have are hidden." & vbCrLf & vbCrLf & _
            "3. Edit the values in the Write table, then press Write. The Write table is sent, the unit is given time to calculate, and all tables are read back. The write, calculation and read times are shown." & vbCrLf & vbCrLf & _
            "4. The other tabs show the unit's outputs: load steps, stages, throws, cylinder end (HE/CE) values, condition monitoring and ranges." & vbCrLf & vbCrLf & _
            "5. Hide Register Columns hides the register numbers beside the values; Show Register Columns brings them back." & vbCrLf & vbCrLf & _
            "6. If the unit does not answer, a window lists the reason and what to check."
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(497, 322)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Close"
        '
        'frmDataDiagnosticsHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 359)
        Me.Controls.Add(Me.txtHelp)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDataDiagnosticsHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Diagnostics Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
