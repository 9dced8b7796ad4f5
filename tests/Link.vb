''' <summary>
''' The serial link in tests: the ECU stand-in on COM 7, or a raw peer on COM 8 that sends chosen bytes, both on
''' the test TCP base. The registry's serial ports are set aside and given back.
''' </summary>
Friend Module Link
    Public Const TcpBase As Integer = 48000
    Public Const EcuPort As Integer = 7
    Public Const RawPort As Integer = 8
    Private savedPorts As New Dictionary(Of String, Object)

    Public Function StartEcu(Optional ByVal eepromFile As String = Nothing) As EcuStandIn.Ecu
        Environment.SetEnvironmentVariable("M3EXP_COMM_TCP_BASE", CStr(TcpBase))
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            savedPorts.Clear()
            Dim name As String
            For Each name In key.GetValueNames()
                savedPorts(name) = key.GetValue(name)
                key.DeleteValue(name)
            Next
        End Using
        EcuStandIn.Ecu.RegisterPort(EcuPort)
        Return New EcuStandIn.Ecu(TcpBase + EcuPort, eepromFile)
    End Function

    Public Sub StopEcu(ByVal ecu As EcuStandIn.Ecu)
        If dtREP.co.PortOpen Then Forms.M3EXP.connect.Checked = False
        ecu.Stop()
        EcuStandIn.Ecu.UnregisterPort(EcuPort)
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            Dim saved As KeyValuePair(Of String, Object)
            For Each saved In savedPorts
                key.SetValue(saved.Key, saved.Value)
            Next
        End Using
    End Sub

    Public ReadOnly Property dtREP() As M3EXP3.dtREP
        Get
            Return Forms.dtREP
        End Get
    End Property

    ''' <summary>Opens the main window, lists the ports and connects to the ECU stand-in's port.</summary>
    Public Sub ConnectToEcu()
        Forms.M3EXP.Show()
        Forms.M3EXP.dcktimer.Enabled = True
        Assert.IsTrue(PumpUntil(Function() Forms.M3EXP.PortID.Items.Count > 1), "port list")
        Forms.M3EXP.PortID.SelectedIndex = Forms.M3EXP.PortID.FindString("COM" & EcuPort)
        Forms.M3EXP.connect.Checked = True
    End Sub
End Module

''' <summary>A peer on the other end of COM 8 that sends the bytes a test chooses.</summary>
Friend Class RawPeer
    Implements IDisposable
    Private ReadOnly listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, TcpBase + RawPort)
    Private client As Net.Sockets.TcpClient

    Public Sub New()
        Environment.SetEnvironmentVariable("M3EXP_COMM_TCP_BASE", CStr(TcpBase))
        listener.Start()
        dtREP.co.CommPort = RawPort
        dtREP.co.PortOpen = True
        client = listener.AcceptTcpClient()
        Pump(0.3)
    End Sub

    ''' <summary>Sends the bytes and runs the message loop until the program has taken them all.</summary>
    Public Sub Send(ByVal ParamArray bytes As Integer())
        client.GetStream().Write(bytes.Select(Function(b) CByte(b)).ToArray(), 0, bytes.Length)
        Pump(0.1)
        Assert.IsTrue(PumpUntil(Function() dtREP.co.InBufferCount = 0), "bytes taken")
    End Sub

    Public Sub Frame(ByVal address As Integer, ByVal data As Integer)
        Send(&HA9, address, 53, data, 170)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dtREP.co.PortOpen = False
        client.Close()
        listener.Stop()
    End Sub
End Class

''' <summary>A fixture whose tests each get a fresh ECU stand-in and a fresh main window.</summary>
<RequiresSTA()> Public MustInherit Class EcuFixture
    Protected ecu As EcuStandIn.Ecu

    <SetUp()> Public Sub StartTheEcu()
        ecu = StartEcu()
        Forms.M3EXP = Nothing
    End Sub

    <TearDown()> Public Sub StopTheEcu()
        StopEcu(ecu)
        Forms.M3EXP.Dispose()
    End Sub

    ''' <summary>Connects; the connection's first read then runs through Timer2.</summary>
    Protected Sub ConnectAndRead()
        ConnectToEcu()
        Assert.IsTrue(PumpUntil(Function() Not Forms.M3EXP.Timer2.Enabled And Not Forms.M3EXP.Timer3.Enabled And Forms.M3EXP.HWV.Text <> "-"), "read")
    End Sub

    ''' <summary>Puts the text's characters into the ECU's EEPROM from the address on.</summary>
    Protected Sub Store(ByVal address As Integer, ByVal text As String)
        For i = 0 To text.Length - 1
            ecu.Eeprom(address + i) = CByte(AscW(text(i)))
        Next
    End Sub
End Class
