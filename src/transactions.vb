Public Class transactions

    Private Shared CARDS As String = Configuration.ConfigurationManager.AppSettings("CARDS")

    Public Shared Function parse_card(ByVal acc As String) As String

        Dim temp As String = ""
        Dim c As Int32 = 0
        Dim card As Char

        Try
            For c = 0 To acc.Length - 1
                card = Mid(acc, c + 1, 1)
                ' Keeps only digits, at most CARDS of them: ";1234=56?" with CARDS 6 gives
                ' "123456".
                If Char.IsDigit(card) AndAlso (temp.Length < CARDS) Then
                    temp &= card
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Error parsing the card track.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return temp
    End Function

    Public Shared Function make_trx_no() As Double
        ' The date and time, year first with fixed widths, in any culture: calls within one second
        ' return the same number.
        Return Val(Date.Now.ToString("yyyyMMddHHmmss"))

    End Function

End Class
