Imports System.Configuration

''' <summary>
''' Adds credit to a card for this business, the counterpart of charge. pointcredit adds points
''' through the same form.
''' </summary>
Public Class credit
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    Dim CARDS As String = ConfigurationManager.AppSettings("CARDS")
    Public credit_user As String = Nothing
    ''' <summary>
    ''' The uwad_value column the amount goes into, and the card history action written for it
    ''' (none when Nothing).
    ''' </summary>
    Protected value_column As String = "card_value"
    Protected history_action As String = "CREDIT"

    Private Sub credit_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub credit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        swipe_box(cardno, TextBox1, PictureBox1, PictureBox3)
        TextBox1.MaxLength = CARDS
    End Sub

    Private Sub reset_c_form()
        TextBox1.ResetText()
        TextBox2.ResetText()
        TextBox3.ResetText()
        TextBox4.ResetText()
        cardno.SelectAll()
        cardno.Focus()
    End Sub

    ''' <summary>
    ''' True when the card number has its digits, is in the data base and is Active; otherwise the user is told why.
    ''' </summary>
    Friend Shared Function active_card(ByVal card As String, ByVal digits As String) As Boolean
        If card.Length < digits Then
            MessageBox.Show("Please make sure that a " & digits & " digits card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Not logininfo("select * from uwad_cards where card_no=@p0", card) Then
            MessageBox.Show("This card does not exist in our data base.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf logininfo("select * from uwad_cards where card_no=@p0 and card_status<>'Active'", card) Then
            MessageBox.Show("This card has not been activated.", "Inactive Card", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Return True
        End If
        Return False
    End Function

    Private Function check_card() As Boolean
        If active_card(TextBox1.Text, CARDS) Then Return True
        reset_c_form()
        Return False
    End Function

    ''' <summary>
    ''' The card's value and points for this business. A card with no row for it shows none.
    ''' </summary>
    Private Sub show_value()
        Dim dt As DataTable = retriveDataToDataGrid("select card_value,card_points from uwad_value where card_no=@p0 and card_business=@p1", TextBox1.Text, BUSINESS)
        If dt IsNot Nothing Then
            TextBox2.Text = dt.Rows(0)(0).ToString
            TextBox3.Text = dt.Rows(0)(1).ToString
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Length >= CARDS AndAlso check_card() Then show_value()
    End Sub

    ''' <summary>
    ''' A card with no value row for this business gets one. As with a charge, the visit is
    ''' written and earns one point.
    ''' </summary>
    Private Sub add_credit()
        If Not check_card() Then Exit Sub
        If Val(TextBox4.Text) <= 0 Then
            MessageBox.Show("You must enter a numeric value greater than 0!", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox4.SelectAll()
            TextBox4.Focus()
            Exit Sub
        End If
        Dim amount As Decimal = CDec(Val(TextBox4.Text))
        Try
            ActionRecord("insert ignore into uwad_value(card_no,card_value,card_points,card_business,card_special) values(@p0,0,0,@p1,0)", TextBox1.Text, BUSINESS)
            If ActionRecord("update uwad_value set " & value_column & "=" & value_column & "+@p0, card_points=card_points+1 where card_no=@p1 and card_business=@p2", amount, TextBox1.Text, BUSINESS) > 0 Then
                If history_action IsNot Nothing Then
                    ActionRecord("insert into uwad_card_history(card_no,card_action,card_user,card_business,card_date,card_amount) values(@p0,@p1,@p2,@p3,@p4,@p5)", TextBox1.Text, history_action, credit_user, BUSINESS, DateTime.Now, amount)
                End If
                ActionRecord("insert into uwad_visit(visit_date,visit_customer,visit_card,visit_business) values(@p0,@p1,@p2,@p3)", DateTime.Now, customer_id(TextBox1.Text), TextBox1.Text, BUSINESS)
                TextBox4.ResetText()
                show_value()
                MessageBox.Show(amount & " was added to card number " & TextBox1.Text & ".", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 913", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        add_credit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_c_form()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
End Class
