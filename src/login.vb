Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Configuration

''' <summary>
''' Login dialog for one business, whose id comes from the BUSINESS app setting and is appended as
''' raw text to every query. Button1 looks for an active user whose MD5 password hash matches,
''' records the login time, stores a column of that row in Form1.logged_in_user and closes with OK.
''' The recovery link replaces a user's password with one from TemporaryPassword and mails it to the
''' business address. The login handler warns about passwords carrying that generator's "temp86"
''' prefix. Button2 flags Form1.close_from_login and closes with Yes, and closing the form by any
''' route clears form_open.
''' </summary>
Public Class login
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim user As String = Nothing
        Dim pass As String = Nothing
        Dim sql As String = Nothing
        Dim date_format As String = "yyyy-MM-dd HH:mm:ss"
        Dim dt As New DataTable

        Cursor.Current = Cursors.WaitCursor

        ' Both fields must be non-empty; otherwise focus goes back to the username box with its
        ' text selected for retyping.
        If TextBox1.Text.Length <= 0 Or TextBox2.Text.Length <= 0 Then
            MessageBox.Show("Please enter your username and password to login!", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox1.Focus()
            TextBox1.SelectAll()
            Exit Sub
        End If

        If TextBox1.Text.Length > 0 Then user = TextBox1.Text
        If TextBox2.Text.Length > 0 Then pass = TextBox2.Text

        ' Both inputs go through MySqlHelper.EscapeString before being quoted. The password is
        ' hashed by MySQL's MD5 function, and LIMIT 1 returns at most one row.
        sql = "SELECT * FROM uwad_users where user_name='" & MySqlHelper.EscapeString(user) & "' and user_password=MD5('" & MySqlHelper.EscapeString(pass) & "') and user_status='Active' and user_business=" & BUSINESS & " LIMIT 1"

        dt = dbase.retriveDataToDataGrid(sql)

        If dt IsNot Nothing Then
            ' Index 1 depends on the column order that SELECT * returns from uwad_users.
            Form1.logged_in_user = dt.Rows(0).Item(1).ToString

            ' The time is formatted as yyyy-MM-dd HH:mm:ss, so 2:05 pm is written as 14:05:00. The
            ' username is passed as a separate argument to go with the @p0 placeholder.
            dbase.ActionRecord("update uwad_users set user_login='" & Date.Now.ToString(date_format) & "' where user_business=" & BUSINESS & " and user_name=@p0", user)

            ' The ordinal comparison is case-sensitive, so only passwords starting exactly with
            ' temp86, as TemporaryPassword builds them, show the reminder.
            If pass.StartsWith("temp86", StringComparison.Ordinal) Then MessageBox.Show("Please make sure to change your password before next login. Your current password could easily be compromised.", "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("Invalid username or password. Please try again!", "Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox1.SelectAll()
            TextBox1.Focus()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub login_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        form_open = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim user As String = Nothing
        Dim dt As New DataTable
        Dim uid As Long = Nothing

        user = InputBox("Please enter your username:", "Password Recovery")

        If user IsNot Nothing Then
            ' LCase makes the admin exclusion ignore case. InputBox returns an empty string on
            ' cancel, which this test also stops.
            If user <> "" AndAlso LCase(user) <> "admin" Then 'business admin does not have access to this feature.
                dt = dbase.retriveDataToDataGrid("select user_id from uwad_users where user_business=" & BUSINESS & " and user_name='" & MySqlHelper.EscapeString(user) & "'")

                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    ' Val reads the leading numeric part of the id text.
                    uid = Val(dt.Rows(0).Item(0).ToString)
                    Dim temp_pass As String = TemporaryPassword()
                    ' Matching both the name and the fetched id limits the update to the row just
                    ' found.
                    dbase.ActionRecord("update uwad_users set user_password=MD5('" & MySqlHelper.EscapeString(temp_pass) & "') where user_business=" & BUSINESS & " and user_name='" & MySqlHelper.EscapeString(user) & "' and user_id=" & uid)
                    messenger.send_txt(dbase.business_name(BUSINESS), dbase.business_email(BUSINESS), "This is a temporary password. Please use this information to login to your account and create a new password." & vbCrLf & vbCrLf & "Requested password for user : " & user & vbCrLf & vbCrLf & "Temporary Password: " & temp_pass, "Password Recovery")
                    MessageBox.Show("A Temporary password was sent to business email address (" & dbase.business_email(BUSINESS) & "). Please make sure to change this password at your first login.", "Password Sent", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Sorry, but we cannot identify user : " & user & " in the data base.", "Not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    Private Shared Function TemporaryPassword() As String
        Dim bytes(7) As Byte
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            rng.GetBytes(bytes)
        End Using
        ' Eight random bytes become 16 lowercase hex digits once the dashes are removed. For
        ' example, bytes 0A 1B give "0A-1B", then "0a1b", so the full result is 22 characters with
        ' the prefix.
        Return "temp86" & BitConverter.ToString(bytes).Replace("-", "").ToLowerInvariant()
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form1.close_from_login = True
        ' Yes separates this exit from the OK result set after a successful login.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
