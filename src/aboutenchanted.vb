Public Class aboutenchanted

    ''' <summary>
    ''' The version is the file version that Form1 shows in its title.
    ''' </summary>
    Private Sub aboutenchanted_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Version: " & Form1.myBuildInfo.FileVersion
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
