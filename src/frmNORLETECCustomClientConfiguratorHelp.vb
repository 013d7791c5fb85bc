''' <summary>
''' Help for the Client Configurator, shown modally from its Help menu.
''' </summary>
Public Class frmNORLETECCustomClientConfiguratorHelp

End Class
