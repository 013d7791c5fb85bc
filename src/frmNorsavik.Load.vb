' Prepares the form on load: double-buffers seven grids, sizes RegisterVals, then applies
' communication settings and sets up the grids.
Partial Public Class frmNorsavik
    Inherits System.Windows.Forms.Form

    Private Sub frmNorsavik_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Enable Double Buffering
        EnableDoubleBuffered(gridRead1, True)
        EnableDoubleBuffered(gridReadLS, True)
        EnableDoubleBuffered(gridWrite, True)
        EnableDoubleBuffered(gridReadStages, True)
        EnableDoubleBuffered(gridReadThrows, True)
        EnableDoubleBuffered(gridHECERead, True)
        EnableDoubleBuffered(gridReadRanges, True)

        ' Upper bound 500 gives 501 elements, indices 0 to 500; without Preserve, any earlier
        ' contents are discarded.
        ReDim RegisterVals(500)
        UpdateCommunicationSettings()
        SetupGrids()
    End Sub

End Class
