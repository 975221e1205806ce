Imports System.Configuration

''' <summary>
''' A new offer of this business. editoffers edits a stored one through the same form.
''' </summary>
Public Class newoffers
    ''' <summary>
    ''' This is Protected so that editoffers can use the business id in its own queries.
    ''' </summary>
    Protected BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' This picks a local JPEG; its path goes into TextBox3, which Button1 later stores and
        ' uploads.
        Dim Dialog As OpenFileDialog = New OpenFileDialog
        Dialog.Filter = "JPEG files (*.jpg)|*.jpg"
        Dialog.RestoreDirectory = True
        If Dialog.ShowDialog() = DialogResult.OK Then
            TextBox3.Text = Dialog.FileName()
        End If
    End Sub

    ''' <summary>
    ''' The checks of manageoffers.update_offer.
    ''' </summary>
    Private Function valid_offer() As Boolean
        ' The check fails when the name or description is empty, the start date is after the end
        ' date, the start is more than one day before now, or no status is selected.
        If TextBox1.Text.Length <= 0 Or TextBox2.Text.Length <= 0 Or DateTimePicker1.Value > DateTimePicker2.Value Or DateTimePicker1.Value < Date.Now.AddDays(-1) Or ListBox1.SelectedIndex < 0 Then
            ' Focus goes to the name box whichever test failed.
            TextBox1.Focus()
            TextBox1.SelectAll()
            MessageBox.Show("Please fill in the blank fields, Check Date fields and try again!", "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' editoffers overrides this to update the same columns instead of inserting a row; Button1
    ''' treats a result above 0 as saved.
    ''' </summary>
    Protected Overridable Function save_offer(ByVal picture As String) As Integer
        ' Val reads the leading number of TextBox5, so "3x" gives 3 and an empty box gives 0; only
        ' the date part of each picker is stored.
        Return ActionRecord("insert into uwad_offers(offer_name,offer_desc,offer_picture,offer_video,offer_type,offer_status,offer_start,offer_end,offer_business) values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8)", TextBox1.Text, TextBox2.Text, picture, TextBox4.Text, CInt(Val(TextBox5.Text)), ListBox1.SelectedItem, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date, BUSINESS)
    End Function

    ''' <summary>
    ''' The picture is stored and uploaded as manageoffers does it: the file name under the image
    ''' URL prefix, the file itself by FTP once the row is saved.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not valid_offer() Then Exit Sub
        Try
            Dim picture As String = ""
            ' Only the file name after the last backslash or slash is kept under the image prefix,
            ' so C:\pics\cake.jpg is stored as the prefix plus cake.jpg.
            If TextBox3.Text.Length > 0 Then picture = "http://offers.example/images/" & GetFullName(TextBox3.Text)
            If save_offer(picture) > 0 Then
                If InStr(TextBox3.Text, "http://") = 0 Then webaccess.ftp_upload(TextBox3.Text, GetFullName(TextBox3.Text))
                MessageBox.Show("The offer was saved successfully.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Setting DialogResult gives a modal caller OK and also closes a modal form, so
                ' Close is needed only when the form is shown modelessly.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                If Not Me.Modal Then Me.Close()
            End If
        Catch ex As Exception
            ' A failure while saving or uploading is shown with its message, and the form stays
            ' open.
            MessageBox.Show("An error occured while the offer was being saved." & vbNewLine & ex.Message, "Error 109", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
End Class
