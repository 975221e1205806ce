' Stand-in for TwitterVB2, the client of a sign-in and posting service that this machine cannot
' reach. The authorization link is a local page showing a PIN the stand-in made; that PIN signs in
' and gets new tokens. A status posted with all four keys is appended to tweets.txt beside the
' program.
Imports System.IO

Namespace TwitterVB2

    Public Class TwitterAPI
        Private consumer_key, consumer_secret, pin_made As String
        Public ReadOnly Property OAuth_Token As String
        Public ReadOnly Property OAuth_TokenSecret As String

        Public Function GetAuthorizationLink(ByVal ConsumerKey As String, ByVal ConsumerSecret As String) As String
            consumer_key = ConsumerKey
            consumer_secret = ConsumerSecret
            pin_made = New Random().Next(1000000, 9999999).ToString()
            Dim page As String = Path.Combine(Path.GetTempPath(), "twitter-authorize-" & Guid.NewGuid().ToString("N") & ".html")
            File.WriteAllText(page, "<html><body><p>Allow this program to post your tweets.</p><p>PIN: " & pin_made & "</p></body></html>")
            Return New Uri(page).AbsoluteUri
        End Function

        Public Function ValidatePIN(ByVal PIN As String) As Boolean
            If String.IsNullOrEmpty(consumer_key) OrElse pin_made Is Nothing OrElse PIN <> pin_made Then Return False
            _OAuth_Token = Guid.NewGuid().ToString("N")
            _OAuth_TokenSecret = Guid.NewGuid().ToString("N")
            Return True
        End Function

        Public Sub AuthenticateWith(ByVal ConsumerKey As String, ByVal ConsumerSecret As String, ByVal Token As String, ByVal TokenSecret As String)
            consumer_key = ConsumerKey
            consumer_secret = ConsumerSecret
            _OAuth_Token = Token
            _OAuth_TokenSecret = TokenSecret
        End Sub

        Public Function Update(ByVal Status As String) As TwitterStatus
            If String.IsNullOrEmpty(consumer_key) OrElse String.IsNullOrEmpty(consumer_secret) OrElse String.IsNullOrEmpty(OAuth_Token) OrElse String.IsNullOrEmpty(OAuth_TokenSecret) Then
                Throw New Exception("Could not authenticate you.")
            End If
            If Status.Length > 140 Then Throw New Exception("Status is over 140 characters.")
            Dim posted As New TwitterStatus With {.ID = DateTime.UtcNow.Ticks, .Text = Status}
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tweets.txt"), posted.ID & ControlChars.Tab & Status & Environment.NewLine)
            Return posted
        End Function
    End Class

    Public Class TwitterStatus
        Public Property ID As Long
        Public Property Text As String
    End Class

End Namespace
