''' <summary>
''' Searches the registry's USB device list for a key whose name begins with a fixed vendor and
''' product ID, then returns the PortName stored under that key's "0001" instance. If no device key
''' matches, it shows an error box and returns Nothing; any runtime error also yields Nothing.
''' </summary>
Module USBCommSearch
    Public Function SearchForUSBPort() As String
        Dim index As Integer
        Dim myKey As Microsoft.Win32.RegistryKey
        Dim found As Boolean = False
        Dim skarray() As String
        Dim secondkey As Microsoft.Win32.RegistryKey
        Dim keyChar As String
        Dim temp As String = Nothing
        Dim errmsg As String = "USB Entry has not been found. Either USB Driver did not install" & Chr(13) & _
                               " or the SLX300-30x system has not been connected to the computer. " & Chr(13) & _
                               "Please verify and try again."
        ' A missing registry key or value jumps to reterror rather than raising an exception.
        On Error GoTo reterror

        secondkey = Nothing
        found = False
        myKey = Microsoft.Win32.Registry.LocalMachine
        myKey = myKey.OpenSubKey("SYSTEM\CurrentControlSet\Enum\USB")
        skarray = myKey.GetSubKeyNames()
        For index = 0 To myKey.SubKeyCount - 1
            ' Shorter names are skipped so that Mid always yields a full 17-character prefix.
            If Len(skarray(index)) >= 17 Then
                keyChar = Mid(skarray(index), 1, 17)
                ' String comparison is case-sensitive, so only these two casings match.
                If keyChar = "Vid_10c4&Pid_ea60" Or _
                   keyChar = "VID_10C4&PID_EA60" Then
                    secondkey = myKey.OpenSubKey(skarray(index))
                    found = True
                    Exit For
                End If
            End If
        Next
        If found = False Then
            MsgBox(errmsg, MsgBoxStyle.Critical)
            Return temp
        End If
        found = False
        skarray = secondkey.GetSubKeyNames()
        For index = 0 To myKey.SubKeyCount - 1
            If Len(skarray(index)) >= 4 Then
                keyChar = Mid(skarray(index), 1, 4)
                ' If no subkey name starts with "0001", the loop ends and falls through to return
                ' Nothing.
                If keyChar = "0001" Then
                    secondkey = secondkey.OpenSubKey(skarray(index))
                    found = True
                    Dim instance As Object = secondkey.OpenSubKey("Device Parameters").GetValue("PortName")
                    Return instance.ToString()
                End If
            End If
        Next

' Reached after an error, or after the search finds no match.
reterror:
        Return temp

    End Function
End Module
