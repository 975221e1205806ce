Imports System.Configuration

Public Module setconfig

    ''' <summary>
    ''' Saves the setting into the program's own config file. The program reads it at its next start.
    ''' </summary>
    Public Sub UpdateAppSettings(ByVal key As String, ByVal value As String)
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        config.AppSettings.Settings(key).Value = value
        config.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
    End Sub

End Module
