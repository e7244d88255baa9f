' Console entry of the plain stand-in for the signal generator (for trying and testing the GUI):
'   mono instrument.exe <port> [channels|dual] [sweep-time-scale]
' ("dual": a dual-source unit with two channels and clock in/out, its differing values in dual/defaults.txt)
' listens on 127.0.0.1:<port>, prints each line it receives, and runs until killed or Enter.
Module Program
    Function Main(args As String()) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: instrument.exe <port> [channels|dual] [sweep-time-scale]")
            Return 2
        End If
        Dim dual = args.Length > 1 AndAlso args(1) = "dual"
        Dim server As New InstrumentServer(Integer.Parse(args(0)), If(dual, 2, If(args.Length > 1, Integer.Parse(args(1)), 1)), If(dual, InstrumentServer.DualDataFolder, Nothing))
        If args.Length > 2 Then server.SweepTimeScale = Double.Parse(args(2), Globalization.CultureInfo.InvariantCulture)
        AddHandler server.LineReceived, Sub(line) Console.WriteLine(line)
        server.Start()
        Console.WriteLine("instrument stand-in listening on 127.0.0.1:" & server.Port & ", " & server.Channels & " channel(s)")
        ' Without a console (stdin closed or redirected from /dev/null) run until killed.
        If Console.In.ReadLine() Is Nothing Then Threading.Thread.Sleep(Threading.Timeout.Infinite)
        server.Stop()
        Return 0
    End Function
End Module
