''' <summary>
''' How a product window is used. Modeless: the product windows show its default instance.
''' </summary>
Public Class frmDataDiagnosticsHelp

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
