' Handles the configuration menu, which replaces this form with a client configurator window, and
' the form's load, which double-buffers the grids and sizes the register buffer before applying
' communication settings and setting up the grids.
Partial Public Class frmNORLETECCustom
    Inherits System.Windows.Forms.Form

    Private Sub mnuConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConfig.Click
        Dim newclient As New frmNORLETECCustomClientConfigurator
        ' The flag is set before Me.Close so it is already in place while this form closes.
        DontShowManFrm = True
        newclient.Show()
        Me.Close()
    End Sub

    Private Sub frmNORLETECCustom_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call EnableDoubleBuffered(gridRead1, True)
        Call EnableDoubleBuffered(gridReadLS, True)
        Call EnableDoubleBuffered(gridWrite, True)

        Call EnableDoubleBuffered(gridReadStages, True)
        Call EnableDoubleBuffered(gridReadThrows, True)
        Call EnableDoubleBuffered(gridHECERead, True)
        Call EnableDoubleBuffered(gridReadRanges, True)
        ' ReDim takes an upper bound, so RegisterVals gets 501 elements (indices 0 to 500), and
        ' any earlier contents are discarded because Preserve is not used.
        ReDim RegisterVals(500)
        UpdateCommunicationSettings()
        SetupGrids()
    End Sub
End Class
