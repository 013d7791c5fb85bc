<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLegal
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
        Me.lblNotice = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cmdAccept = New System.Windows.Forms.Button()
        Me.cmdReject = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblNotice
        '
        Me.lblNotice.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblNotice.Location = New System.Drawing.Point(12, 9)
        Me.lblNotice.Name = "lblNotice"
        Me.lblNotice.Size = New System.Drawing.Size(500, 50)
        Me.lblNotice.Text = "eRCM Express Data Diagnostics. Copyright (C) NORLETEC. All rights reserved." & vbCrLf & _
            "This software is licensed, not sold, for use with eRCM Express units under the terms of its software licence."
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 65)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(500, 220)
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "SOFTWARE LICENCE" & vbCrLf & vbCrLf & _
            "1. You may install and use this software to read, set and diagnose eRCM Express units that you own or service." & vbCrLf & _
            "2. You may not sell, rent or lend the software, or take it apart, change it or make works based on it." & vbCrLf & _
            "3. The software is provided as is, without warranty of any kind. Changing a unit's settings can affect a running compressor; you use it at your own risk." & vbCrLf & _
            "4. NORLETEC is not liable for any loss or damage that comes from its use." & vbCrLf & _
            "5. This licence ends if you break its terms; you must then remove the software."
        '
        'cmdAccept
        '
        Me.cmdAccept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAccept.Location = New System.Drawing.Point(356, 295)
        Me.cmdAccept.Name = "cmdAccept"
        Me.cmdAccept.Size = New System.Drawing.Size(75, 25)
        Me.cmdAccept.TabIndex = 0
        Me.cmdAccept.Text = "Accept"
        '
        'cmdReject
        '
        Me.cmdReject.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdReject.Location = New System.Drawing.Point(437, 295)
        Me.cmdReject.Name = "cmdReject"
        Me.cmdReject.Size = New System.Drawing.Size(75, 25)
        Me.cmdReject.TabIndex = 1
        Me.cmdReject.Text = "Reject"
        '
        'frmLegal
        '
        Me.AcceptButton = Me.cmdAccept
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdReject
        Me.ClientSize = New System.Drawing.Size(524, 332)
        Me.Controls.Add(Me.lblNotice)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cmdAccept)
        Me.Controls.Add(Me.cmdReject)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLegal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Software License"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblNotice As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdAccept As System.Windows.Forms.Button
    Friend WithEvents cmdReject As System.Windows.Forms.Button
End Class
