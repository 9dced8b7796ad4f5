Module creg
    ''' <summary>
    ''' Reads the registered user name (HKCU\SOFTWARE\250481, value "username") into utente and returns it;
    ''' "" when none is registered.
    ''' </summary>
    Public Function aggiorna_utente() As String
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\250481", False)
        utente = ""
        If Not key Is Nothing Then
            utente = key.GetValue("username", "")
            key.Close()
        End If
        Return utente
    End Function
End Module
