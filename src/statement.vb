Imports System.Configuration

Public Class statement
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    ''' <summary>
    ''' CARDS holds the card-number length as text; VB converts it to a number wherever it is set as
    ''' MaxLength or compared with a length.
    ''' </summary>
    Dim CARDS As String = ConfigurationManager.AppSettings("CARDS")

    Private Sub statement_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub statement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        swipe_box(cardno, TextBox1, PictureBox1, PictureBox3)
        ' Typing stops at the card length, and the TextChanged check then loads the statement as
        ' soon as the number is complete.
        TextBox1.MaxLength = CARDS
    End Sub

    ''' <summary>
    ''' Clears the boxes and the grid, then selects and focuses cardno so the next swipe replaces
    ''' what is there.
    ''' </summary>
    Private Sub reset_s_form()
        TextBox1.ResetText()
        TextBox2.ResetText()
        TextBox3.ResetText()
        TextBox4.ResetText()
        DataGridView1.DataSource = Nothing
        cardno.SelectAll()
        cardno.Focus()
    End Sub

    ''' <summary>
    ''' The customer, the card's value and points for this business, and its history here.
    ''' </summary>
    Private Sub show_statement()
        ' The lookup does not filter on card status, so an inactive card still shows its
        ' statement; only an unknown number is refused here.
        If Not logininfo("select * from uwad_cards where card_no=@p0", TextBox1.Text) Then
            MessageBox.Show("This card does not exist in our data base.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            reset_s_form()
            Exit Sub
        End If
        Dim dt As DataTable = retriveDataToDataGrid("select customer_name from uwad_customer where customer_card=@p0 and customer_biz=@p1", TextBox1.Text, BUSINESS)
        If dt IsNot Nothing Then TextBox2.Text = dt.Rows(0)(0).ToString
        ' Value and points come back in the order of the select, columns 0 and 1.
        dt = retriveDataToDataGrid("select card_value,card_points from uwad_value where card_no=@p0 and card_business=@p1", TextBox1.Text, BUSINESS)
        If dt IsNot Nothing Then
            TextBox3.Text = dt.Rows(0)(0).ToString
            TextBox4.Text = dt.Rows(0)(1).ToString
        End If
        ' The aliases Date, Action, Amount and User become the grid's column headers, and rows run
        ' from oldest to newest.
        DataGridView1.DataSource = retriveDataToDataGrid("select card_date as Date, card_action as Action, card_amount as Amount, card_user as User from uwad_card_history where card_no=@p0 and card_business=@p1 order by card_date", TextBox1.Text, BUSINESS)
        format_datagridview(DataGridView1)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Length >= CARDS Then show_statement()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_s_form()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
