''' <summary>
''' Sets the business and location this copy of the program works for. The program reads them at
''' its next start.
''' </summary>
Public Class setup

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim id As Long = CLng(Val(TextBox1.Text))
        Dim name As String = business_name(id)
        If id <= 0 Or TextBox2.Text.Trim.Length = 0 Then
            MessageBox.Show("Please enter your business id and location.", "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf name Is Nothing Then
            MessageBox.Show("Business id " & TextBox1.Text & " was not found or is not active.", "Not found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            setconfig.UpdateAppSettings("BUSINESS", CStr(id))
            setconfig.UpdateAppSettings("LOCATION", TextBox2.Text.Trim)
            MessageBox.Show("Setup of " & name & " is complete. Please start the program again.", "Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
