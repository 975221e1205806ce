''' <summary>
''' Edits the offer of this business that offers' "Edit the offer" names in edited_offer. offers
''' shows one instance for each selected row, so the offer is read each time the form is shown.
''' </summary>
Public Class editoffers
    Public edited_offer As Long = 0

    Private Sub editoffers_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Dim dt As DataTable = retriveDataToDataGrid("select offer_name,offer_desc,offer_picture,offer_video,offer_type,offer_status,offer_start,offer_end from uwad_offers where offer_id=@p0 and offer_business=@p1", edited_offer, BUSINESS)
        If dt Is Nothing Then Exit Sub
        TextBox1.Text = dt.Rows(0)(0).ToString
        TextBox2.Text = dt.Rows(0)(1).ToString
        TextBox3.Text = dt.Rows(0)(2).ToString
        TextBox4.Text = dt.Rows(0)(3).ToString
        TextBox5.Text = dt.Rows(0)(4).ToString
        ListBox1.SelectedIndex = ListBox1.Items.IndexOf(dt.Rows(0)(5).ToString)
        DateTimePicker1.Value = CDate(dt.Rows(0)(6))
        DateTimePicker2.Value = CDate(dt.Rows(0)(7))
    End Sub

    Protected Overrides Function save_offer(ByVal picture As String) As Integer
        Return ActionRecord("update uwad_offers set offer_name=@p0,offer_desc=@p1,offer_picture=@p2,offer_video=@p3,offer_type=@p4,offer_status=@p5,offer_start=@p6,offer_end=@p7 where offer_business=@p8 and offer_id=@p9", TextBox1.Text, TextBox2.Text, picture, TextBox4.Text, CInt(Val(TextBox5.Text)), ListBox1.SelectedItem, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date, BUSINESS, edited_offer)
    End Function
End Class
