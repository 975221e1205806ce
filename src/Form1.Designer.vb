<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.AccountUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.GiftCardDigitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CardProcessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddANewCardToDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateACardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddCreditToACardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargeACardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddRewardsPointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChargePointsFromACardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelACardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindCardNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerVisitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailAndTextMessageOptinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewOfferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentOffersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditOfferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeeOffersOnTheWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactNorbetorLLCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutEnchantedGiftCardsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.activateoption = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.userlogin = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.White
        Me.MenuStrip1.Enabled = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CardProcessToolStripMenuItem, Me.OffersToolStripMenuItem, Me.ReportToolStripMenuItem, Me.SupportToolStripMenuItem, Me.activateoption})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(847, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigurationToolStripMenuItem, Me.ExitToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStripMenuItem2, Me.ToolStripSeparator11, Me.AccountUpdateToolStripMenuItem, Me.ToolStripSeparator8, Me.GiftCardDigitsToolStripMenuItem, Me.ToolStripSeparator9, Me.LogoutToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ConfigurationToolStripMenuItem.Text = "Add New User"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ExitToolStripMenuItem.Text = "Change Password"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(170, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem2.Text = "Connect to Twitter"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(170, 6)
        '
        'AccountUpdateToolStripMenuItem
        '
        Me.AccountUpdateToolStripMenuItem.Name = "AccountUpdateToolStripMenuItem"
        Me.AccountUpdateToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.AccountUpdateToolStripMenuItem.Text = "Account Update"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(170, 6)
        '
        'GiftCardDigitsToolStripMenuItem
        '
        Me.GiftCardDigitsToolStripMenuItem.Name = "GiftCardDigitsToolStripMenuItem"
        Me.GiftCardDigitsToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.GiftCardDigitsToolStripMenuItem.Text = "Gift Card Digits"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(170, 6)
        '
        'LogoutToolStripMenuItem
        '
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.LogoutToolStripMenuItem.Text = "Logout"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'CardProcessToolStripMenuItem
        '
        Me.CardProcessToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddANewCardToDatabaseToolStripMenuItem, Me.ActivateACardToolStripMenuItem, Me.ToolStripSeparator1, Me.AddCreditToACardToolStripMenuItem, Me.ChargeACardToolStripMenuItem, Me.ToolStripSeparator3, Me.AddRewardsPointsToolStripMenuItem, Me.ChargePointsFromACardToolStripMenuItem, Me.ToolStripSeparator2, Me.CancelACardToolStripMenuItem, Me.FindCardNumberToolStripMenuItem, Me.CustomerVisitToolStripMenuItem, Me.EmailAndTextMessageOptinToolStripMenuItem})
        Me.CardProcessToolStripMenuItem.Name = "CardProcessToolStripMenuItem"
        Me.CardProcessToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.CardProcessToolStripMenuItem.Text = "Card Process"
        '
        'AddANewCardToDatabaseToolStripMenuItem
        '
        Me.AddANewCardToDatabaseToolStripMenuItem.Name = "AddANewCardToDatabaseToolStripMenuItem"
        Me.AddANewCardToDatabaseToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.AddANewCardToDatabaseToolStripMenuItem.Text = "Add a New Card To Database"
        '
        'ActivateACardToolStripMenuItem
        '
        Me.ActivateACardToolStripMenuItem.Name = "ActivateACardToolStripMenuItem"
        Me.ActivateACardToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ActivateACardToolStripMenuItem.Text = "Activate a Card"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'AddCreditToACardToolStripMenuItem
        '
        Me.AddCreditToACardToolStripMenuItem.Name = "AddCreditToACardToolStripMenuItem"
        Me.AddCreditToACardToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.AddCreditToACardToolStripMenuItem.Text = "Add Credit to a Card"
        '
        'ChargeACardToolStripMenuItem
        '
        Me.ChargeACardToolStripMenuItem.Name = "ChargeACardToolStripMenuItem"
        Me.ChargeACardToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ChargeACardToolStripMenuItem.Text = "Charge Credit from a  Card"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(225, 6)
        '
        'AddRewardsPointsToolStripMenuItem
        '
        Me.AddRewardsPointsToolStripMenuItem.Name = "AddRewardsPointsToolStripMenuItem"
        Me.AddRewardsPointsToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.AddRewardsPointsToolStripMenuItem.Text = "Add Rewards Points"
        '
        'ChargePointsFromACardToolStripMenuItem
        '
        Me.ChargePointsFromACardToolStripMenuItem.Name = "ChargePointsFromACardToolStripMenuItem"
        Me.ChargePointsFromACardToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ChargePointsFromACardToolStripMenuItem.Text = "Charge Rewards Points"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'CancelACardToolStripMenuItem
        '
        Me.CancelACardToolStripMenuItem.Name = "CancelACardToolStripMenuItem"
        Me.CancelACardToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CancelACardToolStripMenuItem.Text = "Cancel a Card"
        '
        'FindCardNumberToolStripMenuItem
        '
        Me.FindCardNumberToolStripMenuItem.Name = "FindCardNumberToolStripMenuItem"
        Me.FindCardNumberToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.FindCardNumberToolStripMenuItem.Text = "Find Card Number"
        '
        'CustomerVisitToolStripMenuItem
        '
        Me.CustomerVisitToolStripMenuItem.Name = "CustomerVisitToolStripMenuItem"
        Me.CustomerVisitToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CustomerVisitToolStripMenuItem.Text = "Customer Visit"
        '
        'EmailAndTextMessageOptinToolStripMenuItem
        '
        Me.EmailAndTextMessageOptinToolStripMenuItem.Name = "EmailAndTextMessageOptinToolStripMenuItem"
        Me.EmailAndTextMessageOptinToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.EmailAndTextMessageOptinToolStripMenuItem.Text = "Email and Text Message Opt-in"
        '
        'OffersToolStripMenuItem
        '
        Me.OffersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewOfferToolStripMenuItem, Me.CurrentOffersToolStripMenuItem, Me.EditOfferToolStripMenuItem, Me.SeeOffersOnTheWebToolStripMenuItem})
        Me.OffersToolStripMenuItem.Name = "OffersToolStripMenuItem"
        Me.OffersToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.OffersToolStripMenuItem.Text = "Offers"
        '
        'AddNewOfferToolStripMenuItem
        '
        Me.AddNewOfferToolStripMenuItem.Name = "AddNewOfferToolStripMenuItem"
        Me.AddNewOfferToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AddNewOfferToolStripMenuItem.Text = "Add New Offer"
        '
        'CurrentOffersToolStripMenuItem
        '
        Me.CurrentOffersToolStripMenuItem.Name = "CurrentOffersToolStripMenuItem"
        Me.CurrentOffersToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.CurrentOffersToolStripMenuItem.Text = "Current Offers"
        '
        'EditOfferToolStripMenuItem
        '
        Me.EditOfferToolStripMenuItem.Name = "EditOfferToolStripMenuItem"
        Me.EditOfferToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.EditOfferToolStripMenuItem.Text = "Manage Offers"
        '
        'SeeOffersOnTheWebToolStripMenuItem
        '
        Me.SeeOffersOnTheWebToolStripMenuItem.Name = "SeeOffersOnTheWebToolStripMenuItem"
        Me.SeeOffersOnTheWebToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SeeOffersOnTheWebToolStripMenuItem.Text = "See Offers on the Web"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.CustomerListToolStripMenuItem, Me.CustomerStatementToolStripMenuItem, Me.DonorsToolStripMenuItem})
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportToolStripMenuItem.Text = "Reports"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItem1.Text = "Cards Summary Report"
        '
        'CustomerListToolStripMenuItem
        '
        Me.CustomerListToolStripMenuItem.Name = "CustomerListToolStripMenuItem"
        Me.CustomerListToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.CustomerListToolStripMenuItem.Text = "Customer List"
        '
        'CustomerStatementToolStripMenuItem
        '
        Me.CustomerStatementToolStripMenuItem.Name = "CustomerStatementToolStripMenuItem"
        Me.CustomerStatementToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.CustomerStatementToolStripMenuItem.Text = "Customer Statement"
        '
        'DonorsToolStripMenuItem
        '
        Me.DonorsToolStripMenuItem.Name = "DonorsToolStripMenuItem"
        Me.DonorsToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DonorsToolStripMenuItem.Text = "Donors and Donations"
        '
        'SupportToolStripMenuItem
        '
        Me.SupportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactNorbetorLLCToolStripMenuItem, Me.UsersManualToolStripMenuItem, Me.AboutEnchantedGiftCardsToolStripMenuItem})
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SupportToolStripMenuItem.Text = "Support"
        '
        'ContactNorbetorLLCToolStripMenuItem
        '
        Me.ContactNorbetorLLCToolStripMenuItem.Name = "ContactNorbetorLLCToolStripMenuItem"
        Me.ContactNorbetorLLCToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ContactNorbetorLLCToolStripMenuItem.Text = "Contact Norbetor LLC"
        '
        'UsersManualToolStripMenuItem
        '
        Me.UsersManualToolStripMenuItem.Name = "UsersManualToolStripMenuItem"
        Me.UsersManualToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.UsersManualToolStripMenuItem.Text = "User's Manual"
        '
        'AboutEnchantedGiftCardsToolStripMenuItem
        '
        Me.AboutEnchantedGiftCardsToolStripMenuItem.Name = "AboutEnchantedGiftCardsToolStripMenuItem"
        Me.AboutEnchantedGiftCardsToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AboutEnchantedGiftCardsToolStripMenuItem.Text = "About Enchanted Gift Cards"
        '
        'activateoption
        '
        Me.activateoption.Name = "activateoption"
        Me.activateoption.Size = New System.Drawing.Size(139, 20)
        Me.activateoption.Text = "Activate Your Software"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.userlogin, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 628)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(847, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'userlogin
        '
        Me.userlogin.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.userlogin.Name = "userlogin"
        Me.userlogin.Size = New System.Drawing.Size(34, 17)
        Me.userlogin.Text = "login"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToolStripStatusLabel3.IsLink = True
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(793, 17)
        Me.ToolStripStatusLabel3.Spring = True
        Me.ToolStripStatusLabel3.Text = "Copyright©2009 - 2012 NORBETOR, LLC."
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator12, Me.ToolStripButton11, Me.ToolStripButton10, Me.ToolStripSeparator4, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator5, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripSeparator10, Me.ToolStripButton9})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(847, 79)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.addnewcard
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(68, 76)
        Me.ToolStripButton1.Text = "Add New Card"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.newaccount
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(76, 76)
        Me.ToolStripButton2.Text = "New Account"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 79)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.new_offer
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(68, 76)
        Me.ToolStripButton11.Text = "Add New Offer"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.twitter_logo_1
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(52, 76)
        Me.ToolStripButton10.Text = "Tweet a Message"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 79)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.addcredit
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(68, 76)
        Me.ToolStripButton3.Text = "Add Credit"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.charge_cash
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(68, 76)
        Me.ToolStripButton4.Text = "Charge Credit"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 79)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.addpoints
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(68, 76)
        Me.ToolStripButton5.Text = "Add Rewards Points"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.remove_points
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(68, 76)
        Me.ToolStripButton6.Text = "Remove Rewards Points"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 79)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.submitvisit
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(76, 76)
        Me.ToolStripButton7.Text = "Submit Visit"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.search_user
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(68, 76)
        Me.ToolStripButton8.Text = "Find a Customer"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 79)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.shutdown
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(52, 76)
        Me.ToolStripButton9.Text = "Close and Exit"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.logo
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(847, 650)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Form1"
        Me.Text = "Enchanted Gift Cards - Smart Gift and Reward Processing"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents userlogin As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CardProcessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargeACardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddCreditToACardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelACardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AccountUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindCardNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CustomerVisitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActivateACardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddANewCardToDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GiftCardDigitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactNorbetorLLCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutEnchantedGiftCardsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChargePointsFromACardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddRewardsPointsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents activateoption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OffersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddNewOfferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentOffersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CustomerStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailAndTextMessageOptinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditOfferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeeOffersOnTheWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
