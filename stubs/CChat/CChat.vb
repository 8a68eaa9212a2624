''' <summary>
''' Stand-in for the Microsoft Chat client and its installer, which can't be had here. It only
''' records what they keep in the registry: for each argument NAME=VALUE it writes VALUE to
''' Basedir under HKEY_LOCAL_MACHINE, or to NAME under HKEY_CURRENT_USER. A whole number is
''' stored as a DWORD, anything else as a string.
''' </summary>
Module CChat

    Sub Main(ByVal args() As String)

        Dim strLocation As String = "SOFTWARE\Microsoft\Microsoft Comic Chat"
        Dim strArg As String

        For Each strArg In args
            Dim intEquals As Integer = strArg.IndexOf("=")
            Dim strName As String = strArg.Substring(0, intEquals)
            Dim strValue As String = strArg.Substring(intEquals + 1)
            Dim intValue As Integer
            Dim MyKey As Microsoft.Win32.RegistryKey

            If strName = "Basedir" Then
                MyKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(strLocation)
            Else
                MyKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(strLocation)
            End If

            If Integer.TryParse(strValue, intValue) Then
                MyKey.SetValue(strName, intValue)
            Else
                MyKey.SetValue(strName, strValue)
            End If
            MyKey.Close()
        Next

    End Sub

End Module
