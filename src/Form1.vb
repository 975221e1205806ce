Imports TwitterVB2
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Net
Imports System.Configuration

Public Class Form1
    ''' <summary>
    ''' Each setting is read once from appSettings when the form instance is created. A missing key
    ''' yields Nothing, and values written later through setconfig are not seen until the program
    ''' starts again. BUSINESS feeds the setup check in Form1_Load, the history insert in
    ''' cancel_card and the offers page query string.
    ''' </summary>
    Dim BUSINESS As String = System.Configuration.ConfigurationManager.AppSettings("BUSINESS")
    Dim LOCATIONS As String = System.Configuration.ConfigurationManager.AppSettings("LOCATION")
    Dim TWITOATHTOKEN As String = System.Configuration.ConfigurationManager.AppSettings("TWITOATHTOKEN")
    Dim TWITOATHSECRET As String = System.Configuration.ConfigurationManager.AppSettings("TWITOATHSECRET")
    Dim TWITKEY As String = System.Configuration.ConfigurationManager.AppSettings("TWITKEY")
    Dim TWITSECRET As String = System.Configuration.ConfigurationManager.AppSettings("TWITSECRET")
    ''' <summary>
    ''' Holds the value from trial.check_registered(), filled in Form1_GotFocus. The admin-only
    ''' actions compare it case-insensitively with "admin", so until focus has been received once it
    ''' is Nothing and those actions are refused.
    ''' </summary>
    Dim myuser As String = Nothing
    ''' <summary>
    ''' When True, Form1_FormClosing skips the exit confirmation. The FormClosed handler attached in
    ''' LogoutToolStripMenuItem_Click also reads it to decide whether the main window should close.
    ''' </summary>
    Public close_from_login As Boolean = False
    ''' <summary>
    ''' Nothing in this class assigns it. It is shown in the welcome text and handed to child forms
    ''' as the acting user for card, credit, charge, points and visit work.
    ''' </summary>
    Public logged_in_user As String = Nothing
    Public myBuildInfo As System.Diagnostics.FileVersionInfo
    ''' <summary>
    ''' Scans the command line before the designer controls exist, so an uninstall request can end
    ''' the process without building the UI. The field initializers above have already run by the
    ''' time this body starts.
    ''' </summary>
    Public Sub New()

        Dim s As String
        Dim args() As String = System.Environment.GetCommandLineArgs()
        s = Nothing
        Dim KILL As Boolean = False
        ' The first element is the executable path, which does not match "/u", so only a real
        ' switch triggers the branch.
        For Each s In args

            ' The key part is lowercased, so "/U=..." and "/u=..." both match. The text after the
            ' first "=" is taken as the installer package path.
            If s.Split("=")(0).ToLower = "/u" Then
                Dim WhR As MsgBoxResult = MessageBox.Show("Are you sure you want to uninstall Enchanted Gift Cards from your computer?", "UNINSTALL", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                ' No is the default button. Declining sets KILL, so the program quits below rather
                ' than opening normally.
                If WhR = DialogResult.No Then
                    KILL = True
                    Exit For
                End If

                KILL = False
                Dim msipath As String = s.Split("=")(1)
                Dim mydir As String
                Dim MyProcInfo As ProcessStartInfo
                mydir = Environment.GetFolderPath(Environment.SpecialFolder.System)
                ' For the argument /u=C:\pkg\setup.msi this runs msiexec.exe from the Windows
                ' system folder with /x "C:\pkg\setup.msi". That asks Windows Installer to remove
                ' that package.
                MyProcInfo = New ProcessStartInfo(mydir & "\msiexec.exe", "/x """ & msipath & """")

                Process.Start(MyProcInfo)
                Me.Close()

                ' After requesting exit, a web page is opened in the default browser. End then
                ' terminates the process at once, so the rest of the constructor and
                ' InitializeComponent never run.
                Application.Exit()
                System.Diagnostics.Process.Start("http://enchantedgiftcards.example")
                End

            End If

        Next

        ' Reached only when the user declined the uninstall. Which exit call is used depends on
        ' whether a message loop is already running.
        If KILL = True Then
            If Application.MessageLoop Then
                ' WinForms app
                Application.Exit()
            Else
                ' Console app
                System.Environment.Exit(1)
            End If
        End If

        InitializeComponent()


    End Sub
    ''' <summary>
    ''' Closing normally asks for confirmation. close_from_login marks closes that the setup or
    ''' login flow has already decided on, so no prompt is shown for them.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If close_from_login = True Then

            e.Cancel = False
        Else
            If MessageBox.Show("Are you sure you want to exit?", "Close", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                e.Cancel = False
                ' Each MDI child is closed explicitly once the user confirms, so its own closing
                ' logic runs before the main window goes away.
                For Each window As Form In Me.MdiChildren
                    window.Close()
                Next window
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Wired both through Handles and, in set_back, to the MdiClient's GotFocus. It therefore runs
    ''' whenever the main window or its client area gains focus, and this is where the menu is
    ''' switched back on after a login.
    ''' </summary>
    Private Sub Form1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' Both guard branches do nothing. While form_open is set (the logout handler sets it while
        ' the login child is shown), or while check_registered returns Nothing, the menu stays as
        ' it is.
        If StringFunctions.form_open Then
        ElseIf trial.check_registered() Is Nothing Then
        Else

            userlogin.Text = " Welcome. You have logged in as: " & logged_in_user & " At location: " & LOCATIONS
            MenuStrip1.Enabled = True
            ' check_registered is called a second time here. Its result becomes myuser, which the
            ' admin checks use.
            myuser = trial.check_registered()


        End If
    End Sub

    ''' <summary>
    ''' Order matters here. First the MDI client is styled and hooked. Then either the setup dialog
    ''' runs (no BUSINESS configured) or the login dialog runs. Only after that are the title, menu
    ''' state and tweet button set. Any exception in these steps ends in the single generic Error
    ''' 111 message.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        set_back()

        Try

            ' In Visual Basic a Nothing string compares equal to "", so a missing key and an empty
            ' value both lead to setup.
            If BUSINESS Is Nothing Or BUSINESS = "" Then
                Dim setup As New setup
                Dim setup_p As DialogResult
                setup_p = setup.ShowDialog()
                ' Setup is followed by a close in both cases. On OK, close_from_login suppresses
                ' the exit prompt; otherwise FormClosing still asks the user. Me.Close does not
                ' leave this method, so the lines after the If still run.
                If setup_p = Windows.Forms.DialogResult.OK Then
                    close_from_login = True
                    Me.Close()
                Else
                    Me.Close()
                End If
            Else
                login()
            End If
            myBuildInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath)


            Me.Text = "Enchanted Gift Cards - Gift Card, Loyalty Program, Rewards Points System ( version: " + myBuildInfo.FileVersion.ToString + ")"
            ' BUSINESS is a string compared with the number 4, so Visual Basic converts it to a
            ' number for the test. For that value only activateoption is enabled and the File menu
            ' is disabled; for any other value it is the reverse.
            If BUSINESS = 4 Then
                activateoption.Enabled = True
                FileToolStripMenuItem.Enabled = False
            Else
                activateoption.Enabled = False
                FileToolStripMenuItem.Enabled = True
            End If
            ' Without both stored OAuth values the button only gets a hint text; with both it is
            ' enabled. ToolStripButton10_Click_1 still routes to set_my_tweet when either value is
            ' missing.
            If TWITOATHTOKEN = "" Or TWITOATHTOKEN Is Nothing Or TWITOATHSECRET = "" Or TWITOATHSECRET Is Nothing Then
                ToolStripButton10.ToolTipText = "Connect your Software to Twitter and Tweet driectly from here."
            Else
                ToolStripButton10.Enabled = True
            End If


        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 111", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the login dialog modally. Any result other than OK closes the main window, which goes
    ''' through the FormClosing prompt unless close_from_login has been set.
    ''' </summary>
    Private Sub login()

        Dim login As New login

        If login.ShowDialog() = Windows.Forms.DialogResult.OK Then
            userlogin.Text = " Logged in "


        Else
            Me.Close()
        End If
    End Sub
    Private Sub AddNewOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New newoffers
        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub EditOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditOfferToolStripMenuItem.Click
        Dim myform As New manageoffers
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub ActivateACardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateACardToolStripMenuItem.Click

        Dim myform As New cards
        myform.acting_user = logged_in_user
        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub CancelACardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelACardToolStripMenuItem.Click

        cancellation()
    End Sub
    ''' <summary>
    ''' Prompts for a card number, checks that it exists, asks for confirmation, then hands off to
    ''' cancel_card. Failures in the lookup show Error 214; failures in the update are reported by
    ''' cancel_card as Error 213.
    ''' </summary>
    Private Sub cancellation()
        Try
            Dim cn As String = Nothing
            ' InputBox returns "" when cancelled, so a cancelled prompt is looked up as an empty
            ' card number.
            cn = InputBox("Please enter card number:", "Cancel")
            ' A True result is taken to mean the card row exists. The number passes through
            ' sql_text before being placed between the quotes.
            If enchanted.dbase.logininfo("select * from uwad_cards where card_no='" & sql_text(cn) & "'") = True Then
                Dim whatR As MsgBoxResult = MessageBox.Show("Are you sure you want to cancel this card?", "Cancel", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If whatR = DialogResult.Yes Then
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    ' The wait cursor surrounds only cancel_card. The default cursor comes back
                    ' after the call returns, because cancel_card catches its own errors.
                    cancel_card(cn)
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                Else

                End If

            Else
                MessageBox.Show("Card number was not found in our data base!", "Not found", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub

            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 214", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Escapes text for placement inside single quotes by doubling each backslash and each single
    ''' quote. For example, O'Neil\A becomes O''Neil\\A. Nothing is returned unchanged, and
    ''' concatenating Nothing into a string adds no characters.
    ''' </summary>
    Private Function sql_text(ByVal value As String) As String
        If value Is Nothing Then
            Return Nothing
        End If
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Deactivates a card. Only when the update touched at least one row does it write a CANCEL row
    ''' to uwad_card_history with the user, business, current time and an amount of 0. If no row was
    ''' touched, no message is shown at all.
    ''' </summary>
    Private Sub cancel_card(ByVal cn As String)
        Try
            Dim stat As String = Nothing

            stat = "update uwad_cards set card_status='Inactive' where card_no='" & sql_text(cn) & "'"

            ' The return value of ActionRecord is treated as the number of affected rows, so the
            ' history row and success message depend on it being above zero.
            If enchanted.dbase.ActionRecord(stat) > 0 Then
                ' BUSINESS is placed in the values list without quotes, unlike the text columns.
                ' The timestamp uses a fixed 24-hour year-month-day pattern rather than the
                ' default date string.
                enchanted.dbase.ActionRecord("insert into uwad_card_history(card_no,card_action,card_user,card_business,card_date,card_amount) values('" & sql_text(cn) & "','CANCEL','" & sql_text(logged_in_user) & "'," & BUSINESS & ",'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "',0)")
                MessageBox.Show("Card number " & cn & " was cancelled successfully.", "Cancellation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 213", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurationToolStripMenuItem.Click
        Try

            Dim myform As New users
            myform.MdiParent = Me
            myform.Show()
        Catch ex As Exception
            MessageBox.Show("Add User Module: " + ex.Message, "Error 100", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        userlogin.Text = "login"
        MenuStrip1.Enabled = False
        StringFunctions.form_open = True
        For Each window As Form In Me.MdiChildren
            window.Close()
        Next window

        Dim log As New login

        log.MdiParent = Me
        log.Show()
        StringFunctions.form_open = True
    End Sub

    ''' <summary>
    ''' Despite the menu item's name, this opens the password form as an MDI child with the current
    ''' user name already filled in.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim myform As New password
        myform.TextBox1.Text = logged_in_user
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New users
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If LCase(myuser) = "admin" Then


            Dim myform As New profile
            myform.MdiParent = Me
            myform.Show()
        Else
            MessageBox.Show("Only Administartion can update business profile.", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If
    End Sub



    Private Sub FindCardNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCardNumberToolStripMenuItem.Click

        Dim myform As New find
        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub AddCreditToACardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddCreditToACardToolStripMenuItem.Click
        Try


        Dim myform As New credit
        myform.credit_user = logged_in_user
        myform.MdiParent = Me
        myform.Show()
        Catch ex As Exception
            MessageBox.Show("Add credit Error : " + ex.Message, "Error 300", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub AccountUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountUpdateToolStripMenuItem.Click
        Try
            Dim myform As New profile
            myform.MdiParent = Me
            myform.Show()
        Catch ex As Exception
            MessageBox.Show("Account Update : " + ex.Message, "Error 102", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Admin gate: myuser must equal "admin" in any letter case, so "Admin" passes. Any other
    ''' value, including Nothing before the first focus event, shows Access Denied.
    ''' </summary>
    Private Sub DonorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonorsToolStripMenuItem.Click
        If LCase(myuser) = "admin" Then

            Dim myform As New donors
            myform.MdiParent = Me
            myform.Show()
        Else
            MessageBox.Show("Only Administartion can use this offer.", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Walks the form's controls to find the MdiClient that hosts the child windows, styles it and
    ''' hooks its focus event. Exit For stops after the first match, since an MDI container has a
    ''' single client area.
    ''' </summary>
    Private Sub set_back()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MdiClient Then
                'Change the MdiClient control back color.
                ctl.BackColor = Color.FromArgb(0, 51, 102)
                ctl.BackgroundImage = My.Resources.logo
                ' Under Mono the MdiClient takes the focus that Windows gives the form itself.
                AddHandler ctl.GotFocus, AddressOf Form1_GotFocus
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Runs the PIN-based OAuth authorization. It builds an authorization link from the consumer
    ''' key and secret, opens it in the browser and asks for the PIN. On successful validation it
    ''' stores the access token and secret in the app settings.
    ''' </summary>
    Private Sub set_my_tweet()

        Dim tw As New TwitterVB2.TwitterAPI
        Dim urL As String = tw.GetAuthorizationLink(TWITKEY, TWITSECRET)
        Dim pin As String = Nothing

        Dim done As Boolean = False
        Try
            MessageBox.Show("You are being sent to Twitter website in order to authorize your softwar to post your tweets." & vbCrLf & " Please click on the ALLOW button to receive a pin number." & vbCrLf & "then close your browser and enter the pin.", "Authorization", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)


            Process.Start(urL)
            pin = InputBox("Please enter your twitter pin:")
            ' Only after ValidatePIN returns True are the token values read from the same
            ' TwitterAPI instance and saved.
            done = tw.ValidatePIN(pin)
            If done = True Then
                Dim tok As String = tw.OAuth_Token
                Dim secret_tok As String = tw.OAuth_TokenSecret
                setconfig.UpdateAppSettings("TWITOATHTOKEN", tok)
                setconfig.UpdateAppSettings("TWITOATHSECRET", secret_tok)

                ' The form's fields were read at construction, so the new tokens take effect only
                ' after a restart. Until then the tweet button still runs this flow.
                MessageBox.Show("Twitter setup successful.Please restart the software in order for changes to take place.", "Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                MessageBox.Show("You have entered an invalid pin. Please try again.", "Invalid Pin", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If LCase(myuser) = "admin" Then

            Dim myform As New donors
            myform.MdiParent = Me
            myform.Show()
        Else
            MessageBox.Show("Only Administartion can use this offer.", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New manageoffers
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub EmailAndTextMessageOptinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailAndTextMessageOptinToolStripMenuItem.Click
        Dim myform As New advertising
        myform.MdiParent = Me
        myform.Show()
    End Sub


    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New summary
        myform.MdiParent = Me
        myform.Show()
    End Sub

    ''' <summary>
    ''' Logs out in place by clearing the label, disabling the menu and closing every MDI child. It
    ''' then shows the login form as a non-modal child. form_open keeps Form1_GotFocus from
    ''' re-enabling the menu while the login form is open.
    ''' </summary>
    Private Sub LogoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoutToolStripMenuItem.Click
        userlogin.Text = "login"
        MenuStrip1.Enabled = False
        StringFunctions.form_open = True
        For Each window As Form In Me.MdiChildren
            window.Close()
        Next window

        Dim log As New login

        log.MdiParent = Me
        ' When the login child closes with close_from_login set, the main window closes too.
        ' FormClosing then skips its prompt because of the same flag.
        AddHandler log.FormClosed, Sub() If close_from_login Then Me.Close()
        log.Show()
        StringFunctions.form_open = True
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Assigning a DateTime to Text converts it with the current culture's date and time format
        ' on every tick.
        ToolStripStatusLabel1.Text = DateTime.Now
    End Sub

    Private Sub ToolStripStatusLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel3.Click
        Try

            ' Any failure to start the browser is swallowed, so the click then does nothing.
            Process.Start("http://norbetor.example")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Forms that record who did the work (visits, cards, credit, charge, points) get
    ''' logged_in_user set before Show. The other forms are opened as plain MDI children.
    ''' </summary>
    Private Sub CustomerVisitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerVisitToolStripMenuItem.Click

        Dim myform As New visits
        myform.visit_user = logged_in_user
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub CustomerListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerListToolStripMenuItem.Click
        Dim myform As New customers

        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try


        Dim myform As New summary
        myform.MdiParent = Me
        myform.Show()
        Catch ex As Exception
            MessageBox.Show("Error in Customer Card Report: " + ex.Message, "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub




    Private Sub OffersStatisticsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try


        Dim myform As New offers
        myform.MdiParent = Me
        myform.Show()
        Catch ex As Exception
            MessageBox.Show("Offers Stat Error: " + ex.Message, "Error 400", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageBox.Show("Offer Center " & vbCrLf & vbCrLf & " 100 Example Street " & vbCrLf & vbCrLf & " Springfield, ST 00000 " & vbCrLf & vbCrLf & " Phone: (555)555-0100 " & vbCrLf & vbCrLf & " E-mail: info@offers.example ", "Contact Us", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New webshow
        myform.webpage = "http://offers.example/help.html"
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub SwitchBusinessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SeeOffersOnTheWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeeOffersOnTheWebToolStripMenuItem.Click

        Dim myform As New webshow
        ' The configured BUSINESS value is appended as the biz query parameter of the page shown
        ' in webshow.
        myform.webpage = "http://offers.example/pager.php?biz=" & BUSINESS

        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub ChargeACardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeACardToolStripMenuItem.Click
        Dim myform As New charge
        myform.card_user = logged_in_user
        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New cards
        myform.acting_user = logged_in_user
        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New charge
        myform.card_user = logged_in_user
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myform As New credit
            myform.credit_user = logged_in_user
            myform.MdiParent = Me
            myform.Show()
        Catch ex As Exception
            MessageBox.Show("Add credit Error : " + ex.Message, "Error 300", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cancellation()
    End Sub

    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myform As New find
        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub ToolStripButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim visit_form As New visits
        visit_form.visit_user = logged_in_user
        visit_form.MdiParent = Me
        visit_form.Show()
    End Sub

    Private Sub AddANewCardToDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddANewCardToDatabaseToolStripMenuItem.Click
        Dim add_cards As New addcard
        add_cards.MdiParent = Me
        add_cards.Show()
    End Sub

    ''' <summary>
    ''' Stores the card-number length in the CARDS setting. CByte accepts whole numbers from 0 to
    ''' 255, so typing 16 saves "16". Text, a cancelled prompt or a value such as 300 throws, and
    ''' the empty catch ignores it. A value of 0 is skipped by the check below.
    ''' </summary>
    Private Sub GiftCardDigitsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GiftCardDigitsToolStripMenuItem.Click
        Try
            Dim digits As Byte = CByte(InputBox("Enter number of digits in your gift card numbers:", "Gift Card Number Length"))
            If digits > 0 Then
                setconfig.UpdateAppSettings("CARDS", CStr(digits))
                MessageBox.Show("Program Settings Changed successfully. In order to apply changes please exit program and run it again.", "Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' After saving, the main window is closed so the user restarts. This close still
                ' goes through the FormClosing confirmation.
                Me.DialogResult = Windows.Forms.DialogResult.OK

                Me.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ContactNorbetorLLCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactNorbetorLLCToolStripMenuItem.Click
        Dim contact_us As New contact

        contact_us.MdiParent = Me
        contact_us.Show()
    End Sub

    Private Sub UsersManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersManualToolStripMenuItem.Click
        Try
            Process.Start("http://enchantedgiftcards.example/manual.html")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub AboutEnchantedGiftCardsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutEnchantedGiftCardsToolStripMenuItem.Click
        Dim about As New aboutenchanted
        about.MdiParent = Me
        about.Show()
    End Sub

    Private Sub ChargePointsFromACardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargePointsFromACardToolStripMenuItem.Click
        Dim cha As New chargepoint
        cha.card_user = logged_in_user
        cha.MdiParent = Me
        cha.Show()
    End Sub

    Private Sub AddRewardsPointsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddRewardsPointsToolStripMenuItem.Click
        Try
            Dim myform As New pointcredit
            myform.credit_user = logged_in_user
            myform.MdiParent = Me
            myform.Show()
        Catch ex As Exception
            MessageBox.Show("Add Rewards Points Error : " + ex.Message, "Error 300", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim add_cards As New addcard
        add_cards.MdiParent = Me
        add_cards.Show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Dim myform As New cards
        myform.acting_user = logged_in_user
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            Dim myform As New credit
            myform.credit_user = logged_in_user
            myform.MdiParent = Me
            myform.Show()
        Catch ex As Exception
            MessageBox.Show("Add credit Error : " + ex.Message, "Error 300", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim chare As New charge
        chare.card_user = logged_in_user
        chare.MdiParent = Me
        chare.Show()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            Dim myform As New pointcredit
            myform.credit_user = logged_in_user
            myform.MdiParent = Me
            myform.Show()
        Catch ex As Exception
            MessageBox.Show("Add Rewards Points Error : " + ex.Message, "Error 300", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ToolStripButton6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim cha As New chargepoint
        cha.card_user = logged_in_user
        cha.MdiParent = Me
        cha.Show()
    End Sub

    Private Sub ToolStripButton7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim visit_form As New visits
        visit_form.visit_user = logged_in_user
        visit_form.MdiParent = Me
        visit_form.Show()
    End Sub

    Private Sub ToolStripButton8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim myform As New find
        myform.MdiParent = Me
        myform.Show()

    End Sub

    Private Sub ToolStripButton9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens setup modally. The menu entry is enabled only when BUSINESS was 4 at load.
    ''' </summary>
    Private Sub activateoption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activateoption.Click
        Dim myform As New setup
        myform.ShowDialog()
    End Sub

    Private Sub AddNewOfferToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewOfferToolStripMenuItem.Click
        Dim myform As New newoffers
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub CurrentOffersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentOffersToolStripMenuItem.Click
        Dim myform As New offers
        myform.MdiParent = Me
        myform.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        set_my_tweet()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Dim myform As New newoffers
        myform.MdiParent = Me
        myform.Show()
    End Sub

    ''' <summary>
    ''' A twitter form object is created on every click, but it is shown only when both stored OAuth
    ''' values exist. Otherwise set_my_tweet runs the authorization flow instead.
    ''' </summary>
    Private Sub ToolStripButton10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click


        Dim twit As New twitter
        If TWITOATHTOKEN = "" Or TWITOATHTOKEN Is Nothing Or TWITOATHSECRET = "" Or TWITOATHSECRET Is Nothing Then
            set_my_tweet()
        Else
            twit.MdiParent = Me
            twit.Show()

        End If
    End Sub

    Private Sub CustomerStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerStatementToolStripMenuItem.Click
        Dim myform As New statement
        myform.MdiParent = Me
        myform.Show()
    End Sub
End Class
