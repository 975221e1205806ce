Imports System.Configuration

''' <summary>
''' A customer's choice of offers by e-mail and by text message, kept per business.
''' </summary>
Public Class advertising
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    Dim CARDS As String = ConfigurationManager.AppSettings("CARDS")
    ''' <summary>
    ''' This holds the id of the customer on the entered card, and is 0 while none is found; Button1
    ''' refuses to save while it is 0.
    ''' </summary>
    Private customer As Long = 0

    Private Sub advertising_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub advertising_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.MaxLength = CARDS
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Every edit first clears the customer, the name and both choices, so nothing from a
        ' previous card stays on screen.
        customer = 0
        Label2.Text = ""
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        ' The lookup starts only once the text reaches CARDS characters.
        If TextBox1.Text.Length < CARDS Then Exit Sub
        customer = customer_id(TextBox1.Text)
        ' A customer_id of 0 is taken to mean that the card has no customer.
        If customer = 0 Then
            MessageBox.Show("There is no customer for this card. Please activate the card first.", "Opt-in", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The name is read from the first row of the result.
        Label2.Text = retriveDataToDataGrid("select customer_name from uwad_customer where customer_id=@p0", customer).Rows(0)(0).ToString
        ' The boxes show the customer's current e-mail and text message choices for this business.
        CheckBox1.Checked = wants_email(BUSINESS, customer)
        CheckBox2.Checked = wants_txtmsg(BUSINESS, customer)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If customer = 0 Then
            MessageBox.Show("Please enter the card number of a customer.", "Opt-in", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Both choices are saved together, each passed as "Yes" or "No".
        optin(BUSINESS, customer, If(CheckBox1.Checked, "Yes", "No"), If(CheckBox2.Checked, "Yes", "No"))
        MessageBox.Show("The customer's choices were saved.", "Opt-in", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
