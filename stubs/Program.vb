' Starts the instrument's stand-in: DynaviewStandIn.exe [port], port 502 when none is given.
Module Program
    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 502)
        Dim standIn As New Instrument
        standIn.Start(port)
        Console.WriteLine("Dynaview stand-in listening on 127.0.0.1:" & standIn.Port)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
