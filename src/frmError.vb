''' <summary>
''' An empty partial form class that declares no members of its own.
''' </summary>
Public Class frmError

End Class
