' A card-charging dialog that debits a stored-value card for one business. A swipe or typed number
' lands in TextBox1, whose change handler checks the card in uwad_cards and loads its balance from
' uwad_value into TextBox2 and TextBox3. Button1 repeats both checks and compares the amount in
' TextBox4 with that balance. On a successful debit it writes history and visit rows, adds a point
' and sets DialogResult to OK. Every failed check funnels into reset_c_form. charge_amount
' pre-fills the amount, and card_user is stored with each debit.
Imports System.Configuration
Imports MySql.Data.MySqlClient

Public Class charge
    ''' <summary>
    ''' BUSINESS is appended unquoted into every card_business filter and insert. CARDS is compared
    ''' with text lengths and used as MaxLength, so it serves as the minimum card-number length.
    ''' </summary>
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    Dim CARDS As String = ConfigurationManager.AppSettings("CARDS")
    Public card_user As String = Nothing
    Public charge_amount As Decimal = 0

    ''' <summary>
    ''' Values are escaped before being placed inside single-quoted SQL literals, and Nothing
    ''' becomes an empty string instead of reaching EscapeString.
    ''' </summary>
    Private Function sql_text(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' PictureBox1 shows only while the swipe box has focus, and PictureBox3 shows otherwise.
    ''' </summary>
    Private Sub cardno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cardno.GotFocus
        PictureBox1.Visible = True
        PictureBox3.Visible = False
    End Sub

    Private Sub cardno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cardno.LostFocus
        PictureBox1.Visible = False
        PictureBox3.Visible = True
    End Sub

    Private Sub cardno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cardno.TextChanged
        ' A "^" in the input, or 12 or more characters, counts as a swipe. Setting TextBox1 fires
        ' its TextChanged handler, which validates the card and loads its balance. Refocusing
        ' keeps the hidden box ready for the next swipe, and selecting the track once its end mark
        ' "?" is in lets that swipe replace it.
        If cardno.Text.LastIndexOf("^") >= 0 Or cardno.Text.Length >= 12 Then
            Dim card As String = transactions.parse_card(cardno.Text)
            TextBox1.Text = card
            cardno.Select()
            cardno.Focus()
            If cardno.Text.EndsWith("?") Then cardno.SelectAll()
        End If
    End Sub
    Private Sub charge_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub
    Private Sub charge_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    ''' <summary>
    ''' Returns True only when the number is at least CARDS long and logininfo reports a matching
    ''' uwad_cards row. A missing card or short number warns and resets the form. An exception shows
    ''' Error 921 without resetting, and res stays False.
    ''' </summary>
    Private Function check_card_validation() As Boolean
        Dim res As Boolean = False
        If TextBox1.Text.Length >= CARDS Then
            Try
                Dim str_chk_1 As String = Nothing
                str_chk_1 = "select * from uwad_cards where card_no='" & sql_text(TextBox1.Text) & "'"
                If Not logininfo(str_chk_1) Then
                    MessageBox.Show("This card does not exist in our data base.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    reset_c_form()
                    Exit Function
                Else
                    res = True
                End If
            Catch ex As Exception
                MessageBox.Show("An error occured while your request being processed.", "Error 921", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Please make sure that a " & CARDS & " digits card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            reset_c_form()
        End If
        Return res
    End Function
    ''' <summary>
    ''' The query matches only cards whose status is not 'Active', so a hit means rejection. A
    ''' number with no row at all passes here, which is why callers run check_card_validation first.
    ''' </summary>
    Private Function check_card_status() As Boolean
        Dim str As String = Nothing
        Dim res As Boolean = False
        If TextBox1.Text.Length >= CARDS Then
            Try
                str = "select * from uwad_cards where card_no='" & sql_text(TextBox1.Text) & "' and card_status<>'Active'"
                If logininfo(str) Then
                    MessageBox.Show("This card has not been activated.", "Inactive Card", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    reset_c_form()
                    Exit Function
                Else
                    res = True
                End If
            Catch ex As Exception
                MessageBox.Show("An error occured while your request being processed.", "Error 909", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Please make sure that a " & CARDS & " digits card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
            reset_c_form()
        End If
        Return res
    End Function
    ''' <summary>
    ''' Clearing TextBox1 re-fires its TextChanged handler. That handler exits at once because an
    ''' empty number is shorter than CARDS. TextBox4 is then restored to charge_amount, so the
    ''' preset amount survives a reset.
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
        End Try
    End Sub

    ''' <summary>
    ''' Copies the first row's second and third columns into TextBox2 and TextBox3; TextBox2 is the
    ''' balance that perform_charge compares against. It then adds v to card_points, so the default
    ''' 0 only refreshes the display, while a completed charge passes 1. Any exception is silently
    ''' dropped.
    ''' </summary>
    Private Sub check_valeu(ByVal ccno As String, Optional ByVal v As Integer = 0)
        Try
            Dim sql As String = Nothing
            Dim dtable As DataTable = New DataTable
            Dim amount As Decimal = 0.0
            sql = "select * from uwad_value where card_no='" & sql_text(ccno) & "' and card_business=" & BUSINESS
            If logininfo(sql) Then
                ' logininfo only confirms a row exists, so the same query is run again to fetch
                ' the values.
                dtable = dbase.retriveDataToDataGrid(sql)
                If dtable.Rows.Count > 0 Then
                    TextBox2.Text = dtable.Rows(0).Item(1).ToString()
                    TextBox3.Text = dtable.Rows(0).Item(2).ToString()
                    ActionRecord("update uwad_value set card_points=card_points + " & v & " where card_no='" & sql_text(ccno) & "' and card_business=" & BUSINESS)
                End If
            Else
                MessageBox.Show("This card has no credit for your business.Please add credit to the card and try again.", "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                reset_c_form()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        perform_charge()
    End Sub
    ''' <summary>
    ''' Returns the debited amount, or 0 when a check fails, the amount is rejected or an exception
    ''' occurs, since Return Nothing on a Decimal yields 0. Button1 ignores the result.
    ''' </summary>
    Private Function perform_charge() As Decimal
        Dim am As Decimal = 0.0
        Try
            If check_card_validation() = False Then Exit Function
            If check_card_status() = False Then Exit Function
            ' Val turns non-numeric text such as "abc" into 0, so it is rejected here before CDec
            ' could throw. Text like "5abc" passes Val and then fails in CDec, landing in Error
            ' 913.
            If TextBox4.Text.Length <= 0 Or Val(TextBox4.Text) <= 0 Then
                MessageBox.Show("You must enter a numeric value less than or equal to: " & TextBox2.Text & " !", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                TextBox4.SelectAll()
                TextBox4.Focus()
                Return Nothing
            ElseIf CDec(TextBox4.Text) <= CDec(TextBox2.Text) Then
                ' History, visit and point updates run only when the balance update touched at
                ' least one row. A card with no uwad_value row for this business is therefore left
                ' unchanged and returns 0.
                If ActionRecord("update uwad_value set card_value=card_value-" & CDec(TextBox4.Text) & " where card_no='" & sql_text(TextBox1.Text) & "' and card_business=" & BUSINESS) > 0 Then
                    ActionRecord("insert into uwad_card_history(card_no,card_action,card_user,card_business,card_date,card_amount) values('" & sql_text(TextBox1.Text) & "','DEBIT','" & sql_text(card_user) & "'," & BUSINESS & ",'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "'," & CDec(Val(TextBox4.Text)) & ")")
                    ActionRecord("insert into uwad_visit(visit_date,visit_customer,visit_card,visit_business) values('" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "'," & dbase.customer_id(TextBox1.Text) & ",'" & sql_text(TextBox1.Text) & "'," & BUSINESS & ")")
                    am = Val(TextBox4.Text)
                    TextBox4.ResetText()
                    ' Reloads the reduced balance into TextBox2 and awards one point for the
                    ' visit.
                    check_valeu(TextBox1.Text, 1)
                    ' When the form is shown with ShowDialog, setting DialogResult closes it and
                    ' reports success to the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            ElseIf CDec(TextBox4.Text) > CDec(TextBox2.Text) Then
                MessageBox.Show("Charge amount cannot exceed card value!", "Invalid Amount", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextBox4.SelectAll()
                TextBox4.Focus()
                Return Nothing
            End If

        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 913", MessageBoxButtons.OK, MessageBoxIcon.Error)
            am = 0.0
        End Try
        Return am
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_c_form()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' MaxLength stops typing at CARDS characters, so the checks run once the number is complete.
    ''' Text set by the swipe handler is not limited by MaxLength, and longer values still pass the
    ''' &gt;= test.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        If TextBox1.Text.Length >= CARDS Then
            If check_card_validation() = False Then Exit Sub
            If check_card_status() = False Then Exit Sub
            check_valeu(TextBox1.Text)
        Else
            Exit Sub
        End If
    End Sub

    Private Sub charge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' charge_amount must be set before the form loads, or TextBox4 starts at 0.
        TextBox1.MaxLength = CARDS
        TextBox4.Text = charge_amount
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' TrapKey decides which keys TextBox4 accepts, and a True result discards the keystroke.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub
End Class
