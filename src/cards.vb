' Registers customer cards from a card swipe. Text swiped into cardata is parsed into a card
' number in TextBox1. Leaving TextBox1 checks that number against uwad_cards, offers to insert it
' if it is missing, and loads any customer already linked to it. That lookup sets the shared
' updatecustomer flag, which decides whether Button1 inserts a new customer or updates the
' existing one. A new registration also activates the card, logs the activation, records a first
' visit, creates a balance row and, given a valid e-mail, mails the card number. Every query is
' built as text and scoped to the configured business id.
Imports System.Configuration
Public Class cards
    ''' <summary>
    ''' Spliced into SQL without quotes in every WHERE and VALUES clause, so it has to be a value
    ''' that stands as a bare SQL literal.
    ''' </summary>
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    ''' <summary>
    ''' Kept as a string and converted implicitly wherever it is compared with a length or assigned
    ''' to MaxLength.
    ''' </summary>
    Dim CARD_LENGTH As String = ConfigurationManager.AppSettings("CARDS")
    ''' <summary>
    ''' Set by show_customer and read by check_required. reset_form does not touch it, so it keeps
    ''' the last lookup's result until show_customer runs again.
    ''' </summary>
    Private updatecustomer As Boolean = False
    ''' <summary>
    ''' Written as card_user in the activation history row. If it is left Nothing, the concatenation
    ''' yields an empty user.
    ''' </summary>
    Public acting_user As String = Nothing

    ''' <summary>
    ''' Escapes text with MySqlHelper.EscapeString for use inside single-quoted SQL literals.
    ''' Nothing passes through unchanged, and VB string concatenation then treats it as empty.
    ''' </summary>
    Private Function sql_safe(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    Private Sub cards_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Both resize events run the same pair of calls: limit GroupBox1's size, then centre it in
        ' the form.
        actions.size_limit(GroupBox1, Me)
        actions.centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub cards_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        actions.size_limit(GroupBox1, Me)
        actions.centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub cardata_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cardata.GotFocus
        ' The two pictures swap so that one shows while cardata has focus and the other shows once
        ' it loses focus.
        PictureBox1.Visible = True
        PictureBox3.Visible = False
    End Sub

    Private Sub cardata_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cardata.LostFocus
        PictureBox1.Visible = False
        PictureBox3.Visible = True
    End Sub

    ''' <summary>
    ''' Each keystroke of a swipe raises this, so parse_card runs on every partial read and TextBox1
    ''' ends up holding the parse of the full text. Focus goes back to cardata so the rest of the
    ''' swipe keeps arriving here, and once the track's end mark "?" is in, the track is selected
    ''' so that the next swipe replaces it.
    ''' </summary>
    Private Sub cardata_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cardata.TextChanged
        Dim outputaccount As String = parse_card(cardata.Text)

        TextBox1.Text = outputaccount
        cardata.Select()
        cardata.Focus()
        If cardata.Text.EndsWith("?") Then cardata.SelectAll()
    End Sub

    Private Sub cards_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cardata.ResetText()
        cardata.Select()
        cardata.Focus()
        ' MaxLength limits only what the user types. The parse that cardata_TextChanged writes
        ' into TextBox1.Text is not capped by it.
        TextBox1.MaxLength = CARD_LENGTH
        reset_form()
    End Sub

    Private Sub reset_form()
        TextBox1.ResetText()
        TextBox2.ResetText()
        TextBox3.ResetText()
        TextBox9.ResetText()
        ' Birth date defaults to exactly 18 years before today.
        DateTimePicker1.Value = Date.Today.AddYears(-18)
        ' An index of -1 means no gender is chosen, which check_required rejects as missing data.
        ListBox1.SelectedIndex = -1
        cardata.ResetText()
        cardata.Select()
        cardata.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_form()
    End Sub

    Private Function check_card_validation() As Boolean
        Dim retstate As Boolean = False
        Dim dateformat As String = "yyyy-MM-dd HH:mm:ss"

        ' Accepts 1 to CARD_LENGTH characters. A partial number passes here, but check_required
        ' later rejects anything shorter than CARD_LENGTH.
        If (TextBox1.Text.Length > 0 And TextBox1.Text.Length <= CARD_LENGTH) Then
            Try
                Dim cardinfo As String = Nothing
                cardinfo = "select card_no from uwad_cards where card_no='" & sql_safe(TextBox1.Text) & "' and card_biz=" & BUSINESS
                Dim cardstatus As DataTable = dbase.retriveDataToDataGrid(cardinfo)
                ' A Nothing table is taken to mean the card is unknown; any other result counts as
                ' an existing card.
                If cardstatus Is Nothing Then
                    If MessageBox.Show("This card does not exist in our data base. Do you want to add this card?", "Card Number", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                        Dim _now As Date
                        ' With INSERT IGNORE, a skipped row reports 0 affected rows, and retstate
                        ' then stays False.
                        Dim ret As Integer = dbase.ActionRecord("insert ignore into uwad_cards(card_no,card_created,card_biz)values('" & sql_safe(TextBox1.Text) & "','" & _now.Now.ToString(dateformat) & "'," & BUSINESS & ")")
                        If ret > 0 Then
                            retstate = True
                        End If
                    Else
                        ' Declining clears the whole form. The False result then makes
                        ' TextBox1_Leave clear TextBox1 too.
                        reset_form()
                    End If
                Else
                    ''CARD NUMBER DOES EXIST.
                    retstate = True
                End If
            Catch ex As Exception
                ' On any exception retstate stays False, so the caller discards the card number.
                MessageBox.Show("An error occured while your request being processed.", "Error 921", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Please make sure that a card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            reset_form()
            ''still bad result exit the function.
        End If
        Return retstate
    End Function


    Private Function check_card_status() As Boolean
        Dim ret As Boolean
        Dim s As String = Nothing
        ret = False
        If (TextBox1.Text.Length > 0 And TextBox1.Text.Length <= CARD_LENGTH) Then
            Try
                ' Selects the card only when its status is not 'Active'. A hit from logininfo
                ' therefore means an inactive card and returns False, while the other outcome
                ' returns True.
                s = "select * from uwad_cards where card_no='" & sql_safe(TextBox1.Text) & "' and card_status<>'Active' and card_biz=" & BUSINESS
                If logininfo(s) Then
                    MessageBox.Show("This card has not been activated.", "Inactive Card", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    reset_form()
                Else
                    ret = True
                End If
            Catch ex As Exception
                MessageBox.Show("An error occured while your request being processed.", "Error 909", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Please make sure that a " & CARD_LENGTH & "-digit card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            reset_form()
            ''still bad result exit the function.
        End If
        Return ret
    End Function

    Private Sub check_required()
        Dim dateformat As String = "yyyy-MM-dd"
        ' Requires at least CARD_LENGTH characters and a chosen gender; name, phone and e-mail are
        ' optional at this point.
        If (TextBox1.Text.Length < CARD_LENGTH Or ListBox1.SelectedIndex < 0) Then
            MessageBox.Show("Please fill in all required fields and try again.", "Missing Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TextBox1.Focus()
            TextBox1.SelectAll()
            Exit Sub
        End If
        Dim sql As String = Nothing
        Dim sql2 As String = Nothing
        Dim init_value As Decimal = 0

        ' The e-mail is validated only when one was entered, so an empty address is saved as an
        ' empty string.
        If (TextBox9.Text.Length > 0 And StringFunctions.IsEmailAddress(TextBox9.Text) = False) Then
            MessageBox.Show("You have entered an invalid e-mail address. Please fix the problem and try again.", "Invalid E-mail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox9.SelectAll()
            TextBox9.Focus()
            Exit Sub
        End If

        If updatecustomer = False Then  'insert
            sql = "insert ignore into uwad_customer (customer_name,customer_gender,customer_dob,customer_email,customer_card,customer_joined,customer_biz,customer_phone"
            ' Gender is stored as the first character of the selected item's text. show_customer
            ' maps "M" back to index 0 and anything else to index 1.
            sql = sql & ") values('" & sql_safe(TextBox2.Text) & "','" & Mid(ListBox1.SelectedItem, 1, 1) & "','" & DateTimePicker1.Value.ToString(dateformat) & "','" & sql_safe(TextBox9.Text) & "','" & sql_safe(TextBox1.Text) & "','" & Date.Now.ToString(dateformat) & "'," & BUSINESS & ",'" & sql_safe(TextBox3.Text) & "')"

            ' The follow-up writes run only if the customer row was actually inserted. If INSERT
            ' IGNORE skips it, no message shows but the form is still reset.
            If (dbase.ActionRecord(sql) > 0) Then

                sql = "update uwad_cards SET card_status='Active', card_activated='" & DateTime.Now.ToString(dateformat) & "', card_biz=" & BUSINESS & " where card_no='" & sql_safe(TextBox1.Text) & "' and card_biz=" & BUSINESS
                dbase.ActionRecord(sql)
                dbase.ActionRecord("insert into uwad_card_history(card_no,card_action,card_user,card_business,card_date,card_amount) values('" & sql_safe(TextBox1.Text) & "','ACTIVATE','" & sql_safe(acting_user) & "'," & BUSINESS & ",'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "',0)")
                ' customer_id looks up the id of the row inserted above, so this insert must come
                ' after it.
                dbase.ActionRecord("insert into uwad_visit(visit_date,visit_customer,visit_card,visit_business) values('" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "'," & customer_id(TextBox1.Text) & ",'" & sql_safe(TextBox1.Text) & "'," & BUSINESS & ")")
                ' A new card starts with a value of 0, 1 point and special 0. This matches
                ' init_value, which stays 0 for the message below.
                dbase.ActionRecord("insert into uwad_value(card_no,card_value,card_points,card_business,card_special) values('" & sql_safe(TextBox1.Text) & "',0,1," & BUSINESS & ",0)")

                ' Mail goes out only for a valid address of at least 10 characters. A shorter
                ' valid address is saved but gets no mail.
                If TextBox9.Text.Length >= 10 And StringFunctions.IsEmailAddress(TextBox9.Text) Then
                    send_card_email(TextBox9.Text, TextBox1.Text, TextBox2.Text)
                End If

                MessageBox.Show("Customer data added successfully! Total initial available cash value: $" & init_value, "Add", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else ''update 
            ' Matched on card number and business, so the card number itself is never changed by
            ' an update.
            sql = "update uwad_customer set customer_name='" & sql_safe(TextBox2.Text) & "',customer_gender='" & Mid(ListBox1.SelectedItem, 1, 1) & "',customer_dob='" & DateTimePicker1.Value.ToString(dateformat) & "', customer_email='" & sql_safe(TextBox9.Text) & "',customer_phone='" & sql_safe(TextBox3.Text) & "' where customer_card='" & sql_safe(TextBox1.Text) & "' and customer_biz=" & BUSINESS
            dbase.ActionRecord(sql)
            ' Marks the card Active again on every update. The date here is built as
            ' year/month/day without zero padding, for example month 3 rather than 03, unlike the
            ' yyyy-MM-dd used on insert.
            sql2 = "update uwad_cards SET card_status='Active', card_activated='" & Date.Now.Year & "/" & Date.Now.Month & "/" & Date.Now.Day & "' where card_no='" & sql_safe(TextBox1.Text) & "' and card_biz=" & BUSINESS
            dbase.ActionRecord(sql2)
            MessageBox.Show("Customer data updated successfully!", "Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Both paths end by clearing the form for the next swipe.
        reset_form()
    End Sub

    ''' <summary>
    ''' Fills the form from the first matching customer. Any gender other than "M" shows as Female.
    ''' The birth date comes back as mm/dd/yyyy text and is read in that form, whatever the culture.
    ''' </summary>
    Private Sub show_customer(ByVal cardno As String)
        Dim tb As New DataTable
        Dim rowno As Integer = 0
        Dim query As String = Nothing

        Try
            query = "select customer_id,customer_name,customer_gender,DATE_FORMAT(customer_dob,'%m/%d/%Y'),customer_email,customer_phone from uwad_customer where customer_card='" & sql_safe(cardno) & "' and customer_biz=" & BUSINESS & " LIMIT 1"
            tb = dbase.retriveDataToDataGrid(query)
            ' Reads Rows(0) directly, relying on a non-Nothing table having at least one row;
            ' LIMIT 1 keeps it to the first match.
            If Not tb Is Nothing Then
                Button1.Text = "Update Customer Info"
                TextBox2.Text = tb.Rows(0).Item(1).ToString()
                If tb.Rows(0).Item(2).ToString() = "M" Then
                    ListBox1.SelectedIndex = 0
                Else
                    ListBox1.SelectedIndex = 1
                End If
                ' ParseExact throws on any other text, for example an empty birth date. The catch
                ' below then reports it, fields already filled stay set, and updatecustomer keeps
                ' its previous value.
                DateTimePicker1.Value = Date.ParseExact(tb.Rows(0).Item(3).ToString(), "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                TextBox9.Text = tb.Rows(0).Item(4).ToString()
                TextBox3.Text = tb.Rows(0).Item(5).ToString()
                updatecustomer = True
            Else
                updatecustomer = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "error 2000", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The wait cursor covers the whole save, since check_required runs its queries
        ' synchronously on the UI thread.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        check_required()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub send_card_email(ByVal cusomer_email As String, ByVal cardnumber As String, ByVal customer_name As String)
        Try
            ' The same name goes into the greeting and the recipient display name. Sender name,
            ' address and phone come from the business lookups for BUSINESS.
            send_email(customer_name, cusomer_email, "Dear " & customer_name & vbCrLf & "Your Enchanted Gift Card Number is: " & cardnumber & vbCrLf & "You receive this email from " & business_name(BUSINESS) & " where you signed up for this card." & vbCrLf & "Please contact " & business_name(BUSINESS) & " at " & business_phone(BUSINESS) & " if you have any questions." & vbCrLf & "PLEASE DO NOT REPLY THIS MESSAGE. THIS IS AN AUTOMATED SYSTEM AND NOBODY CHECKS THIS EMAIL.", "Your Enchanted Reward Card", business_email(BUSINESS), business_name(BUSINESS))
        Catch ex As Exception
            ' A mail failure only shows this message; the database writes made before the mail
            ' stay in place.
            MessageBox.Show("An error occured while your request being processed.", "Error 444", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        ' Leaving TextBox1, even while it is empty, runs the existence check. A rejected or
        ' declined card clears the field before any customer lookup.
        If check_card_validation() = False Then
            TextBox1.ResetText()
            Exit Sub
        End If

        ' Runs only for a card that exists or was just inserted, and it sets updatecustomer for
        ' the next save.
        show_customer(TextBox1.Text)
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' TrapKey decides from the character code; a True result marks the key handled, so it
        ' never reaches the phone box.
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
End Class
