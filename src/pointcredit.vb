''' <summary>
''' Adds rewards points to a card for this business, the counterpart of chargepoint: credit's
''' checks and visit row, on the points column and with no card history row.
''' </summary>
Public Class pointcredit

    Public Sub New()
        InitializeComponent()
        value_column = "card_points"
        history_action = Nothing
    End Sub

End Class
