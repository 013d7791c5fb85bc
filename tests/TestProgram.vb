' Starts the program as a user does: the product selector's default instance, with its
' settings file in a fresh temporary place.
Public Module TestProgram

    Public Function UseTempSettingsFile() As String
        SettingsFilePath = Path.Combine(Path.GetTempPath(), "eRCM_Express_Diag_Settings_" & Guid.NewGuid().ToString("N") & ".txt")
        Return SettingsFilePath
    End Function

    Public Function StartProgram(Optional settingsFile() As String = Nothing) As frmSelectProduct
        UseTempSettingsFile()
        If settingsFile IsNot Nothing Then File.WriteAllLines(SettingsFilePath, settingsFile)
        Dim Selector As frmSelectProduct = Global.eRCM_Express_Diagnostic.My.MyProject.Forms.frmSelectProduct
        Selector.Show()
        Return Selector
    End Function

    Public Function OpenWindow(windowType As Type) As Form
        If Application.OpenForms.OfType(Of frmSelectProduct).Count = 0 Then StartProgram()
        Dim Window As Form = Activator.CreateInstance(windowType)
        Window.Show()
        Return Window
    End Function

    ' Lets the form's timers and other threads' work run until done() holds.
    Public Sub WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 15)
        Dim Limit = DateTime.Now.AddSeconds(seconds)
        While Not done()
            If DateTime.Now > Limit Then Throw New TimeoutException("condition not reached")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Module
