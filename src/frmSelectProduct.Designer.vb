<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectProduct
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
        Me.picHeader = New System.Windows.Forms.PictureBox()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.cmdNORLETECCustom = New System.Windows.Forms.Button()
        Me.cmdNorsavik = New System.Windows.Forms.Button()
        Me.cmdWelraVel = New System.Windows.Forms.Button()
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picHeader
        '
        Me.picHeader.BackgroundImage = My.Resources.Resources.eRCMExpress_Diag
        Me.picHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHeader.Location = New System.Drawing.Point(12, 12)
        Me.picHeader.Name = "picHeader"
        Me.picHeader.Size = New System.Drawing.Size(780, 90)
        Me.picHeader.TabStop = False
        '
        'lblSelect
        '
        Me.lblSelect.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblSelect.Location = New System.Drawing.Point(12, 110)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(780, 24)
        Me.lblSelect.Text = "Select the product to diagnose:"
        Me.lblSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdNORLETECCustom
        '
        Me.cmdNORLETECCustom.BackgroundImage = My.Resources.Resources.eRCM_Express_NORLETEC
        Me.cmdNORLETECCustom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdNORLETECCustom.Location = New System.Drawing.Point(12, 145)
        Me.cmdNORLETECCustom.Name = "cmdNORLETECCustom"
        Me.cmdNORLETECCustom.Size = New System.Drawing.Size(250, 150)
        Me.cmdNORLETECCustom.TabIndex = 0
        Me.cmdNORLETECCustom.Text = "NORLETEC Custom"
        Me.cmdNORLETECCustom.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdNorsavik
        '
        Me.cmdNorsavik.BackgroundImage = My.Resources.Resources.eRCM_Express_Norsavik
        Me.cmdNorsavik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdNorsavik.Location = New System.Drawing.Point(277, 145)
        Me.cmdNorsavik.Name = "cmdNorsavik"
        Me.cmdNorsavik.Size = New System.Drawing.Size(250, 150)
        Me.cmdNorsavik.TabIndex = 1
        Me.cmdNorsavik.Text = "mCore SDR / Norsavik"
        Me.cmdNorsavik.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdWelraVel
        '
        Me.cmdWelraVel.BackgroundImage = My.Resources.Resources.eRCM_Express_WelraVel
        Me.cmdWelraVel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdWelraVel.Location = New System.Drawing.Point(542, 145)
        Me.cmdWelraVel.Name = "cmdWelraVel"
        Me.cmdWelraVel.Size = New System.Drawing.Size(250, 150)
        Me.cmdWelraVel.TabIndex = 2
        Me.cmdWelraVel.Text = "NORLETEC Standard / WelraVel"
        Me.cmdWelraVel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmSelectProduct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 310)
        Me.Controls.Add(Me.picHeader)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.cmdNORLETECCustom)
        Me.Controls.Add(Me.cmdNorsavik)
        Me.Controls.Add(Me.cmdWelraVel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmSelectProduct"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eRCM Express Data Diagnostics"
        CType(Me.picHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents picHeader As System.Windows.Forms.PictureBox
    Friend WithEvents lblSelect As System.Windows.Forms.Label
    Friend WithEvents cmdNORLETECCustom As System.Windows.Forms.Button
    Friend WithEvents cmdNorsavik As System.Windows.Forms.Button
    Friend WithEvents cmdWelraVel As System.Windows.Forms.Button
End Class
