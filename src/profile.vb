Imports System.Configuration

Public Class profile
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    Private Sub profile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The boxes are filled with the stored name, e-mail and phone of this business.
        TextBox1.Text = business_name(BUSINESS)
        TextBox2.Text = business_email(BUSINESS)
        TextBox3.Text = business_phone(BUSINESS)
    End Sub

    Private Sub update_profile()
        If TextBox1.Text.Trim.Length = 0 Then
            MessageBox.Show("Please fill in all required fields and try again.", "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Not IsEmailAddress(TextBox2.Text) Then
            MessageBox.Show("You have entered an invalid e-mail address. Please fix the problem and try again.", "Invalid E-mail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox2.SelectAll()
            TextBox2.Focus()
        ElseIf ActionRecord("update uwad_business set bus_name=@p0, bus_email=@p1, bus_phone=@p2 where bus_id=@p3", TextBox1.Text.Trim, TextBox2.Text, TextBox3.Text, BUSINESS) > 0 Then
            MessageBox.Show("Your account was updated successfully.", "Account Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        update_profile()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The phone box accepts only digits, the decimal point and control keys such as backspace.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
End Class
