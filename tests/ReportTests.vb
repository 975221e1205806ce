Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>The Reports menu: summary, customer list with its print and Excel export, statement.</summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' Closes this test's screens and clears the queued answers and Seen.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ''' <summary>A customer of business 1 with the given number of visits.</summary>
    Private Function visited(ByVal name As String, ByVal visits As Integer) As String
        ' The card is active with 5 credit, so it also gets a customer row and a value row.
        Dim card As String = Db.Card(credit:=5, name:=name)
        For i As Integer = 1 To visits
            ' The day of the visit is the single digit i, so visits must stay at 9 or fewer.
            Db.Exec("insert into uwad_visit(visit_date,visit_customer,visit_card,visit_business) select '2026-01-0" & i & "',customer_id,customer_card,1 from uwad_customer where customer_card=@p0", card)
        Next
        Return card
    End Function

    <Fact>
    Public Sub Summary_shows_the_figures_of_this_business_only()
        ' Business 1 gets an active card with a value row and an inactive card without one.
        ' Business 2 gets a card with 99 of value that none of the figures may include.
        Db.Card(credit:=12.5D)
        Db.Card(active:=False)
        Db.Exec("insert into uwad_cards(card_no,card_status,card_biz) values('7000000000000001','Active',2)")
        Db.Exec("insert into uwad_value values('7000000000000001',99,0,2,0)")
        Run(Sub()
                Dim f As summary = Open(Of summary)("ToolStripMenuItem1")
                ' Each box is compared with ToString of the query result, so the screen must
                ' format counts and the sum exactly as that result does.
                Assert.Equal(Db.Value("select count(*) from uwad_cards where card_biz=1").ToString, Ctl(Of TextBox)(f, "TextBox1").Text)
                Assert.Equal(Db.Value("select count(*) from uwad_cards where card_biz=1 and card_status='Active'").ToString, Ctl(Of TextBox)(f, "TextBox2").Text)
                Assert.Equal(Db.Value("select count(*) from uwad_value where card_business=1").ToString, Ctl(Of TextBox)(f, "TextBox3").Text)
                Assert.Equal(Db.Value("select sum(card_value) from uwad_value where card_business=1").ToString, Ctl(Of TextBox)(f, "TextBox4").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Customer_list_holds_the_customers_with_visits()
        visited("Listed Customer", 2)
        ' This customer has a card but no visit rows, so it must not appear in the list.
        Db.Card(name:="Never Visited")
        Run(Sub()
                Dim grid As DataGridView = Ctl(Of DataGridView)(Open(Of customers)("CustomerListToolStripMenuItem"), "DataGridView1")
                Dim names As List(Of String) = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString).ToList()
                Assert.Contains("Listed Customer", names)
                Assert.DoesNotContain("Never Visited", names)
                Assert.Equal(Db.Value("select count(distinct visit_customer) from uwad_visit join uwad_customer on customer_id=visit_customer where customer_biz=1"), CLng(names.Count))
                ' Column 3 holds the visit count, which is 2 here.
                Assert.Equal("2", grid.Rows(names.IndexOf("Listed Customer")).Cells(3).Value.ToString)
            End Sub)
    End Sub

    ''' <summary>Counts the pages the customers form prints, drawing them on a bitmap.</summary>
    Private Class BitmapPrintController
        Inherits PrintController
        ''' <summary>
        ''' Counts how many times printing starts a page.
        ''' </summary>
        Public Pages As Integer = 0
        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            Pages += 1
            ' Returning the Graphics of a page-sized bitmap lets the document draw each page
            ' without a printer.
            Return Graphics.FromImage(New Bitmap(e.PageBounds.Width, e.PageBounds.Height))
        End Function
    End Class

    <Fact>
    Public Sub Customer_list_prints_a_long_list_on_more_pages()
        ' Seventy one-visit customers are enough rows to fill more than one page.
        For i As Integer = 1 To 70
            visited("Printed Customer " & i, 1)
        Next
        Dim controller As New BitmapPrintController
        ' Queued before Run, this answer presses OK on the print dialog that Button3 opens.
        Dialogs.Answer(New Action(Of Form)(Sub(d) d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()))
        Run(Sub()
                Dim f As customers = Open(Of customers)("CustomerListToolStripMenuItem")
                ' MyPrintDocument is not public, so it is read by reflection to swap in the
                ' page-counting controller.
                Dim doc As PrintDocument = CType(f.GetType().GetProperty("MyPrintDocument", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), PrintDocument)
                doc.PrintController = controller
                Ctl(Of Button)(f, "Button3").PerformClick()
            End Sub)
        Assert.True(controller.Pages > 1)
    End Sub

    <Fact>
    Public Sub Customer_list_exports_to_excel()
        visited("Exported Customer", 1)
        Dim file As String = Export("CustomerListToolStripMenuItem", "Button2")
        Dim lines As String() = IO.File.ReadAllLines(file)
        ' The header has a non-breaking space (ChrW(160)) between Last and Visit, and the assert
        ' expects it exactly.
        Assert.Equal("name" & vbTab & "Email" & vbTab & "DOB" & vbTab & "visits" & vbTab & "Last" & ChrW(160) & "Visit", lines(0))
        Assert.Equal(CLng(lines.Length - 1), Db.Value("select count(distinct visit_customer) from uwad_visit join uwad_customer on customer_id=visit_customer where customer_biz=1"))
        ' The birth date that Db.Card stores appears in month/day/year form, followed by the visit
        ' count of 1.
        Assert.Contains(lines, Function(l) l.StartsWith("Exported Customer" & vbTab & "c@example.com" & vbTab & "12/31/1990" & vbTab & "1"))
    End Sub

    ''' <summary>Opens the screen, presses its EXCEL button and saves under a new name.</summary>
    Public Shared Function Export(ByVal screen As String, ByVal button As String) As String
        ' A new GUID name keeps exports from different tests or runs apart.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xls")
        Dialogs.Answer(New Action(Of Form)(Sub(d)
                                               ' The file name box of the save dialog is found as
                                               ' the combo box whose text starts with one of two
                                               ' given prefixes; its text is replaced with the new
                                               ' path.
                                               d.Controls.OfType(Of ComboBox)().First(Function(c) c.Text.StartsWith("Bluebird") OrElse c.Text.StartsWith("Enchanted")).Text = file
                                               d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                           End Sub))
        ' Open(Of Form) returns the most recent MDI child of any type, which is the screen just
        ' opened.
        Run(Sub() Ctl(Of Button)(Open(Of Form)(screen), button).PerformClick())
        Assert.Contains("Data transfer completed successfully.", Dialogs.Last)
        Return file
    End Function

    <Fact>
    Public Sub Statement_shows_the_card_and_its_history()
        ' The second history row belongs to business 2, so the grid should show only the CREDIT
        ' row.
        Dim card As String = Db.Card(credit:=40, points:=6, name:="Stated Customer")
        Db.Exec("insert into uwad_card_history(card_no,card_action,card_user,card_business,card_date,card_amount) values(@p0,'CREDIT','admin',1,'2026-02-01 10:00:00',40),(@p0,'DEBIT','clerk',2,'2026-02-02 10:00:00',5)", card)
        Run(Sub()
                Dim f As statement = Open(Of statement)("CustomerStatementToolStripMenuItem")
                ' Setting Text alone makes the screen look up the card, which the asserts that
                ' follow rely on.
                Ctl(Of TextBox)(f, "TextBox1").Text = card
                Assert.Equal("Stated Customer", Ctl(Of TextBox)(f, "TextBox2").Text)
                ' The credit of 40 is shown with two decimals.
                Assert.Equal("40.00", Ctl(Of TextBox)(f, "TextBox3").Text)
                Assert.Equal("6", Ctl(Of TextBox)(f, "TextBox4").Text)
                Dim grid As DataGridView = Ctl(Of DataGridView)(f, "DataGridView1")
                Assert.Equal(1, grid.Rows.Count)
                Assert.Equal("CREDIT", grid.Rows(0).Cells("Action").Value)
                Assert.Equal("admin", grid.Rows(0).Cells("User").Value)
                ' An unknown card number brings up the message and empties the name box.
                Ctl(Of TextBox)(f, "TextBox1").Text = "9999999999999999"
                Assert.Contains("This card does not exist in our data base.", Dialogs.Last)
                Assert.Equal("", Ctl(Of TextBox)(f, "TextBox2").Text)
            End Sub)
    End Sub
End Class
