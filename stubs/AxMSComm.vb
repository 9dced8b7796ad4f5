' Stand-in for AxMSCommLib.AxMSComm, the MSComm serial control, which is not to be had here. Mono cannot open
' a serial line on this machine, so CommPort n is carried over TCP to 127.0.0.1, port (base + n): the base is
' the environment setting M3EXP_COMM_TCP_BASE (default 47000). Bytes map to characters by code page 1252, as
' the control hands them over. Its designer state (OcxState) is not to be had: the defaults below stand for it
' (RThreshold 1, InputLen 1). OnComm (CommEvent 2) is raised on the UI thread while RThreshold bytes wait.

Namespace AxMSCommLib
    Public Class AxMSComm
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Const DefaultTcpBase As Integer = 47000
        Private Shared ReadOnly Ansi As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)

        Private ReadOnly received As New List(Of Byte)
        Private WithEvents poll As New System.Windows.Forms.Timer
        Private client As TcpClient
        Private port As Short = 1

        Public Event OnComm As EventHandler

        ''' <summary>
        ''' Only stored here. Nothing in this stub reads it, whereas AxHost restores the control's
        ''' properties from this state.
        ''' </summary>
        Public Property OcxState() As AxHost.State
        ''' <summary>
        ''' The MSComm control itself defaults both RThreshold and InputLen to 0, which means no
        ''' OnComm on receive and Input takes the whole buffer. Here both start at 1.
        ''' </summary>
        Public Property RThreshold() As Short = 1
        Public Property InputLen() As Short = 1
        Public Property CommEvent() As Short

        Public Sub New()
            Visible = False
            poll.Interval = 10
        End Sub

        Public Shared ReadOnly Property TcpBase() As Integer
            Get
                Dim setting As String = Environment.GetEnvironmentVariable("M3EXP_COMM_TCP_BASE")
                If String.IsNullOrEmpty(setting) Then Return DefaultTcpBase
                Return CInt(setting)
            End Get
        End Property

        Public Property CommPort() As Short
            Get
                Return port
            End Get
            Set(ByVal v As Short)
                If PortOpen Then Throw New InvalidOperationException("Port already open")
                port = v
            End Set
        End Property

        Public Property PortOpen() As Boolean
            Get
                Return Not client Is Nothing
            End Get
            Set(ByVal v As Boolean)
                If v = PortOpen Then Return
                If v Then
                    Dim c As New TcpClient()
                    Try
                        c.Connect("127.0.0.1", TcpBase + port)
                    Catch ex As SocketException
                        Throw New InvalidOperationException("Invalid port number COM" & port, ex)
                    End Try
                    SyncLock received
                        received.Clear()
                    End SyncLock
                    client = c
                    Dim reader As New Thread(AddressOf Receive)
                    reader.IsBackground = True
                    reader.Start(c)
                    poll.Start()
                Else
                    poll.Stop()
                    client.Close()
                    client = Nothing
                End If
            End Set
        End Property

        Public Property InBufferCount() As Short
            Get
                SyncLock received
                    Return CShort(Math.Min(received.Count, Short.MaxValue))
                End SyncLock
            End Get
            Set(ByVal v As Short)
                SyncLock received
                    received.Clear()
                End SyncLock
            End Set
        End Property

        ''' <summary>Takes InputLen bytes from the buffer (all of them when InputLen is 0), or fewer if fewer wait.</summary>
        Public ReadOnly Property Input() As Object
            Get
                SyncLock received
                    Dim n As Integer = received.Count
                    If InputLen > 0 Then n = Math.Min(n, InputLen)
                    Dim taken As Byte() = received.GetRange(0, n).ToArray()
                    received.RemoveRange(0, n)
                    Return Ansi.GetString(taken)
                End SyncLock
            End Get
        End Property

        ''' <summary>
        ''' This stub sends only text, because CStr fails on a byte array, while MSComm also sends
        ''' byte arrays.
        ''' </summary>
        Public WriteOnly Property Output() As Object
            Set(ByVal v As Object)
                If client Is Nothing Then Throw New InvalidOperationException("Port is closed")
                Dim bytes As Byte() = Ansi.GetBytes(CStr(v))
                client.GetStream().Write(bytes, 0, bytes.Length)
            End Set
        End Property

        Private Sub Receive(ByVal state As Object)
            Dim c As TcpClient = DirectCast(state, TcpClient)
            Dim chunk(255) As Byte
            Try
                Do
                    Dim n As Integer = c.GetStream().Read(chunk, 0, chunk.Length)
                    If n <= 0 Then Exit Do
                    SyncLock received
                        For i = 0 To n - 1
                            received.Add(chunk(i))
                        Next
                    End SyncLock
                Loop
            Catch ex As Exception When TypeOf ex Is System.IO.IOException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
            End Try
        End Sub

        Private Sub poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles poll.Tick
            Do While PortOpen AndAlso RThreshold > 0 AndAlso InBufferCount >= RThreshold
                Dim before As Integer = InBufferCount
                CommEvent = 2
                RaiseEvent OnComm(Me, EventArgs.Empty)
                If InBufferCount >= before Then Exit Do
            Loop
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
