' Stores and reads a string value named GOU under a subkey of HKEY_CURRENT_USER\SOFTWARE.
' CheckForOrMakeRegKey makes sure the subkey exists, and CreateKeyAndSetValue writes the value
' only into an existing subkey, so it has to run after that check. check_registered reads the
' value back. All three swallow registry exceptions.
Imports Microsoft.Win32

Public Class trial

    Public Shared Function check_registered() As String
        Dim intValue As String = Nothing
        Dim key As RegistryKey
        Dim temp As Boolean = False
        Try
            key = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Norbetor")
            If key IsNot Nothing Then
                Dim value As String = CStr(key.GetValue("GOU"))
                intValue = value
            Else
                intValue = Nothing
            End If
            key.Close()
            Return intValue
        Catch
        End Try

        ' Reached only after an exception, and returns the string "False" instead of the stored
        ' value.
        Return CStr(temp)
    End Function

    Public Shared Sub CheckForOrMakeRegKey()
        Dim key As RegistryKey

        Try
            ' Open is used instead of Create, which always returns a key.
            key = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Norbetor", True)

            If key Is Nothing Then
                key = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Norbetor")
            End If

            key.Close()
        Catch
        End Try
    End Sub

    Public Shared Sub CreateKeyAndSetValue(ByVal intVal As String)
        Dim key As RegistryKey
        Try
            key = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Norbetor", True)
            If key IsNot Nothing Then
                key.SetValue("GOU", intVal)
                key.Close()
            End If
        Catch
        End Try
    End Sub

End Class
