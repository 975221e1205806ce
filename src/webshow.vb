''' <summary>
''' Shows in its browser the address put in webpage before the form loads.
''' </summary>
Public Class webshow
    Public webpage As String = Nothing

    Private Sub webshow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate(webpage)
    End Sub
End Class
