' Stand-in for TwitterVB2, the client of a sign-in and posting service that this machine cannot
' reach. Any PIN of digits signs in and gets new tokens; a status posted with all four keys is
' appended to tweets.txt beside the program.
Imports System.IO

Namespace TwitterVB2

    Public Class TwitterAPI
        Private consumer_key, consumer_secret As String
        Public ReadOnly Property OAuth_Token As String
        Public ReadOnly Property OAuth_TokenSecret As String

        Public Function GetAuthorizationLink(ByVal ConsumerKey As String, ByVal ConsumerSecret As String) As String
            consumer_key = ConsumerKey
            consumer_secret = ConsumerSecret
            Return "http://localhost/oauth/authorize?oauth_token=" & Guid.NewGuid().ToString("N")
        End Function

        Public Function ValidatePIN(ByVal PIN As String) As Boolean
            If String.IsNullOrEmpty(consumer_key) OrElse String.IsNullOrEmpty(PIN) OrElse Not IsNumeric(PIN) Then Return False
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
