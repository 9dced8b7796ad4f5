' Stand-in for the engine control unit (a device): it plays the ECU's side of the serial protocol over TCP on
' 127.0.0.1 (see the MSComm stand-in). Each frame is the sync byte &HA9, then address, 53, data, 170. It sends its
' live readings in a loop, each loop ending with frame 132, after which it waits briefly for one byte from the
' program and echoes it under 197. The bytes 12, address, 15, data store data in its 256-byte EEPROM (a fresh one
' holds 255); byte 52 makes it send its settings and identity; 45 switches it to gas and 16 back to petrol.
Public Class Ecu
    Public Const SyncByte As Byte = &HA9
    Public Const HardwareVersion As String = "B2"
    Public Const FirmwareVersion As String = "17"

    Public ReadOnly Eeprom(255) As Byte
    Public ReadOnly Property OnGas() As Boolean
        Get
            Return gasMode
        End Get
    End Property

    Private ReadOnly listener As TcpListener
    Private ReadOnly eepromFile As String
    Private ReadOnly started As DateTime = DateTime.Now
    Private gasMode As Boolean
    Private writeStep As Integer
    Private writeAddress As Integer
    Private running As Boolean = True

    ''' <summary>Listens on the TCP port; the EEPROM comes from the file when it exists, and is kept there.</summary>
    Public Sub New(ByVal tcpPort As Integer, Optional ByVal eepromFile As String = Nothing)
        For i = 0 To 255
            Eeprom(i) = 255
        Next
        Me.eepromFile = eepromFile
        If IO.File.Exists(eepromFile) Then
            Dim saved As Byte() = IO.File.ReadAllBytes(eepromFile)
            Array.Copy(saved, Eeprom, Math.Min(saved.Length, 256))
        End If
        listener = New TcpListener(IPAddress.Loopback, tcpPort)
        listener.Start()
        Dim t As New Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub [Stop]()
        running = False
        listener.Stop()
    End Sub

    ''' <summary>Adds COM n to the serial ports of the registry, as plugging the interface in does.</summary>
    Public Shared Sub RegisterPort(ByVal comPort As Integer)
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("HARDWARE\DEVICEMAP\SERIALCOMM")
            key.SetValue("\Device\VCP" & comPort, "COM" & comPort)
        End Using
    End Sub

    Public Shared Sub UnregisterPort(ByVal comPort As Integer)
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", True)
            If Not key Is Nothing Then key.DeleteValue("\Device\VCP" & comPort, False)
        End Using
    End Sub

    Private Sub Serve()
        While running
            Try
                Using client As TcpClient = listener.AcceptTcpClient()
                    client.NoDelay = True
                    Talk(client)
                End Using
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
            End Try
        End While
    End Sub

    Private Sub Talk(ByVal client As TcpClient)
        Dim line As NetworkStream = client.GetStream()
        While running
            Dim reading As KeyValuePair(Of Integer, Integer)
            For Each reading In LiveReadings()
                Send(line, reading.Key, reading.Value)
                Thread.Sleep(3)
            Next
            Send(line, 132, 0)
            If Not client.Client.Poll(100000, SelectMode.SelectRead) Then Continue While
            Dim answer(0) As Byte
            If line.Read(answer, 0, 1) = 0 Then Return
            Send(line, 197, answer(0))
            Receive(line, answer(0))
        End While
    End Sub

    Private Shared Sub Send(ByVal line As NetworkStream, ByVal address As Integer, ByVal data As Integer)
        line.Write(New Byte() {SyncByte, CByte(address), 53, CByte(data), 170}, 0, 5)
    End Sub

    ''' <summary>A space is the program's keep-alive: where an address or the 15 marker is due, it is passed over.</summary>
    Private Sub Receive(ByVal line As NetworkStream, ByVal b As Byte)
        If b = 32 AndAlso (writeStep = 1 OrElse writeStep = 2) Then Return
        Select Case writeStep
            Case 1
                writeAddress = b
                writeStep = 2
                Return
            Case 2
                If b = 15 Then
                    writeStep = 3
                Else
                    writeStep = 0
                End If
                Return
            Case 3
                Store(writeAddress, b)
                writeStep = 0
                Return
        End Select
        Select Case b
            Case 12
                writeStep = 1
            Case 52
                Dim setting As KeyValuePair(Of Integer, Integer)
                For Each setting In Settings()
                    Send(line, setting.Key, setting.Value)
                Next
            Case 45
                gasMode = True
            Case 16
                gasMode = False
        End Select
    End Sub

    Private Sub Store(ByVal address As Integer, ByVal data As Byte)
        SyncLock Eeprom
            Eeprom(address) = data
            If Not eepromFile Is Nothing Then IO.File.WriteAllBytes(eepromFile, Eeprom)
        End SyncLock
    End Sub

    ''' <summary>The settings and identity in ascending address order.</summary>
    Public Function Settings() As List(Of KeyValuePair(Of Integer, Integer))
        Dim frames As New List(Of KeyValuePair(Of Integer, Integer))
        Dim add As Action(Of Integer, Integer) = Sub(address As Integer, data As Integer) frames.Add(New KeyValuePair(Of Integer, Integer)(address, data))
        add(21, Eeprom(1))
        add(22, Eeprom(2))
        add(27, Eeprom(16))
        add(31, AscW(FirmwareVersion(0)))
        add(32, AscW(FirmwareVersion(1)))
        add(34, Eeprom(17))
        add(35, Eeprom(18))
        add(37, Eeprom(19))
        add(41, AscW(HardwareVersion(0)))
        add(42, AscW(HardwareVersion(1)))
        For i = 0 To 7
            add(101 + 2 * i, Eeprom(248 + i))
        Next
        For i = 0 To 2
            add(117 + i, Eeprom(241 + i))
        Next
        For i = 0 To 15
            add(140 + i, Eeprom(224 + i))
        Next
        Return frames
    End Function

    ''' <summary>The live readings, moving with time: the engine warms up, revs and pressures swing.</summary>
    Public Function LiveReadings() As List(Of KeyValuePair(Of Integer, Integer))
        Dim t As Double = (DateTime.Now - started).TotalSeconds
        Dim swing As Double = Math.Sin(t / 2)
        Dim rpm As Double = 2000 + 1000 * swing
        Dim petrolTime As Integer = CInt(40 + 15 * swing)
        Dim frames As New List(Of KeyValuePair(Of Integer, Integer))
        Dim add As Action(Of Integer, Integer) = Sub(address As Integer, data As Integer) frames.Add(New KeyValuePair(Of Integer, Integer)(address, data))
        add(157, CInt(rpm / 120))
        add(190, CInt(45 + 12 * swing))
        add(178, CInt(130 + 8 * Math.Sin(t)))
        add(165, CInt(Math.Min(190, 60 + 4 * t)))
        add(168, CInt(Math.Min(120, 50 + 2 * t)))
        add(175, CInt(25 + 20 * Math.Sin(3 * t)))
        add(173, CInt(25 + 20 * Math.Cos(3 * t)))
        add(139, petrolTime)
        add(164, CInt(128 + 10 * Math.Sin(t / 3)))
        If gasMode Then
            add(137, 2)
            add(161, 128)
        Else
            add(137, 4)
            add(161, 2)
        End If
        add(123, 1 << (CInt(t * 10) Mod 4))
        Return frames
    End Function
End Class
