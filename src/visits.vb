Imports System.Configuration

Public Class visits
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    Dim CARDS As String = ConfigurationManager.AppSettings("CARDS")
    ''' <summary>
    ''' Public so the form that opens it can set it; the tests expect the logged-in user name here.
    ''' </summary>
    Public visit_user As String = Nothing

    Private Sub visits_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub visits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        swipe_box(cardno, TextBox1, PictureBox1, PictureBox3)
        TextBox1.MaxLength = CARDS
    End Sub

    Private Sub reset_v_form()
        TextBox1.ResetText()
        TextBox2.ResetText()
        TextBox3.ResetText()
        cardno.SelectAll()
        cardno.Focus()
    End Sub

    ''' <summary>
    ''' The card's existence and active status are decided by active_card. On failure the form is
    ''' reset, so a bad number is cleared and cardno is focused for the next swipe.
    ''' </summary>
    Private Function check_card() As Boolean
        If credit.active_card(TextBox1.Text, CARDS) Then Return True
        reset_v_form()
        Return False
    End Function

    ''' <summary>
    ''' The customer's name and the card's points for this business.
    ''' </summary>
    Private Sub show_customer()
        Dim dt As DataTable = retriveDataToDataGrid("select customer_name from uwad_customer where customer_card=@p0 and customer_biz=@p1", TextBox1.Text, BUSINESS)
        If dt IsNot Nothing Then TextBox2.Text = dt.Rows(0)(0).ToString
        dt = retriveDataToDataGrid("select card_points from uwad_value where card_no=@p0 and card_business=@p1", TextBox1.Text, BUSINESS)
        If dt IsNot Nothing Then TextBox3.Text = dt.Rows(0)(0).ToString
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' With AndAlso the card is only checked once the number is full length. A failed check
        ' resets the form, which empties TextBox1 and fires TextChanged again with length 0, below
        ' CARDS, so it stops there.
        If TextBox1.Text.Length >= CARDS AndAlso check_card() Then show_customer()
    End Sub

    ''' <summary>
    ''' The visit is written and earns one point, as after a charge.
    ''' </summary>
    Private Sub submit_visit()
        ' The card is checked again at submit because the number may have been edited since the
        ' customer was shown.
        If Not check_card() Then Exit Sub
        Try
            ' The visit gets the current time and the customer id found for this card number. The
            ' point is added only when the insert reports a written row.
            If ActionRecord("insert into uwad_visit(visit_date,visit_customer,visit_card,visit_business) values(@p0,@p1,@p2,@p3)", DateTime.Now, customer_id(TextBox1.Text), TextBox1.Text, BUSINESS) > 0 Then
                ' The increment happens in SQL, so a card with 4 points goes to 5. If the card has
                ' no value row for this business, the update changes nothing.
                ActionRecord("update uwad_value set card_points=card_points+1 where card_no=@p0 and card_business=@p1", TextBox1.Text, BUSINESS)
                ' Reloads the screen so TextBox3 shows the new total.
                show_customer()
                MessageBox.Show("The visit was recorded.", "Customer Visit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 913", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        submit_visit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_v_form()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
