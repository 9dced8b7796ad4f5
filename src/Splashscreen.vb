''' <summary>
''' Shows a loading form that fetches a value from creg.aggiorna_utente, then uses a timer to fill a
''' progress bar in steps of 5 with status messages. At 100 the timer stops. A non-empty value opens
''' M3EXP and hides the splash. An empty one enlarges the form to show GroupBox1, where Button1
''' saves TextBox1 as "username" under the current user's registry and opens M3EXP.
''' </summary>
Public Class SplashScreen
    Public valoreletto As String

    Private Sub SplashScreen_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim apt As New VarApp.Applicazione
        Me.BackgroundImage = apt.BackgroundImage
        Label3.Text = "Loading User info.."
        valoreletto = creg.aggiorna_utente()
        Label3.Text = "Building Forms.."
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' pbv.Text is converted for each comparison, so these messages appear only when the count
        ' lands exactly on 30, 50 or 70.
        If pbv.Text = 30 Then
            Label3.Text = Label3.Text & vbCrLf & "Building Forms.."
        End If
        If pbv.Text = 50 Then
            Label3.Text = Label3.Text & vbCrLf & "Loading Init.."
        End If
        If pbv.Text = 70 Then
            Label3.Text = Label3.Text & vbCrLf & "Loading Setup.."
        End If
        ' From 0, twenty ticks of 5 reach 100.
        If pbv.Text < 100 Then
            pbv.Text = pbv.Text + 5
            pbspla.Value = CInt(pbv.Text)
        Else
            Timer1.Enabled = False
            If valoreletto <> "" Then
                M3EXP.Show()
                Languages.RefreshForm(M3EXP, M3EXP.ToolTip1)
                M3EXP.dcktimer.Enabled = True
                Me.Hide()

            Else
                GroupBox1.Visible = True
                Me.Size = New System.Drawing.Size(450, 157)

            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' CreateSubKey opens the key, creating it if absent.
        Dim key As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("SOFTWARE\250481")
        key.SetValue("username", TextBox1.Text)
        key.Close()
        Me.Hide()
        M3EXP.Visible = True
        M3EXP.dcktimer.Enabled = True
    End Sub
End Class
