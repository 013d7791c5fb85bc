' Runs the stand-in for the unit's config service (see ConfigUnitServer.vb).
Module Program

    Sub Main(args As String())
        Dim Server As New ConfigUnitServer(listenPort:=If(args.Length > 0, CInt(args(0)), 80))
        Server.Start()
        Console.WriteLine("Config unit stand-in listening on [::1]:" & Server.ListenPort & ", answering 127.0.0.1:80")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
