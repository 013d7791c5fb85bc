' Puts the device into diagnostic mode and opens the timing-tests dialog: it sets the mode cell to
' 1, writes, waits until not busy, reads back, then shows the dialog modally with this form as its
' reference.
Partial Public Class frmNorsavik
    Inherits System.Windows.Forms.Form

    Private Sub cmdTimingTests_Click(sender As Object, e As EventArgs) Handles cmdTimingTests.Click
        'INIT DATA

        Dim TestForm As New frmNorsavikTimingTests

        'SET "IsInDiagMode"
        gridWrite(2, 136).Value = 1
        WriteModbus()

        'CHECK "IS_BUSY"
        WaitIsBusy()

        'READ
        Call ReadModbus()

        'SHOW FORM
        TestForm.frmRef = Me
        TestForm.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        TestForm.Dispose()
    End Sub
End Class
