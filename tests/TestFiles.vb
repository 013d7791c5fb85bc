' Points the program's settings file at a fresh temporary file.
Public Module TestFiles

    Public Function UseTempSettingsFile() As String
        SettingsFilePath = Path.Combine(Path.GetTempPath(), "eRCM_Express_Diag_Settings_" & Guid.NewGuid().ToString("N") & ".txt")
        Return SettingsFilePath
    End Function
End Module
