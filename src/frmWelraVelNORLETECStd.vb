' Designer-side partial of a Windows Forms form, declaring its controls alongside fields for an
' Int16 register array, four integer counts and a flag.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmWelraVelNORLETECStd
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblreadtime As Label
    Friend WithEvents lblwritetime As Label
    Friend WithEvents mnuSoftwareLic As ToolStripMenuItem
    Friend WithEvents Label4 As Label

    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until an array is assigned; indexing it earlier
    ''' throws a NullReferenceException.
    ''' </summary>
    Dim RegisterVals() As Int16

    Dim NumStages, NumThrows, NumCyls, NumLS As Integer

    Private DontShowManFrm As Boolean
End Class
