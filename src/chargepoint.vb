Imports System.Configuration

Public Class chargepoint
    ''' <summary>
    ''' BUSINESS comes from the application settings and is pasted unquoted into every uwad_value
    ''' and uwad_visit statement, so it is used as a numeric SQL value.
    ''' </summary>
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    ''' <summary>
    ''' CARDS is the card-number length setting; it is held as a string, and Visual Basic converts
    ''' it to a number wherever it is compared with a text length or assigned to MaxLength.
    ''' </summary>
    Dim CARDS As String = ConfigurationManager.AppSettings("CARDS")
    Public card_user As String = Nothing
    ''' <summary>
    ''' A Decimal set to Nothing starts at 0; a caller can set charge_amount before the form loads
    ''' to prefill TextBox4.
    ''' </summary>
    Public charge_amount As Decimal = Nothing
    ''' <summary>
    ''' The focus handlers swap PictureBox1 and PictureBox3, so PictureBox1 shows only while cardno
    ''' has focus.
    ''' </summary>
    Private Sub cardno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cardno.GotFocus
        PictureBox1.Visible = True
        PictureBox3.Visible = False
    End Sub
    Private Sub cardno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cardno.LostFocus
        PictureBox1.Visible = False
        PictureBox3.Visible = True
    End Sub
    ''' <summary>
    ''' Parsing starts once the text holds a "^" or reaches 12 characters; for example, 11 typed
    ''' digits do nothing and the 12th triggers it. Writing the parsed result into TextBox1 fires
    ''' TextBox1_TextChanged, which runs the card checks.
    ''' </summary>
    Private Sub cardno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cardno.TextChanged
        If cardno.Text.LastIndexOf("^") >= 0 Or cardno.Text.Length >= 12 Then
            Dim c As String = transactions.parse_card(cardno.Text)
            TextBox1.Text = c
            ' Focus goes back to cardno so that further reader input keeps landing in the swipe
            ' box, not in TextBox1.
            cardno.Select()
            cardno.Focus()
            ' The whole track is selected once its end mark is in, so the next swipe replaces it.
            If cardno.Text.EndsWith("?") Then cardno.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Resize and SizeChanged run the same pair of calls: limit GroupBox1's size, then centre it in
    ''' the form.
    ''' </summary>
    Private Sub charge_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        actions.size_limit(GroupBox1, Me)
        actions.centrize_panel(GroupBox1, Me)
    End Sub
    Private Sub charge_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        actions.size_limit(GroupBox1, Me)
        actions.centrize_panel(GroupBox1, Me)
    End Sub
#Region "Functions"

    ''' <summary>
    ''' Backslashes are doubled before quotes are doubled, so O'Ne\l becomes O''Ne\\l; Nothing is
    ''' passed back unchanged.
    ''' </summary>
    Private Function sql_text(ByVal s As String) As String
        If s Is Nothing Then
            Return s
        End If
        Return s.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns True only when TextBox1 has at least CARDS characters and a matching uwad_cards row
    ''' is found. Text that is too short or has no match resets the form, and a database error only
    ''' shows a message; each of these returns False.
    ''' </summary>
    Private Function check_card_validation() As Boolean

        Dim ok As Boolean = False
        If TextBox1.Text.Length >= CARDS Then
            Try
                Dim sql As String = Nothing
                sql = "select * from uwad_cards where card_no='" + sql_text(TextBox1.Text) + "'"
                ' A False result from logininfo is treated here as meaning no row matched.
                If dbase.logininfo(sql) = False Then
                    MessageBox.Show("This card does not exist in our data base.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Call reset_c_form()
                    Exit Function
                Else
                    ok = True
                End If
            Catch ex As Exception
                MessageBox.Show("An error occured while your request being processed.", "Error 921", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End Try
        Else
            MessageBox.Show("Please make sure that a " + CARDS + " digits card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call reset_c_form()
        End If
        Return ok
    End Function

    ''' <summary>
    ''' Uses the same shape with an inverted query: a hit means the card exists but is not 'Active'.
    ''' An unknown card also finds no row and passes, which is why check_card_validation must run
    ''' first.
    ''' </summary>
    Private Function check_card_status() As Boolean
        Dim sql As String = Nothing
        Dim ok As Boolean = False
        If TextBox1.Text.Length >= CARDS Then
            Try
                sql = "select * from uwad_cards where card_no='" + sql_text(TextBox1.Text) + "' and card_status<>'Active'"
                If dbase.logininfo(sql) = True Then
                    MessageBox.Show("This card has not been activated.", "Inactive Card", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Call reset_c_form()
                    Exit Function
                Else
                    ok = True
                End If
            Catch ex As Exception
                MessageBox.Show("An error occured while your request being processed.", "Error 909", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End Try
        Else
            MessageBox.Show("Please make sure that a " + CARDS + " digits card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call reset_c_form()
        End If
        Return ok
    End Function

    ''' <summary>
    ''' charge_amount is written back after the clear, so a preset amount survives a reset. Emptying
    ''' TextBox1 fires its TextChanged handler, but the empty text is shorter than CARDS, so no
    ''' checks run.
    ''' </summary>
    Private Sub reset_c_form()
        Try
            TextBox1.ResetText()
            TextBox2.ResetText()
            TextBox3.ResetText()
            TextBox4.ResetText()
            TextBox4.Text = charge_amount
            cardno.SelectAll()
            cardno.Focus()
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 910", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Fills TextBox2 and TextBox3 from columns 1 and 2 of the first row for this card and
    ''' business, then adds v to card_points. With the default v of 0 the update changes nothing,
    ''' and TextBox3 shows the value read before the update. Any exception is swallowed.
    ''' </summary>
    Private Sub check_valeu(ByVal ccno As String, Optional ByVal v As Integer = 0)
        Try
            Dim sql As String = Nothing
            Dim tbl As New DataTable
            Dim v_points As Decimal = 0
            sql = "select * from uwad_value where card_no='" + sql_text(ccno) + "' and card_business=" + BUSINESS

            If dbase.logininfo(sql) Then
                tbl = dbase.retriveDataToDataGrid(sql)
                If tbl.Rows.Count > 0 Then
                    TextBox2.Text = tbl.Rows(0).Item(1).ToString
                    TextBox3.Text = tbl.Rows(0).Item(2).ToString
                    dbase.ActionRecord("update uwad_value set card_points=card_points + " + CStr(v) + " where card_no='" + sql_text(ccno) + "' and card_business=" + BUSINESS)

                End If
            Else
                MessageBox.Show("This card has no credit for your business.Please add credit to the card and try again.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Call reset_c_form()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' perform_charge's return value is dropped here; the form's DialogResult is what reports
    ''' success.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        perform_charge()
    End Sub

    ''' <summary>
    ''' Steps run in order: card exists, card is active, amount is positive, amount is no more than
    ''' TextBox3, deduct, record the visit, refresh. Any rejection returns 0. For example, with
    ''' TextBox3 at 50, an amount of 20 deducts 20 and returns 20, while 60 is refused.
    ''' </summary>
    Private Function perform_charge() As Decimal
        Dim sql As String
        Dim charged_value As Decimal = 0
        Try
            If check_card_validation() = False Then
                Exit Function
            End If
            If check_card_status() = False Then
                Exit Function
            End If
            ' Val reads only the leading number, so "abc" gives 0 and is refused here, but "12abc"
            ' passes and then makes CDec throw, which is caught as Error 913.
            If TextBox4.Text.Length <= 0 Or Val(TextBox4.Text) <= 0 Then
                MessageBox.Show("You must enter a numeric value less than or equal to: " + TextBox3.Text + " !", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextBox4.SelectAll()
                TextBox4.Focus()
                Return 0
            End If
            ' TextBox3 holds the value shown by the last check_valeu; if it is empty, CDec throws
            ' and the catch shows Error 913.
            If CDec(TextBox4.Text) > CDec(TextBox3.Text) Then
                MessageBox.Show("Charge amount cannot exceed card value!", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextBox4.SelectAll()
                TextBox4.Focus()
                Return 0
            End If
            ' The visit is recorded only when ActionRecord reports a count greater than zero,
            ' which is taken to mean the deduction touched a row.
            Dim t As Integer = dbase.ActionRecord("update uwad_value set card_points=card_points-" + CStr(CDec(TextBox4.Text)) + " where card_no='" + sql_text(TextBox1.Text) + "' and card_business=" + BUSINESS)
            If t > 0 Then
                ' The timestamp is local time in yyyy-MM-dd HH:mm:ss, and the customer id is
                ' looked up from the card number.
                sql = "insert into uwad_visit(visit_date,visit_customer,visit_card,visit_business) values('" + DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "'," + CStr(dbase.customer_id(TextBox1.Text)) + ",'" + sql_text(TextBox1.Text) + "'," + _
                BUSINESS + ")"
                dbase.ActionRecord(sql)
                charged_value = Val(TextBox4.Text)
                TextBox4.ResetText()
                ' Calling with v = 1 refreshes TextBox2 and TextBox3 from the deducted row, then
                ' adds 1 to card_points.
                check_valeu(TextBox1.Text, 1)
                ' When the form is shown with ShowDialog, setting DialogResult closes it and
                ' returns OK to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 913", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
        Return charged_value
    End Function

#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call reset_c_form()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Each change that leaves the text at CARDS characters or more reruns validation, status
        ' and the value lookup; shorter text does nothing.
        If TextBox1.Text.Length >= CARDS Then
            If check_card_validation() = False Then
                Exit Sub
            End If
            If check_card_status() = False Then
                Exit Sub
            End If
            Call check_valeu(TextBox1.Text)
        End If
    End Sub

    Private Sub charge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MaxLength limits only typed input to CARDS characters; TextBox4 starts at charge_amount,
        ' which shows "0" if the caller did not set it.
        TextBox1.MaxLength = CARDS
        TextBox4.Text = charge_amount
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' The key code goes to actions.TrapKey, and a True result marks the key as handled, so it
        ' never reaches the box.
        e.Handled = actions.TrapKey(Asc(e.KeyChar))
    End Sub
End Class
