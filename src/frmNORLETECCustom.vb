' Declares part of a Windows Forms form: control fields for a tab page, two panels, two data grids
' with three text columns each, a menu item and a label, plus private state. The state is an array
' of register values and counts of stages, throws, cylinders and LS, kept once for the first
' service and again for a second, with flags for dual-service mode.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNORLETECCustom
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents gridCondMon As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents gridReadRanges2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn56 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn57 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuSoftwareLic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As Label

    ''' <summary>
    ''' Stays Nothing until assigned or ReDimmed, so it must be allocated before indexing.
    ''' </summary>
    Private RegisterVals() As Int16
    Private NumStages As Integer
    Private NumThrows As Integer
    Private NumCyls As Integer
    Private NumLS As Integer
    Private Serv2NumStages As Integer
    Private Serv2NumThrows As Integer
    Private Serv2NumCyls As Integer
    Private Serv2NumLS As Integer
    ''' <summary>
    ''' Both Boolean flags start False and every count starts at zero.
    ''' </summary>
    Private InDualServiceMode As Boolean
    Private DontShowManFrm As Boolean
End Class
