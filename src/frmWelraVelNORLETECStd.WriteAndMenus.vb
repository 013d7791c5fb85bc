' Handles the form's menus and grid events and pushes the values typed into gridWrite to a Modbus
' device. WriteModbus opens a connection and sends three blocks. Each block is built in the shared
' RegisterVals buffer, with every grid value split into two 16-bit registers by
' ModbusFloatToRegisters. The read grids put register addresses in odd columns and values in the
' even columns to their right. The tooltip handler and the hide-columns menu both rely on that
' layout.
Partial Public Class frmWelraVelNORLETECStd
    Inherits System.Windows.Forms.Form


    Private Sub WriteModbus()
        Dim CurrentRow As Integer
        Dim Quantity As Integer 'How many registers to write (can be up to 125)
        Dim StartAddress As Integer
        Dim TempVals(1) As Int16

        ' If the connection fails, nothing is written, and there is nothing to disconnect.
        If Not (ModbusConnect()) Then
            Exit Sub
        End If

        'Write valve data now
        CurrentRow = 13 'Start at this index into gridWrite
        ' Quantity counts registers, so it covers Quantity/2 floats: 8 registers hold rows 13 to
        ' 16, written to addresses 2718 to 2725.
        Quantity = 8
        StartAddress = 2718
        For index As Integer = 0 To Quantity / 2 - 1
            TempVals = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, CurrentRow).Value))
            ' RegisterVals is reused for each block, and only its first Quantity entries are sent,
            ' so leftovers from a larger earlier block do no harm.
            RegisterVals(index * 2) = TempVals(0)
            RegisterVals(index * 2 + 1) = TempVals(1)
            CurrentRow += 1
        Next
        Call ModbusWriteMultipleRegisters(1, StartAddress, Quantity, RegisterVals)

        'Now write Stage data backward
        CurrentRow = 17 'Start at this index into gridWrite
        ' Rows 17 and 18 become four registers at addresses 2798 to 2801.
        Quantity = 4
        StartAddress = 2798
        For index As Integer = 0 To Quantity / 2 - 1
            TempVals = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, CurrentRow).Value))
            RegisterVals(index * 2) = TempVals(0)
            RegisterVals(index * 2 + 1) = TempVals(1)
            CurrentRow += 1
        Next
        Call ModbusWriteMultipleRegisters(1, StartAddress, Quantity, RegisterVals)


        'Now write Status Regs
        Quantity = 26
        StartAddress = 0
        For index As Integer = 0 To Quantity / 2 - 1
            ' Here the grid row equals the loop index, so rows 0 to 12 fill 26 registers starting
            ' at address 0.
            TempVals = ModbusFloatToRegisters(StringToNum(gridWrite.Item(2, index).Value))
            RegisterVals(index * 2) = TempVals(0)
            RegisterVals(index * 2 + 1) = TempVals(1)
        Next
        Call ModbusWriteMultipleRegisters(1, StartAddress, Quantity, RegisterVals)
        ' The disconnect comes only after all three writes, so they share one connection.
        Call ModbusDisconnect()
    End Sub


    Private Sub gridRead_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles gridReadThrows.CellFormatting, gridReadStages.CellFormatting, gridReadLS.CellFormatting
        Dim gridTmp As DataGridView

        gridTmp = sender

        ' With column 1 holding address 40 and column 2 its value, hovering over column 2 shows
        ' "Register 40". Column 0 is excluded, so the column to the left is always a real column.
        If e.ColumnIndex Mod 2 = 0 And e.ColumnIndex > 0 Then   'Even columns should show the register address on mouseOver
            gridTmp.Item(e.ColumnIndex, e.RowIndex).ToolTipText = "Register " & gridTmp.Item(e.ColumnIndex - 1, e.RowIndex).Value
        End If
    End Sub

    Private Sub mnuHideRegs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideRegs.Click
        ' The odd columns are the register-address columns, and each click flips their visibility.
        For n As Integer = 1 To gridReadLS.ColumnCount - 1 Step 2
            gridReadLS.Columns(n).Visible = Not gridReadLS.Columns(n).Visible
        Next

        For n As Integer = 1 To gridReadStages.ColumnCount - 1 Step 2
            gridReadStages.Columns(n).Visible = Not gridReadStages.Columns(n).Visible
        Next

        For n As Integer = 1 To gridReadThrows.ColumnCount - 1 Step 2
            gridReadThrows.Columns(n).Visible = Not gridReadThrows.Columns(n).Visible
        Next

        For n As Integer = 1 To gridHECERead.ColumnCount - 1 Step 2
            gridHECERead.Columns(n).Visible = Not gridHECERead.Columns(n).Visible
        Next

        ' The menu caption follows gridHECERead's column 1 after the toggle, so it names the
        ' action the next click will perform.
        If gridHECERead.Columns(1).Visible = True Then
            mnuHideRegs.Text = "Hide Register Columns"
        Else
            mnuHideRegs.Text = "Show Register Columns"
        End If
    End Sub

    Private Sub gridWrite_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridWrite.CellEndEdit
        ' Editing a cell enables the refresh button.
        cmdRefresh.Enabled = True
    End Sub


    Private Sub mnuWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebsite.Click
        Try
            ' The address is opened with the system's default handler, and any failure only shows
            ' a message.
            System.Diagnostics.Process.Start("http://www.aciservices.example/")
        Catch ex As Exception
            MsgBox("Failed to navigate to NORLETEC's website.")
        End Try
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ' Only one help window is shown, owned by this form, and it is raised if it is already
        ' open.
        If frmDataDiagnosticsHelp.Visible = False Then
            frmDataDiagnosticsHelp.Show(Me)
        Else
            frmDataDiagnosticsHelp.BringToFront()
        End If
    End Sub

    Private Sub frmDataDiagnostics_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Unless DontShowManFrm is set, closing this form returns the user to product selection.
        If DontShowManFrm = False Then
            frmSelectProduct.Show()
        End If
    End Sub

    Private Sub mnuSoftwareLic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSoftwareLic.Click
        Dim legalForm As frmLegal = New frmLegal

        ' The legal form is reused for display only: TextBox1 is hidden, the reject button is
        ' removed, and accept becomes a plain Ok.
        legalForm.TextBox1.Visible = False
        legalForm.cmdAccept.Text = "Ok"
        legalForm.cmdReject.Visible = False

        legalForm.ShowDialog(Me)
    End Sub

End Class
