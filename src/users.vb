Imports System.Configuration

Public Class users
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    ''' <summary>
    ''' A new Active user of this business, its password kept as MD5 as login checks it. A name the
    ''' business has already is refused by the data base, with ActionRecord's duplicate message.
    ''' </summary>
    Private Sub add_user()
        If TextBox1.Text.Trim.Length = 0 Or TextBox2.Text.Length = 0 Then
            MessageBox.Show("Please enter a user name and a password.", "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf TextBox2.Text <> TextBox3.Text Then
            MessageBox.Show("The password and its confirmation do not match.", "Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf ActionRecord("insert into uwad_users(user_name,user_password,user_status,user_business) values(@p0,MD5(@p1),'Active',@p2)", TextBox1.Text.Trim, TextBox2.Text, BUSINESS) > 0 Then
            MessageBox.Show("User " & TextBox1.Text.Trim & " was added successfully.", "Add User", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextBox1.ResetText()
        End If
        TextBox2.ResetText()
        TextBox3.ResetText()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        add_user()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
