Imports System.Configuration

''' <summary>The start of the program and its login, the File menu and its screens.</summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so CloseScreens runs
    ''' after every test and the next one starts with no screens open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ''' <summary>The setting as saved in the program's config file.</summary>
    Private Function saved(ByVal key As String) As String
        ' Reads the config file from disk on each call instead of using the cached
        ' ConfigurationManager.AppSettings, so it sees values that setconfig wrote during the
        ' test. A key that is not in the file makes Settings(key) return Nothing, so .Value
        ' throws.
        Return ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).AppSettings.Settings(key).Value
    End Function

    <Fact>
    Public Sub Login_at_start_opens_the_menu_for_the_user()
        Run(Sub()
                ' There are no login steps here, so this checks the state left by the admin login
                ' when the program starts: the menu is enabled and the status bar greets the user.
                Assert.True(Form1.MainMenuStrip.Enabled)
                Assert.Equal("admin", Form1.logged_in_user)
                Assert.StartsWith(" Welcome. You have logged in as: admin", Ctl(Of StatusStrip)(Form1, "StatusStrip1").Items("userlogin").Text)
            End Sub)
    End Sub

    ''' <summary>Form1_Load opens setup when BUSINESS is empty (Mono re-reads no setting in a running program).</summary>
    <Fact>
    Public Sub Setup_checks_the_business_and_saves_it()
        Dim result As DialogResult
        ' The action fills in the setup form. The two OK results then answer the two message boxes
        ' the test expects: the not-found one and the completion one.
        Dialogs.Answer(New Action(Of Form)(Sub(f)
                                               ' Business id 3 is tried first so that it fails; the
                                               ' same form is then given id 1, which succeeds.
                                               Ctl(Of TextBox)(f, "TextBox1").Text = "3"
                                               Ctl(Of TextBox)(f, "TextBox2").Text = "Main Street"
                                               Ctl(Of Button)(f, "Button1").PerformClick()
                                               Ctl(Of TextBox)(f, "TextBox1").Text = "1"
                                               Ctl(Of Button)(f, "Button1").PerformClick()
                                           End Sub), DialogResult.OK, DialogResult.OK)
        ' ShowDialog blocks, so its result is captured through the closure and checked outside
        ' Run.
        Run(Sub() result = New setup().ShowDialog())
        Assert.Equal(DialogResult.OK, result)
        Assert.Contains("Not found: Business id 3 was not found or is not active.", Dialogs.Seen)
        Assert.Contains("Setup of Enchanted Demo Store is complete", Dialogs.Last)
        ' saved re-reads the file, so these checks prove that setup wrote both values to the
        ' config file, not only to memory.
        Assert.Equal("1", saved("BUSINESS"))
        Assert.Equal("Main Street", saved("LOCATION"))
        ' On the second pass, Button2 closes the form with Cancel. LOCATION keeps the earlier
        ' value, which shows that cancelling writes nothing.
        Dialogs.Answer(New Action(Of Form)(Sub(f)
                                               Ctl(Of TextBox)(f, "TextBox1").Text = "1"
                                               Ctl(Of TextBox)(f, "TextBox2").Text = "Elsewhere"
                                               Ctl(Of Button)(f, "Button2").PerformClick()
                                           End Sub))
        Run(Sub() result = New setup().ShowDialog())
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Equal("Main Street", saved("LOCATION"))
        ' LOCATION is put back to a fixed value so that later tests read a known location.
        Run(Sub() setconfig.UpdateAppSettings("LOCATION", "Front desk"))
    End Sub

    ''' <summary>Logs out, then logs in on the login screen that opens, as the user clicks back into the window.</summary>
    Private Sub log_in_again(ByVal user As String, ByVal pass As String)
        Click("LogoutToolStripMenuItem")
        Assert.False(Form1.MainMenuStrip.Enabled)
        ' Single() fails unless logout left exactly one login child open.
        LogIn(Form1.MdiChildren.OfType(Of login)().Single(), user, pass)
        Form1.Controls.OfType(Of MdiClient)().Single().Focus()
    End Sub

    <Fact>
    Public Sub Logout_and_login_refuse_wrong_and_empty_input()
        ' A second user that the test never logs in as. The last assertion checks that its
        ' user_login is still null after all of admin's logins and logouts.
        Db.Exec("insert into uwad_users(user_name,user_password,user_business) values('resting',MD5('resting'),1)")
        Run(Sub()
                log_in_again("admin", "wrong")
                Assert.Contains("Invalid username or password", Dialogs.Last)
                Dim again As login = Form1.MdiChildren.OfType(Of login)().Single()
                ' A failed login leaves the same login form open, so it is reused for the empty
                ' and the correct attempts.
                LogIn(again, "", "")
                Assert.Contains("Please enter your username and password", Dialogs.Last)
                Assert.False(Form1.MainMenuStrip.Enabled)
                LogIn(again, "admin", "temp86admin")
                Form1.Controls.OfType(Of MdiClient)().Single().Focus()
                Assert.True(Form1.MainMenuStrip.Enabled)
                ' EXIT on the login after logout ends the program with no question; the close is kept from ending the tests.
                Dim ended As Boolean = False
                ' Records that Form1 tried to close and cancels the close so that the test process
                ' keeps running.
                Dim keep As FormClosingEventHandler = Sub(sender, e)
                                                          ended = True
                                                          e.Cancel = True
                                                      End Sub
                Click("LogoutToolStripMenuItem")
                ' Cleared so that the Empty check below proves EXIT asked no question.
                Dialogs.Clear()
                AddHandler Form1.FormClosing, keep
                Ctl(Of Button)(Form1.MdiChildren.OfType(Of login)().Single(), "Button2").PerformClick()
                ' The handler is removed at once so that later real closes of Form1 are not
                ' cancelled.
                RemoveHandler Form1.FormClosing, keep
                ' Reset after the cancelled close so that the flag does not carry into later
                ' tests.
                Form1.close_from_login = False
                Assert.True(ended)
                Assert.Empty(Dialogs.Seen)
                Form1.Controls.OfType(Of MdiClient)().Single().Focus()
                log_in_again("admin", "temp86admin")
            End Sub)
        ' This runs after Run, so every login and logout above has finished.
        Assert.Null(Db.Value("select user_login from uwad_users where user_name='resting'"))
    End Sub

    <Fact>
    Public Sub New_user_logs_in_and_changes_the_password()
        Run(Sub()
                ' The users form is reached through ConfigurationToolStripMenuItem.
                Dim f As users = Open(Of users)("ConfigurationToolStripMenuItem")
                Ctl(Of TextBox)(f, "TextBox1").Text = "clerk"
                Ctl(Of TextBox)(f, "TextBox2").Text = "first"
                ' The confirmation differs from the password, so nothing is added.
                Ctl(Of TextBox)(f, "TextBox3").Text = "other"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("do not match", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = "clerk"
                Ctl(Of TextBox)(f, "TextBox2").Text = "first"
                Ctl(Of TextBox)(f, "TextBox3").Text = "first"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("User clerk was added successfully.", Dialogs.Last)
                ' Adding the same name a second time is refused as a duplicate. The count at the
                ' end expects only one clerk row.
                Ctl(Of TextBox)(f, "TextBox1").Text = "clerk"
                Ctl(Of TextBox)(f, "TextBox2").Text = "second"
                Ctl(Of TextBox)(f, "TextBox3").Text = "second"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("It could be due to a duplicate record.", Dialogs.Last)
                log_in_again("clerk", "first")
                Assert.Equal("clerk", Form1.logged_in_user)
                Assert.True(Form1.MainMenuStrip.Enabled)
                ' ExitToolStripMenuItem opens the password form, and its first box is already
                ' filled with the logged-in user.
                Dim p As password = Open(Of password)("ExitToolStripMenuItem")
                Assert.Equal("clerk", Ctl(Of TextBox)(p, "TextBox1").Text)
                Ctl(Of TextBox)(p, "TextBox2").Text = "wrong"
                Ctl(Of TextBox)(p, "TextBox3").Text = "third"
                Ctl(Of TextBox)(p, "TextBox4").Text = "third"
                Ctl(Of Button)(p, "Button1").PerformClick()
                Assert.Contains("Your current password is not correct", Dialogs.Last)
                Ctl(Of TextBox)(p, "TextBox2").Text = "first"
                Ctl(Of TextBox)(p, "TextBox3").Text = "third"
                Ctl(Of TextBox)(p, "TextBox4").Text = "third"
                Ctl(Of Button)(p, "Button1").PerformClick()
                Assert.Contains("Your password was changed successfully.", Dialogs.Last)
                ' After the change, the old password must fail. The test then logs admin back in
                ' on the login form that stays open.
                log_in_again("clerk", "first")
                Assert.Contains("Invalid username or password", Dialogs.Last)
                LogIn(Form1.MdiChildren.OfType(Of login)().Single(), "admin", "temp86admin")
                Form1.Controls.OfType(Of MdiClient)().Single().Focus()
            End Sub)
        ' One row must match the business, the status and the hash of the final password, which
        ' proves both the refused duplicate and the password change. The expected value is a Long,
        ' which matches the count's type as returned.
        Assert.Equal(1L, Db.Value("select count(*) from uwad_users where user_name='clerk' and user_business=1 and user_status='Active' and user_password=MD5('third')"))
    End Sub

    <Fact>
    Public Sub Forgotten_password_is_mailed_and_works_once()
        ' A user with a known password that the test never uses, so only the mailed temporary
        ' password can log it in.
        Db.Exec("insert into uwad_users(user_name,user_password,user_business) values('forgetful',MD5('lost'),1)")
        Run(Sub()
                Click("LogoutToolStripMenuItem")
                Dim f As login = Form1.MdiChildren.OfType(Of login)().Single()
                Dim link As LinkLabel = Ctl(Of LinkLabel)(f, "LinkLabel1")
                ' Supplies the user name for the input box that the link opens.
                Dialogs.Answer("forgetful")
                ' LinkLabel has no public click method, so the protected OnLinkClicked is called
                ' by reflection with its first link. This raises LinkClicked as a user's click
                ' would.
                GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                Assert.Contains("A Temporary password was sent to business email address (owner@enchanted.example)", Dialogs.Last)
                ' Single() makes the test fail unless exactly one mail with this subject was sent.
                Dim mail As String = User.Mail("Requested password for user : forgetful").Single()
                ' Pulls the temporary password out of the mail body: "temp86" followed by
                ' lowercase hex digits.
                Dim temp As String = Text.RegularExpressions.Regex.Match(mail, "temp86[0-9a-f]+").Value
                LogIn(f, "forgetful", temp)
                Assert.Contains("Please make sure to change your password", Dialogs.Last)
                Form1.Controls.OfType(Of MdiClient)().Single().Focus()
                Assert.Equal("forgetful", Form1.logged_in_user)
                ' Admin is logged back in so that later tests start as admin.
                log_in_again("admin", "temp86admin")
            End Sub)
    End Sub

    <Fact>
    Public Sub Account_update_saves_the_business_and_refuses_a_bad_email()
        Run(Sub()
                ' The profile form loads the business name and email from the database when it
                ' opens.
                Dim f As profile = Open(Of profile)("AccountUpdateToolStripMenuItem")
                Assert.Equal("Enchanted Demo Store", Ctl(Of TextBox)(f, "TextBox1").Text)
                Assert.Equal("owner@enchanted.example", Ctl(Of TextBox)(f, "TextBox2").Text)
                ' The refused address must leave the stored email unchanged.
                Ctl(Of TextBox)(f, "TextBox2").Text = "owner at example"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("invalid e-mail address", Dialogs.Last)
                Assert.Equal("owner@enchanted.example", Db.Value("select bus_email from uwad_business where bus_id=1"))
                Ctl(Of TextBox)(f, "TextBox2").Text = "owner@enchanted.example"
                Ctl(Of TextBox)(f, "TextBox3").Text = "5555550199"
                Ctl(Of Button)(f, "Button1").PerformClick()
            End Sub)
        ' Checked after Run so that the final save has finished.
        Assert.Contains("Your account was updated successfully.", Dialogs.Last)
        Assert.Equal("5555550199", Db.Value("select bus_phone from uwad_business where bus_id=1"))
    End Sub

    <Fact>
    Public Sub Gift_card_digits_saves_the_card_length()
        ' Answers in order: "12" for the input box, OK for the settings message and No for the
        ' exit question, so the program keeps running.
        Dialogs.Answer("12", DialogResult.OK, DialogResult.No)
        Run(Sub() Click("GiftCardDigitsToolStripMenuItem"))
        ' Seen(1) is the second dialog, the one that follows the input box.
        Assert.StartsWith("Setup: Program Settings Changed successfully", Dialogs.Seen(1))
        Assert.Equal("Close: Are you sure you want to exit?", Dialogs.Last)
        Assert.Equal("12", saved("CARDS"))
        ' CARDS is put back to 16 for later tests.
        Run(Sub() setconfig.UpdateAppSettings("CARDS", "16"))
    End Sub
End Class
