' Runs the Modbus TCP register store on 127.0.0.1 until the process is ended.

Imports System.Threading

Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, Integer.Parse(args(0)), 502)
        Dim server As New ModbusDeviceServer(port)
        server.Start()
        Console.WriteLine("Modbus device stand-in listening on 127.0.0.1:" & server.Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
