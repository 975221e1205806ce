Imports System.Configuration
Imports System.Net

''' <summary>The Offers menu: current offers, manage offers, new and edited offers, Twitter.</summary>
Public Class OfferTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance of the class and disposes it afterwards. CloseScreens closes
    ''' every MDI child and empties both the answer queue and Seen, so one test's open screens and
    ''' unused replies never reach the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ''' <summary>
    ''' Inserts an offer of business 1 with offer_type 5, starting today and ending ten days later.
    ''' The export test expects that 5 in its Points column. The max(offer_id) is the new row's id
    ''' only because the tests run one at a time.
    ''' </summary>
    Private Function offer(ByVal name As String, Optional ByVal status As String = "ACTIVE") As Long
        Db.Exec("insert into uwad_offers(offer_name,offer_desc,offer_picture,offer_video,offer_type,offer_status,offer_start,offer_end,offer_business) values(@p0,'A test offer','','',5,@p1,curdate(),curdate() + interval 10 day,1)", name, status)
        Return CLng(Db.Value("select max(offer_id) from uwad_offers"))
    End Function

    ''' <summary>
    ''' Only the id is a parameter; the column name goes into the SQL as text. Once the row is gone
    ''' this returns Nothing, which the removal assertions rely on.
    ''' </summary>
    Private Function offer_field(ByVal field As String, ByVal id As Long) As Object
        Return Db.Value("select " & field & " from uwad_offers where offer_id=@p0", id)
    End Function

    ''' <summary>Selects the offer's row in the Current Offers grid and clicks the item of its menu.</summary>
    Private Sub on_offer(ByVal grid As DataGridView, ByVal id As Long, ByVal item As String)
        ' Clears any earlier selection so the menu item acts on the target row alone.
        grid.ClearSelection()
        ' First throws if the id is not in the grid, so the test fails at this point.
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells(0).Value) = id).Selected = True
        grid.ContextMenuStrip.Items(item).PerformClick()
    End Sub

    ''' <summary>A JPEG file to upload, and what the FTP server holds under its name.</summary>
    Private Function picture() As String
        ' A new GUID name on every call means the file compared on the FTP server cannot be one
        ' left from an earlier run.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "offer" & Guid.NewGuid().ToString("N") & ".jpg")
        ' A blank 20x20 image is enough, because only the bytes are compared.
        Using b As New Bitmap(20, 20)
            b.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' The URL is FTPHOST with the bare file name appended, so FTPHOST must already end in a
    ''' separator.
    ''' </summary>
    Private Function uploaded(ByVal file As String) As Byte()
        Using client As New WebClient()
            client.Credentials = New NetworkCredential(ConfigurationManager.AppSettings("FTPUSER"), ConfigurationManager.AppSettings("FTPPASS"))
            Return client.DownloadData(ConfigurationManager.AppSettings("FTPHOST") & IO.Path.GetFileName(file))
        End Using
    End Function

    <Fact>
    Public Sub Current_offers_lists_removes_ends_and_extends()
        ' The first two offers start ACTIVE and the third starts ENDED. The third offer's end date
        ' is read first so the extension can be measured against it.
        Dim removed As Long = offer("Removed offer")
        Dim ended As Long = offer("Ended offer")
        Dim extended As Long = offer("Extended offer", "ENDED")
        Dim last_day As Date = CDate(offer_field("offer_end", extended))
        Run(Sub()
                Dim grid As DataGridView = Ctl(Of DataGridView)(Open(Of offers)("CurrentOffersToolStripMenuItem"), "DataGridView1")
                ' COUNT(*) comes back as a Long, so the grid's row count is converted to Long for
                ' Assert.Equal to match.
                Assert.Equal(Db.Value("select count(*) from uwad_offers where offer_business=1"), CLng(grid.Rows.Count))
                ' Each answer is queued before its click, because the confirmation box opens
                ' modally inside the click and the ticker answers it while the click is still
                ' running.
                Dialogs.Answer(DialogResult.Yes)
                on_offer(grid, removed, "RemoveTheOfferToolStripMenuItem")
                Dialogs.Answer(DialogResult.Yes)
                on_offer(grid, ended, "EndTheOfferToolStripMenuItem")
                ' The queue is first in, first out, and take removes an answer only when it fits
                ' the dialog. So "5" must be at the head when the input box for days appears,
                ' followed by Yes for the confirmation. If a message box came first, it would get
                ' the default OK and leave "5" waiting.
                Dialogs.Answer("5", DialogResult.Yes)
                on_offer(grid, extended, "ExtedTheOfferToolStripMenuItem")
                Assert.DoesNotContain(grid.Rows.Cast(Of DataGridViewRow), Function(r) CLng(r.Cells(0).Value) = removed)
            End Sub)
        Assert.Null(offer_field("offer_id", removed))
        Assert.Equal("ENDED", offer_field("offer_status", ended))
        ' Ending an offer sets its end date to today.
        Assert.Equal(Date.Today, CDate(offer_field("offer_end", ended)))
        Assert.Equal("ACTIVE", offer_field("offer_status", extended))
        ' For example, an end ten days from today extended by 5 becomes fifteen days from today.
        Assert.Equal(last_day.AddDays(5), CDate(offer_field("offer_end", extended)))
    End Sub

    <Fact>
    Public Sub Current_offers_exports_to_excel()
        offer("Exported offer")
        ' Export answers the save dialog and presses Button3 on the Current Offers screen.
        Dim lines As String() = IO.File.ReadAllLines(ReportTests.Export("CurrentOffersToolStripMenuItem", "Button3"))
        Assert.Equal("Id" & vbTab & "Offer" & vbTab & "Points" & vbTab & "Used" & vbTab & "Status" & vbTab & "Start" & vbTab & "End", lines(0))
        Assert.Equal(Db.Value("select count(*) from uwad_offers where offer_business=1"), CLng(lines.Length - 1))
        ' The offer's points (5) and times used (0) sit between its name and its status.
        Assert.Contains(lines, Function(l) l.Contains(vbTab & "Exported offer" & vbTab & "5" & vbTab & "0" & vbTab & "ACTIVE" & vbTab))
    End Sub

    <Fact>
    Public Sub Manage_offers_shows_the_status_updates_uploads_and_deletes()
        ' Emptying the table leaves the managed offer as the only row, which the second delete
        ' click below depends on.
        Db.Exec("delete from uwad_offers")
        ' The status REACT is not the one offer() uses by default, so the ListBox check shows that
        ' the value was really loaded.
        Dim id As Long = offer("Managed offer", "REACT")
        Dim file As String = picture()
        Run(Sub()
                Dim f As manageoffers = Open(Of manageoffers)("EditOfferToolStripMenuItem")
                Dim grid As DataGrid = Ctl(Of DataGrid)(f, "DataGrid1")
                ' DataGrid has no Rows collection, so the rows of the bound DataTable are counted
                ' and column 0 of each is read as the id.
                Dim row As Integer = Enumerable.Range(0, CType(grid.DataSource, DataTable).Rows.Count).First(Function(r) CLng(grid(r, 0)) = id)
                ' Moving the current cell loads the offer into the boxes that the next asserts
                ' read.
                grid.CurrentCell = New DataGridCell(row, 1)
                Assert.Equal("Managed offer", Ctl(Of TextBox)(f, "TextBox1").Text)
                Assert.Equal("REACT", Ctl(Of ListBox)(f, "ListBox1").SelectedItem)
                Ctl(Of TextBox)(f, "TextBox1").Text = "Managed offer, renamed"
                Ctl(Of TextBox)(f, "TextBox3").Text = file
                ' A path in TextBox3 makes the update upload the file and store its URL in
                ' offer_picture.
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Record was updated successfully.", Dialogs.Last)
                Assert.Equal("Managed offer, renamed", offer_field("offer_name", id))
                Assert.Equal("http://offers.example/images/" & IO.Path.GetFileName(file), offer_field("offer_picture", id))
                Assert.Equal(IO.File.ReadAllBytes(file), uploaded(file))
                ' The same row index is used again; with a single offer it still points at this
                ' offer.
                grid.CurrentCell = New DataGridCell(row, 1)
                Dialogs.Answer(DialogResult.Yes)
                grid.ContextMenuStrip.Items("DeleteOfferToolStripMenuItem").PerformClick()
                ' With no offer left there is no row to delete: nothing is asked.
                grid.ContextMenuStrip.Items("DeleteOfferToolStripMenuItem").PerformClick()
            End Sub)
        ' Dialogs.Last is still the removal message, because the second delete click showed no
        ' dialog.
        Assert.Contains("Offer was removed successfully.", Dialogs.Last)
        Assert.Null(offer_field("offer_id", id))
    End Sub

    <Fact>
    Public Sub New_offer_is_saved_with_its_picture_uploaded()
        Dim file As String = picture()
        Run(Sub()
                Dim f As newoffers = Open(Of newoffers)("ToolStripButton11")
                Ctl(Of TextBox)(f, "TextBox1").Text = "Winter sale"
                ' Only the name is filled in, so the save is refused.
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Please fill in the blank fields", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox2").Text = "Ten points off"
                Ctl(Of ListBox)(f, "ListBox1").SelectedItem = "ACTIVE"
                ' An end date of yesterday is refused with the same message, and no row is
                ' written.
                Ctl(Of DateTimePicker)(f, "DateTimePicker2").Value = Date.Today.AddDays(-1)
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Please fill in the blank fields", Dialogs.Last)
                Assert.Null(Db.Value("select offer_id from uwad_offers where offer_name='Winter sale'"))
                Ctl(Of DateTimePicker)(f, "DateTimePicker2").Value = Date.Today.AddDays(30)
                Ctl(Of TextBox)(f, "TextBox3").Text = file
                ' The value in TextBox5 becomes offer_type, which is checked as 10 below.
                Ctl(Of TextBox)(f, "TextBox5").Text = "10"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("The offer was saved successfully.", Dialogs.Last)
                ' On a successful save the form closes and disposes itself.
                Assert.True(f.IsDisposed)
            End Sub)
        Dim id As Long = CLng(Db.Value("select offer_id from uwad_offers where offer_name='Winter sale' and offer_desc='Ten points off' and offer_type=10 and offer_status='ACTIVE' and offer_business=1"))
        Assert.Equal(Date.Today.AddDays(30), CDate(offer_field("offer_end", id)))
        Assert.Equal("http://offers.example/images/" & IO.Path.GetFileName(file), offer_field("offer_picture", id))
        Assert.Equal(IO.File.ReadAllBytes(file), uploaded(file))
    End Sub

    <Fact>
    Public Sub Edit_the_offer_saves_its_new_values()
        Dim id As Long = offer("Edited offer")
        Dim other As Long = offer("Kept offer")
        ' The dialog action runs through BeginInvoke while the edit dialog is open, so its reading
        ' is captured here and checked after Run.
        Dim loaded As String = Nothing
        Run(Sub()
                Dim grid As DataGridView = Ctl(Of DataGridView)(Open(Of offers)("CurrentOffersToolStripMenuItem"), "DataGridView1")
                ' The action fills and saves the edit dialog. The OK queued after it is left for
                ' the message box that follows the save.
                Dialogs.Answer(New Action(Of Form)(Sub(f)
                                                       loaded = Ctl(Of TextBox)(f, "TextBox1").Text & " " & CStr(Ctl(Of ListBox)(f, "ListBox1").SelectedItem)
                                                       Ctl(Of TextBox)(f, "TextBox1").Text = "Edited offer, new name"
                                                       Ctl(Of TextBox)(f, "TextBox5").Text = "25"
                                                       Ctl(Of Button)(f, "Button1").PerformClick()
                                                   End Sub), DialogResult.OK)
                on_offer(grid, id, "EditTheOfferToolStripMenuItem")
                ' The grid shows the new name as soon as the dialog closes.
                Assert.Equal("Edited offer, new name", grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells(0).Value) = id).Cells(1).Value)
                Dialogs.Answer(New Action(Of Form)(Sub(f)
                                                       Ctl(Of TextBox)(f, "TextBox1").Text = "Not saved"
                                                       ' Button2 leaves the dialog without saving, so the
                                                       ' Kept offer row keeps its name.
                                                       Ctl(Of Button)(f, "Button2").PerformClick()
                                                   End Sub))
                on_offer(grid, other, "EditTheOfferToolStripMenuItem")
            End Sub)
        Assert.Equal("Edited offer ACTIVE", loaded)
        Assert.Equal(25, offer_field("offer_type", id))
        Assert.Equal("Kept offer", offer_field("offer_name", other))
    End Sub

    <Fact>
    Public Sub Tweet_posts_the_message_and_refuses_an_empty_one()
        ' Deleting the timeline file first lets Single find only this test's line.
        Dim timeline As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tweets.txt")
        IO.File.Delete(timeline)
        Run(Sub()
                Dim f As twitter = Open(Of twitter)("ToolStripButton10")
                ' With an empty message the tweet is refused.
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Please type the message to tweet.", Dialogs.Last)
                Ctl(Of TextBox)(f, "TextBox1").Text = "Winter sale starts today"
                Ctl(Of Button)(f, "Button1").PerformClick()
                Assert.Contains("Winter sale starts today", Dialogs.Last)
            End Sub)
        ' Only the end of the line is checked; the text before the tab is not compared.
        Assert.EndsWith(vbTab & "Winter sale starts today", IO.File.ReadAllLines(timeline).Single())
    End Sub
End Class
