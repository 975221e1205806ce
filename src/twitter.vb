Imports System.Configuration

''' <summary>
''' Posts a message to Twitter with the keys of the program and the tokens that "Connect to
''' Twitter" saved.
''' </summary>
Public Class twitter

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A message of only spaces counts as empty and is refused before any API call.
        If TextBox1.Text.Trim.Length = 0 Then
            MessageBox.Show("Please type the message to tweet.", "Tweet", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox1.Focus()
            Exit Sub
        End If
        Try
            Dim tw As New TwitterVB2.TwitterAPI
            ' These are the consumer key and secret plus the token pair saved earlier.
            tw.AuthenticateWith(ConfigurationManager.AppSettings("TWITKEY"), ConfigurationManager.AppSettings("TWITSECRET"), ConfigurationManager.AppSettings("TWITOATHTOKEN"), ConfigurationManager.AppSettings("TWITOATHSECRET"))
            Dim posted As TwitterVB2.TwitterStatus = tw.Update(TextBox1.Text)
            MessageBox.Show("Your message was tweeted:" & vbCrLf & posted.Text, "Tweet", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The box is cleared only after a successful post; on any exception the text stays for
            ' another try.
            TextBox1.ResetText()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
