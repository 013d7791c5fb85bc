' Declares part of a Windows Forms form: control fields declared WithEvents, a private array of
' 16-bit register values, and four public integer counts.
Option Strict On

Imports WSMBT
Imports WSMBS
Imports System.Math
Imports System.ComponentModel

''' <summary>
''' Generic Norsavik Diagnostic form
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmNorsavik
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's designer components and stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these controls are declared WithEvents, handlers that name them with Handles attach
    ''' automatically, and Friend exposes them across the assembly.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents gridCondMon As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn53 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn55 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuSoftwareLic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkAutoForceeRCMCalcs As System.Windows.Forms.CheckBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkReadAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmdTimingTests As Windows.Forms.Button
    Friend WithEvents Label4 As Windows.Forms.Label

#Region "Constants, Enums"
  ''' <summary>
  ''' Stays Nothing until allocated, so it must be sized before indexing; each element holds a
  ''' signed value from -32768 to 32767.
  ''' </summary>
  Private RegisterVals() As Int16

  ''' <summary>
  ''' These public counts start at zero until code assigns them.
  ''' </summary>
  Public NumStages As Integer
  Public NumThrows As Integer
  Public NumCyls As Integer
  Public NumLS As Integer

#End Region

End Class
