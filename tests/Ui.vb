''' <summary>
''' Helpers for driving the program's forms: its default instances, a message pump, the registered user.
''' </summary>
Friend Module Ui
    Public ReadOnly Property Forms() As M3EXP3.My.MyProject.MyForms
        Get
            Return M3EXP3.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property ProgramDir() As String
        Get
            Return M3EXP3.My.MyProject.Application.Info.DirectoryPath
        End Get
    End Property

    ''' <summary>Runs the message loop until the condition holds; False on time-out.</summary>
    Public Function PumpUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return True
    End Function

    Public Sub Pump(ByVal seconds As Double)
        PumpUntil(Function() False, seconds)
    End Sub

    Public Sub SetRegisteredUser(ByVal name As String)
        If name Is Nothing Then
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\250481", False)
        Else
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\250481").SetValue("username", name)
        End If
    End Sub

    Public Function RegisteredUser() As String
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\250481")
        If key Is Nothing Then Return Nothing
        Return CStr(key.GetValue("username"))
    End Function
End Module

''' <summary>Answers the program's dialogs as they open, message boxes and the print dialog: OK where the dialog has
''' one, else it is closed. Counts them.</summary>
Friend Class DialogAnswerer
    Implements IDisposable
    Public Answered As Integer
    Private WithEvents watch As New Timer()

    Public Sub New()
        watch.Interval = 50
        watch.Start()
    End Sub

    Private Sub watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watch.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal Then
                Answered += 1
                If f.AcceptButton Is Nothing Then
                    f.Close()
                Else
                    f.AcceptButton.PerformClick()
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        watch.Dispose()
    End Sub
End Class
