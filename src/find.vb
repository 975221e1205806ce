Imports System.Configuration

Public Class find
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    Private Sub find_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    ''' <summary>
    ''' Lists this business's customers whose name, e-mail, phone or card number holds the text,
    ''' with their card's status.
    ''' </summary>
    Private Sub find_customers()
        ' The grid is emptied before the checks, so a refused or empty search leaves no old
        ' results.
        DataGridView1.DataSource = Nothing
        ' Blank input is refused; otherwise the pattern would be just %%, which matches every
        ' customer.
        If TextBox1.Text.Trim.Length = 0 Then
            MessageBox.Show("Please enter a name, e-mail, phone or card number to search for.", "Find", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox1.Focus()
            Exit Sub
        End If
        ' The trimmed text is wrapped in % for a substring match, so "smi" becomes "%smi%", and it
        ' is used as @p1 in all four like tests. The left join keeps customers whose card has no
        ' uwad_cards row, with an empty Status.
        Dim dt As DataTable = retriveDataToDataGrid("select customer_name as Name, customer_email as Email, customer_phone as Phone, customer_card as Card, card_status as Status from uwad_customer left join uwad_cards on card_no=customer_card where customer_biz=@p0 and (customer_name like @p1 or customer_email like @p1 or customer_phone like @p1 or customer_card like @p1) order by customer_name", BUSINESS, "%" & TextBox1.Text.Trim & "%")
        ' A Nothing table is treated as no match.
        If dt Is Nothing Then
            MessageBox.Show("No customer was found for: " & TextBox1.Text, "Not found", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            DataGridView1.DataSource = dt
            ' Columns are sized to their cells after binding.
            format_datagridview(DataGridView1)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        find_customers()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
