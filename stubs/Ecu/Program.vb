' Starts the ECU stand-in: EcuStandIn [--com N] [--eeprom FILE]. It listens for COM N (default 3) on TCP port
' (the MSComm stand-in's base: M3EXP_COMM_TCP_BASE or 47000) + N, registers COM N in the registry and runs
' until it is stopped.
Module Program
    Sub Main(ByVal args As String())
        Dim comPort As Integer = 3
        Dim eepromFile As String = Nothing
        For i = 0 To args.Length - 2
            If args(i) = "--com" Then comPort = CInt(args(i + 1))
            If args(i) = "--eeprom" Then eepromFile = args(i + 1)
        Next
        Dim tcpBase As Integer = AxMSCommLib.AxMSComm.TcpBase
        Dim unit As New Ecu(tcpBase + comPort, eepromFile)
        Ecu.RegisterPort(comPort)
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Ecu.UnregisterPort(comPort)
        Console.WriteLine("ECU stand-in on COM" & comPort & " (TCP 127.0.0.1:" & (tcpBase + comPort) & ")")
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
