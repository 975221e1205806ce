Imports System.Configuration

Public Class password
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    ''' <summary>
    ''' The password changes only when the current one is right for this user of this business.
    ''' </summary>
    Private Sub change_password()
        ' The checks stop at the first failure: both passwords must be given, the new one must
        ' match its confirmation, and the update itself checks the current password.
        If TextBox2.Text.Length = 0 Or TextBox3.Text.Length = 0 Then
            MessageBox.Show("Please enter your current and your new password.", "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf TextBox3.Text <> TextBox4.Text Then
            MessageBox.Show("The new password and its confirmation do not match.", "Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf ActionRecord("update uwad_users set user_password=MD5(@p0) where user_name=@p1 and user_password=MD5(@p2) and user_business=@p3", TextBox3.Text, TextBox1.Text, TextBox2.Text, BUSINESS) > 0 Then
            MessageBox.Show("Your password was changed successfully.", "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Your current password is not correct. Please try again!", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The password boxes are cleared after every outcome, and the user name in TextBox1 stays.
        TextBox2.ResetText()
        TextBox3.ResetText()
        TextBox4.ResetText()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        change_password()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
