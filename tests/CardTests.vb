''' <summary>The jobs of the Card Process menu.</summary>
Public Class CardTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so every test closes
    ''' the screens it opened and the next one starts without leftover forms.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ''' <summary>
    ''' Activation is covered end to end: the form, the card row, the customer, history, visit,
    ''' value row and mail, and then a card that belongs to another business.
    ''' </summary>
    <Fact>
    Public Sub New_account_activates_the_card_and_mails_the_customer()
        ' The card starts inactive, as activation needs.
        Dim card As String = Db.Card(active:=False)
        Run(Sub()
                Dim f As cards = Open(Of cards)("ActivateACardToolStripMenuItem")
                ' A number that is not in the data base is swiped first; the assert below shows
                ' that the second swipe replaces it, leaving only the real card in TextBox1.
                Swipe(Ctl(Of TextBox)(f, "cardata"), "1111222233334444")
                Swipe(Ctl(Of TextBox)(f, "cardata"), card)
                Assert.Equal(card, Ctl(Of TextBox)(f, "TextBox1").Text)
                ' The number is set again after LeaveBox so that Button1 works on this card,
                ' whatever the leave step left in the box.
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                LeaveBox(Ctl(Of TextBox)(f, "TextBox1"))
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                Ctl(Of TextBox)(f, "TextBox2").Text = "Ada Lovelace"
                ' Index 1 is the choice stored as gender 'F', as the customer query below checks.
                Ctl(Of ListBox)(f, "ListBox1").SelectedIndex = 1
                Ctl(Of TextBox)(f, "TextBox3").Text = "5550101234"
                Ctl(Of TextBox)(f, "TextBox9").Text = "ada@example.com"
                Ctl(Of Button)(f, "Button1").PerformClick()
                ' An empty TextBox3 after the click shows the form was reset after saving.
                Assert.Equal("", Ctl(Of TextBox)(f, "TextBox3").Text)
            End Sub)
        Assert.Contains("Customer data added successfully", Dialogs.Last)
        ' Activation sets the status to Active and writes a customer of business 1, one ACTIVATE
        ' history row by admin, one visit, and a value row with value 0 and 1 point.
        Assert.Equal("Active", Db.Value("select card_status from uwad_cards where card_no=@p0", card))
        Dim customer As Object = Db.Value("select customer_id from uwad_customer where customer_card=@p0 and customer_name='Ada Lovelace' and customer_gender='F' and customer_biz=1", card)
        Assert.NotNull(customer)
        Assert.Equal(1L, Db.Value("select count(*) from uwad_card_history where card_no=@p0 and card_action='ACTIVATE' and card_user='admin'", card))
        Assert.Equal(1L, Db.Value("select count(*) from uwad_visit where visit_card=@p0 and visit_customer=@p1", card, customer))
        Assert.Equal(1, Db.Value("select card_points from uwad_value where card_no=@p0 and card_business=1 and card_value=0", card))
        ' Single fails unless exactly one mail went out for this card.
        Dim mail As String = User.Mail(card).Single()
        Assert.Contains("ada@example.com", mail)
        Assert.Contains("Your Enchanted Reward Card", mail)
        ' A swiped card of another business stays that business's card.
        Dim foreign As String = Db.Card(active:=False)
        ' Moving the card to business 2 makes it another business's card, since these tests run as
        ' business 1.
        Db.Exec("update uwad_cards set card_biz=2 where card_no=@p0", foreign)
        Run(Sub()
                ' The cards form opened above is reused rather than opening a second one.
                Dim f As cards = Form1.MdiChildren.OfType(Of cards)().Last()
                Swipe(Ctl(Of TextBox)(f, "cardata"), foreign)
                Ctl(Of TextBox)(f, "TextBox2").Text = "Elsewhere Customer"
                Ctl(Of ListBox)(f, "ListBox1").SelectedIndex = 0
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        ' After the attempt, the foreign card is still Inactive and still belongs to business 2.
        Assert.Equal(2, Db.Value("select card_biz from uwad_cards where card_no=@p0 and card_status='Inactive'", foreign))
    End Sub

    <Fact>
    Public Sub Existing_customer_is_shown_and_updated()
        ' The card comes with an existing customer, so the form must switch to update mode.
        Dim card As String = Db.Card(name:="Grace Hopper")
        Run(Sub()
                Dim f As cards = Open(Of cards)("ToolStripButton2")
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                ' The culture is en-GB only while the box is left, so the date is handled day
                ' first; the old culture is restored at once. The expected 31 December has a day
                ' above 12, which a month-first reading could not give.
                Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                LeaveBox(Ctl(Of TextBox)(f, "TextBox1"))
                Threading.Thread.CurrentThread.CurrentCulture = culture
                Assert.Equal(#12/31/1990#, Ctl(Of DateTimePicker)(f, "DateTimePicker1").Value)
                Assert.Equal("Grace Hopper", Ctl(Of TextBox)(f, "TextBox2").Text)
                ' A known customer turns Button1 into an update button.
                Assert.Equal("Update Customer Info", Ctl(Of Button)(f, "Button1").Text)
                Ctl(Of TextBox)(f, "TextBox3").Text = "5550109999"
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        Assert.Contains("Customer data updated successfully", Dialogs.Last)
        ' Only the changed phone is checked in the stored row.
        Assert.Equal("5550109999", Db.Value("select customer_phone from uwad_customer where customer_card=@p0", card))
    End Sub

    <Fact>
    Public Sub New_account_refuses_a_wrong_email_and_missing_fields()
        Dim card As String = Db.Card(active:=False)
        Run(Sub()
                Dim f As cards = Open(Of cards)("ActivateACardToolStripMenuItem")
                ' No gender is chosen, so the required-field message comes first.
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                Ctl(Of TextBox)(f, "TextBox2").Text = "No Gender"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Please fill in all required fields", Dialogs.Last)
                ' The number and a gender are given for the second try, so only the e-mail is
                ' wrong.
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                Ctl(Of ListBox)(f, "ListBox1").SelectedIndex = 0
                Ctl(Of TextBox)(f, "TextBox9").Text = "not-an-email"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("invalid e-mail address", Dialogs.Last)
            End Sub)
        ' Neither try wrote a customer, and the card stays Inactive.
        Assert.Null(Db.Value("select customer_id from uwad_customer where customer_card=@p0", card))
        Assert.Equal("Inactive", Db.Value("select card_status from uwad_cards where card_no=@p0", card))
    End Sub

    <Fact>
    Public Sub Charge_takes_the_amount_off_the_value()
        Dim card As String = Db.Card(credit:=50, points:=3)
        Run(Sub()
                Dim f As charge = Open(Of charge)("ChargeACardToolStripMenuItem")
                ' A card with value 5 is swiped first; the 50.00 shown below proves the second
                ' swipe replaced it.
                Swipe(Ctl(Of TextBox)(f, "cardno"), Db.Card(credit:=5))
                Swipe(Ctl(Of TextBox)(f, "cardno"), card)
                ' The value is shown with two decimals.
                Assert.Equal("50.00", Ctl(Of TextBox)(f, "TextBox2").Text)
                Ctl(Of TextBox)(f, "TextBox4").Text = "20"
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        ' 50 minus the 20 charged leaves 30. Points go from 3 to 4 with one visit row, so a charge
        ' counts as a visit. The DEBIT row holds the 20 charged by admin.
        Assert.Equal(30D, CDec(Db.Value("select card_value from uwad_value where card_no=@p0 and card_business=1", card)))
        Assert.Equal(4, Db.Value("select card_points from uwad_value where card_no=@p0 and card_business=1", card))
        Assert.Equal(20D, CDec(Db.Value("select card_amount from uwad_card_history where card_no=@p0 and card_action='DEBIT' and card_user='admin'", card)))
        Assert.Equal(1L, Db.Value("select count(*) from uwad_visit where visit_card=@p0", card))
    End Sub

    <Fact>
    Public Sub Charge_refuses_too_much_no_amount_and_bad_cards()
        Dim card As String = Db.Card(credit:=10)
        Dim inactive As String = Db.Card(active:=False)
        Run(Sub()
                Dim f As charge = Open(Of charge)("ToolStripButton4")
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                ' 11 is above the card's value of 10, so the charge is refused.
                Ctl(Of TextBox)(f, "TextBox4").Text = "11"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Charge amount cannot exceed card value!", Dialogs.Last)
                ' An empty amount is refused as not numeric.
                Ctl(Of TextBox)(f, "TextBox4").Text = ""
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("You must enter a numeric value", Dialogs.Last)
                ' Unknown and inactive numbers are refused as soon as they reach full length,
                ' without a click.
                Ctl(Of TextBox)(f, "TextBox1").Text = "9999999999999999"
                Assert.Contains("This card does not exist in our data base.", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = inactive
                Assert.Contains("This card has not been activated.", Dialogs.Last)
            End Sub)
        ' Nothing was charged: the value is still 10 and there are no history rows.
        Assert.Equal(10D, CDec(Db.Value("select card_value from uwad_value where card_no=@p0", card)))
        Assert.Equal(0L, Db.Value("select count(*) from uwad_card_history where card_no=@p0", card))
    End Sub

    <Fact>
    Public Sub Charge_points_takes_the_points_off()
        Dim card As String = Db.Card(points:=10)
        Run(Sub()
                Dim f As chargepoint = Open(Of chargepoint)("ChargePointsFromACardToolStripMenuItem")
                Swipe(Ctl(Of TextBox)(f, "cardno"), Db.Card(points:=5))
                Swipe(Ctl(Of TextBox)(f, "cardno"), card)
                ' 11 points against 10 is refused, with the same message as a money charge.
                Ctl(Of TextBox)(f, "TextBox4").Text = "11"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Charge amount cannot exceed card value!", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox4").Text = "4"
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        ' 7 is 10 minus the 4 charged, plus one point for the visit the charge records.
        Assert.Equal(7, Db.Value("select card_points from uwad_value where card_no=@p0 and card_business=1", card))
        Assert.Equal(1L, Db.Value("select count(*) from uwad_visit where visit_card=@p0", card))
    End Sub

    <Fact>
    Public Sub Cancel_makes_the_card_inactive()
        Dim card As String = Db.Card()
        ' The card number and a Yes are given ahead of time to the prompts the menu item raises.
        Dialogs.Answer(card, DialogResult.Yes)
        Run(Sub() Click("CancelACardToolStripMenuItem"))
        Assert.Contains("was cancelled successfully", Dialogs.Last)
        Assert.Equal("Inactive", Db.Value("select card_status from uwad_cards where card_no=@p0", card))
        Assert.Equal(1L, Db.Value("select count(*) from uwad_card_history where card_no=@p0 and card_action='CANCEL' and card_user='admin'", card))
        ' A number that is not in the data base gets the not-found message.
        Dialogs.Answer("1234")
        Run(Sub() Click("CancelACardToolStripMenuItem"))
        Assert.Contains("Card number was not found in our data base!", Dialogs.Last)
    End Sub

    <Fact>
    Public Sub Add_card_stores_a_new_inactive_card_once()
        Run(Sub()
                Dim f As addcard = Open(Of addcard)("ToolStripButton1")
                ' The first add stores the number Inactive for business 1. The same number again
                ' is refused as existing, and a 15-digit number is refused for its length.
                Ctl(Of TextBox)(f, "TextBox1").Text = "5000000000000001"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("was added to the data base", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = "5000000000000001"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("This card already exists", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = "500000000000002"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("16 digits card number", Dialogs.Last)
            End Sub)
        Assert.Equal("Inactive", Db.Value("select card_status from uwad_cards where card_no='5000000000000001' and card_biz=1"))
        ' The short number was never stored.
        Assert.Null(Db.Value("select card_no from uwad_cards where card_no='500000000000002'"))
    End Sub

    <Fact>
    Public Sub Add_credit_adds_to_the_value_and_writes_the_rows()
        Dim card As String = Db.Card(credit:=10, points:=2)
        Run(Sub()
                Dim f As credit = Open(Of credit)("ToolStripButton3")
                ' The form opened from the toolbar carries the logged-in user.
                Assert.Equal("admin", f.credit_user)
                Swipe(Ctl(Of TextBox)(f, "cardno"), Db.Card(credit:=1))
                Swipe(Ctl(Of TextBox)(f, "cardno"), card)
                Assert.Equal(card, Ctl(Of TextBox)(f, "TextBox1").Text)
                Assert.Equal("10.00", Ctl(Of TextBox)(f, "TextBox2").Text)
                Ctl(Of TextBox)(f, "TextBox4").Text = "15.5"
                Ctl(Of Button)(f, "Button1").PerformClick()
                ' 10 plus 15.5 shows as 25.50. Points go from 2 to 3, with a CREDIT row of 15.5
                ' and one visit for business 1.
                Assert.Equal("25.50", Ctl(Of TextBox)(f, "TextBox2").Text)
            End Sub)
        Assert.Equal(3, Db.Value("select card_points from uwad_value where card_no=@p0 and card_business=1", card))
        Assert.Equal(15.5D, CDec(Db.Value("select card_amount from uwad_card_history where card_no=@p0 and card_action='CREDIT' and card_user='admin' and card_business=1", card)))
        Assert.Equal(1L, Db.Value("select count(*) from uwad_visit where visit_card=@p0 and visit_business=1", card))
    End Sub

    <Fact>
    Public Sub Add_credit_gives_a_card_its_first_value_for_this_business()
        Dim card As String = Db.Card()
        ' Deleting the value row leaves the card with no value for this business, so adding 20
        ' must create the row with 20.
        Db.Exec("delete from uwad_value where card_no=@p0", card)
        Run(Sub()
                Dim f As credit = Open(Of credit)("AddCreditToACardToolStripMenuItem")
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                Ctl(Of TextBox)(f, "TextBox4").Text = "20"
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        Assert.Equal(20D, CDec(Db.Value("select card_value from uwad_value where card_no=@p0 and card_business=1", card)))
    End Sub

    <Fact>
    Public Sub Add_credit_refuses_bad_cards_and_no_amount()
        Dim card As String = Db.Card(credit:=10)
        Dim inactive As String = Db.Card(active:=False)
        Run(Sub()
                Dim f As credit = Open(Of credit)("AddCreditToACardToolStripMenuItem")
                Ctl(Of TextBox)(f, "TextBox1").Text = "9999999999999999"
                Assert.Contains("This card does not exist in our data base.", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = inactive
                Assert.Contains("This card has not been activated.", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                ' Zero is refused as not greater than 0.
                Ctl(Of TextBox)(f, "TextBox4").Text = "0"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("You must enter a numeric value greater than 0!", Dialogs.Last)
            End Sub)
        Assert.Equal(10D, CDec(Db.Value("select card_value from uwad_value where card_no=@p0", card)))
        ' The inactive card never got a value row.
        Assert.Null(Db.Value("select card_no from uwad_value where card_no=@p0", inactive))
    End Sub

    <Fact>
    Public Sub Add_points_adds_to_the_points_with_a_visit()
        Dim card As String = Db.Card(credit:=10, points:=2)
        Run(Sub()
                Dim f As pointcredit = Open(Of pointcredit)("ToolStripButton5")
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                Ctl(Of TextBox)(f, "TextBox4").Text = "7"
                Ctl(Of Button)(f, "Button1").PerformClick()
                ' 10 is the 2 points held, plus the 7 added, plus one for the visit recorded. The
                ' money value and the history are left alone.
                Assert.Equal("10", Ctl(Of TextBox)(f, "TextBox3").Text)
            End Sub)
        Assert.Equal(10D, CDec(Db.Value("select card_value from uwad_value where card_no=@p0", card)))
        Assert.Equal(0L, Db.Value("select count(*) from uwad_card_history where card_no=@p0", card))
        Assert.Equal(1L, Db.Value("select count(*) from uwad_visit where visit_card=@p0", card))
    End Sub

    <Fact>
    Public Sub Visit_shows_the_customer_and_adds_a_point()
        Dim card As String = Db.Card(points:=4, name:="Visiting Customer")
        Dim inactive As String = Db.Card(active:=False)
        Run(Sub()
                Dim f As visits = Open(Of visits)("CustomerVisitToolStripMenuItem")
                ' The menu item hands the form the logged-in user.
                Assert.Equal("admin", f.visit_user)
                Ctl(Of TextBox)(f, "TextBox1").Text = inactive
                Assert.Contains("This card has not been activated.", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                Assert.Equal("Visiting Customer", Ctl(Of TextBox)(f, "TextBox2").Text)
                Ctl(Of Button)(f, "Button1").PerformClick()
                ' 4 points plus one for the visit gives 5.
                Assert.Equal("5", Ctl(Of TextBox)(f, "TextBox3").Text)
            End Sub)
        ' The join proves that the visit row carries this card's customer id.
        Assert.Equal(1L, Db.Value("select count(*) from uwad_visit join uwad_customer on customer_id=visit_customer where visit_card=@p0 and visit_business=1", card))
    End Sub

    <Fact>
    Public Sub Find_lists_matching_customers_of_this_business()
        Dim card As String = Db.Card(name:="Findable Person")
        ' This customer of business 2 has a matching name and must not be listed.
        Db.Exec("insert into uwad_customer(customer_name,customer_card,customer_biz) values('Findable Elsewhere','6000000000000001',2)")
        Run(Sub()
                Dim f As find = Open(Of find)("ToolStripButton8")
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Please enter a name", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = "Findable"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Dim grid As DataGridView = Ctl(Of DataGridView)(f, "DataGridView1")
                ' Only one row shows, so the other business's customer was left out; the grid has
                ' Card and Status columns.
                Assert.Equal(1, grid.Rows.Count)
                Assert.Equal(card, grid.Rows(0).Cells("Card").Value)
                Assert.Equal("Active", grid.Rows(0).Cells("Status").Value)
                Ctl(Of TextBox)(f, "TextBox1").Text = "Nobody at all"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("No customer was found", Dialogs.Last)
            End Sub)
    End Sub

    <Fact>
    Public Sub Opt_in_shows_and_saves_the_choices()
        Dim card As String = Db.Card(name:="Opting Customer")
        Dim customer As Object = Db.Value("select customer_id from uwad_customer where customer_card=@p0", card)
        ' The customer starts with e-mail Yes and text No.
        Db.Exec("insert into uwad_optin(optin_customer,optin_business,optin_email,optin_txt) values(@p0,1,'Yes','No')", customer)
        Run(Sub()
                Dim f As advertising = Open(Of advertising)("EmailAndTextMessageOptinToolStripMenuItem")
                ' An inactive card has no customer, so the number is refused and Button1 then asks
                ' for a customer's card.
                Ctl(Of TextBox)(f, "TextBox1").Text = Db.Card(active:=False)
                Assert.Contains("There is no customer for this card", Dialogs.Last)
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Please enter the card number of a customer", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                ' The name goes to Label2, and the boxes show the stored Yes and No.
                Assert.Equal("Opting Customer", Ctl(Of Label)(f, "Label2").Text)
                Assert.True(Ctl(Of CheckBox)(f, "CheckBox1").Checked)
                Assert.False(Ctl(Of CheckBox)(f, "CheckBox2").Checked)
                Ctl(Of CheckBox)(f, "CheckBox1").Checked = False
                Ctl(Of CheckBox)(f, "CheckBox2").Checked = True
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        ' The choices were swapped and the count stays 1, so the existing row was updated rather
        ' than a second one added.
        Assert.Equal("No", Db.Value("select optin_email from uwad_optin where optin_customer=@p0 and optin_business=1", customer))
        Assert.Equal("Yes", Db.Value("select optin_txt from uwad_optin where optin_customer=@p0 and optin_business=1", customer))
        Assert.Equal(1L, Db.Value("select count(*) from uwad_optin"))
        ' A customer with no opt-in row gets a new one, dated today, with e-mail Yes.
        Dim fresh As String = Db.Card(name:="First Opt-in")
        Run(Sub()
                ' The advertising form opened above is reused.
                Dim f As advertising = Form1.MdiChildren.OfType(Of advertising)().Last()
                Ctl(Of TextBox)(f, "TextBox1").Text = fresh
                Ctl(Of CheckBox)(f, "CheckBox1").Checked = True
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        Assert.Equal(1L, Db.Value("select count(*) from uwad_optin join uwad_customer on customer_id=optin_customer where customer_card=@p0 and optin_email='Yes' and date(optin_date)=curdate()", fresh))
    End Sub
End Class
