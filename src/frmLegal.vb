''' <summary>
''' The software licence. Accept and Reject close it through their DialogResult; the About
''' menus show it as a notice with only an Ok button.
''' </summary>
Public Class frmLegal

End Class
