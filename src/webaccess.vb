Imports System.Configuration
Imports System.Net

''' <summary>
''' Uploads offer pictures to the FTP server named by FTPHOST, FTPUSER and FTPPASS.
''' </summary>
Public Module webaccess

    ''' <summary>
    ''' An empty file name, an offer without a picture, uploads nothing.
    ''' </summary>
    Public Sub ftp_upload(ByVal local_file As String, ByVal remote_file As String)
        If local_file = "" Then Exit Sub
        Using client As New WebClient()
            client.Credentials = New NetworkCredential(ConfigurationManager.AppSettings("FTPUSER"), ConfigurationManager.AppSettings("FTPPASS"))
            client.UploadFile(ConfigurationManager.AppSettings("FTPHOST") & remote_file, local_file)
        End Using
    End Sub

End Module
