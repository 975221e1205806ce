''' <summary>The Support menu, the web page of offers and the donations.</summary>
Public Class SupportTests
    Implements IDisposable

    ''' <summary>
    ''' Runs after each test so that no child forms carry over to the next one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ''' <summary>
    ''' Only Labels placed directly on the form are collected; labels inside containers are not.
    ''' </summary>
    Private Function texts(ByVal f As Form) As List(Of String)
        Return f.Controls.OfType(Of Label)().Select(Function(l) l.Text).ToList()
    End Function

    <Fact>
    Public Sub Contact_and_about_show_their_details()
        Run(Sub()
                Dim contact As List(Of String) = texts(Open(Of contact)("ContactNorbetorLLCToolStripMenuItem"))
                Assert.Contains("Phone: (555)555-0100", contact)
                Assert.Contains("E-mail: info@offers.example", contact)
                Dim about As List(Of String) = texts(Open(Of aboutenchanted)("AboutEnchantedGiftCardsToolStripMenuItem"))
                ' The version shown on the about screen must match Form1's build info and the
                ' window title.
                Assert.Contains("Version: " & Form1.myBuildInfo.FileVersion, about)
                Assert.Contains("( version: " & Form1.myBuildInfo.FileVersion & ")", Form1.Text)
                ' The status strip label's text must also appear as one of the labels on the about
                ' screen.
                Assert.Contains(Ctl(Of StatusStrip)(Form1, "StatusStrip1").Items("ToolStripStatusLabel3").Text, about)
            End Sub)
    End Sub

    <Fact>
    Public Sub Offers_on_the_web_shows_the_page_of_this_business()
        Run(Sub()
                Dim f As webshow = Open(Of webshow)("SeeOffersOnTheWebToolStripMenuItem")
                ' The page address carries business id 1 in its query.
                Assert.Equal("http://offers.example/pager.php?biz=1", f.webpage)
                Assert.Equal(DockStyle.Fill, Ctl(Of WebBrowser)(f, "WebBrowser1").Dock)
            End Sub)
    End Sub

    <Fact>
    Public Sub Donors_is_for_the_admin_only()
        ' The click must show the refusal and open no donors child.
        Run(Sub() Click("DonorsToolStripMenuItem"))
        Assert.Equal("Access Denied: Only Administartion can use this offer.", Dialogs.Last)
        Assert.Empty(Form1.MdiChildren.OfType(Of donors)())
    End Sub

    <Fact>
    Public Sub Donors_pays_the_checked_donations()
        ' Two charities and four pending donations. Donation 4 belongs to business 2 and must not
        ' appear in the tree.
        Db.Exec("insert into uwad_charity(charity_id,charity_name) values(1,'Food Bank'),(2,'Animal Shelter')")
        Db.Exec("insert into go_donations(don_id,don_business,don_charity,don_amount,don_status) values(1,1,1,10.5,'Pending'),(2,1,1,4,'Pending'),(3,1,2,7,'Pending'),(4,2,1,99,'Pending')")
        Run(Sub()
                ' The form is opened directly because the Donors menu item refuses, as the
                ' previous test shows.
                Dim f As New donors
                f.MdiParent = Form1
                f.Show()
                Dim tree As TreeView = Ctl(Of TreeView)(f, "TreeView1")
                Assert.Equal({"Food Bank", "Animal Shelter"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                ' Only business 1's donations for the first charity appear, as "id) amount" with
                ' two decimals; 10.5 becomes 10.50.
                Assert.Equal({"1) 10.50", "2) 4.00"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                tree.Nodes(0).Nodes(0).Checked = True
                tree.Nodes(1).Nodes(0).Checked = True
                ' Checking donations 1 and 3 gives a total of 10.5 + 7 = 17.5.
                Assert.Equal("17.5", Ctl(Of TextBox)(f, "TextBox1").Text)
                ' With these answers, one "Paid:" dialog is shown, the tree stays enabled and no
                ' donation is marked paid.
                Dialogs.Answer(Nothing, "not meant")
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Single(Dialogs.Seen.Where(Function(s) s.StartsWith("Paid:")))
                Assert.True(tree.Enabled)
                Dialogs.Clear()
                ' The payment comment is given as the answer, and the paid nodes then leave the
                ' tree, so only donation 2 remains.
                Dialogs.Answer("cheque 1001")
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Equal({"2) 4.00"}, tree.Nodes.Cast(Of TreeNode).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Select(Function(n) n.Text).ToArray())
            End Sub)
        ' Donations 1 and 3 are paid with the comment. Donations 2 and 4 stay pending.
        Assert.Equal(2L, Db.Value("select count(*) from go_donations where don_status='Paid' and comment='cheque 1001' and don_id in (1,3)"))
        Assert.Equal(2L, Db.Value("select count(*) from go_donations where don_status='Pending'"))
    End Sub
End Class
