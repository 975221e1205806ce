Imports System.Configuration
Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, through its own Main, on a thread of its own, and logs in as admin.
''' Tests run their steps on that thread with App.Run.
''' </summary>
Public Module App
    Private main As enchanted.Form1
    Private started As Boolean = False

    Public ReadOnly Property Form1 As enchanted.Form1
        Get
            Start()
            Return main
        End Get
    End Property

    Public Sub Start()
        If started Then Return
        started = True
        Db.Reset()
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(ConfigurationManager.AppSettings("MAILDIR"), "new"))
            IO.File.Delete(file)
        Next
        Dialogs.Answer(New Action(Of Form)(Sub(f) LogIn(f, "admin", "temp86admin")), DialogResult.OK)
        Dim ui As New Thread(Sub()
                                 Dialogs.Listen()
                                 GetType(enchanted.Form1).Assembly.GetType("enchanted.My.MyApplication").GetMethod("Main", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Nothing, New Object() {New String() {}})
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf quit
        For i As Integer = 1 To 300
            main = Application.OpenForms.OfType(Of enchanted.Form1)().FirstOrDefault()
            If main IsNot Nothing AndAlso main.IsHandleCreated AndAlso CBool(main.Invoke(Function() main.MainMenuStrip.Enabled)) Then Return
            Thread.Sleep(100)
        Next
        Throw New Exception("The program did not start.")
    End Sub

    ''' <summary>Closes the program when the tests end: Mono cannot finalize its open forms.</summary>
    Private Sub quit(ByVal sender As Object, ByVal e As EventArgs)
        main.Invoke(Sub()
                        main.close_from_login = True
                        main.Close()
                    End Sub)
    End Sub

    ''' <summary>Runs the step on the program's thread and waits for it.</summary>
    Public Sub Run(ByVal steps As Action)
        Dim f As enchanted.Form1 = Form1
        Dim failure As Exception = Nothing
        f.Invoke(Sub()
                     Try
                         steps()
                     Catch ex As Exception
                         failure = ex
                     End Try
                 End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Fills and submits the login form.</summary>
    Public Sub LogIn(ByVal f As Form, ByVal user As String, ByVal pass As String)
        Ctl(Of TextBox)(f, "TextBox1").Focus()
        Ctl(Of TextBox)(f, "TextBox1").Text = user
        Ctl(Of TextBox)(f, "TextBox2").Text = pass
        Ctl(Of Button)(f, "Button1").PerformClick()
    End Sub

    Public Function Ctl(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks a menu item or toolbar button of Form1 and returns the screen it opened.</summary>
    Public Function Open(Of T As Form)(ByVal item As String) As T
        Click(item)
        Return Form1.MdiChildren.OfType(Of T)().Last()
    End Function

    Public Sub Click(ByVal item As String)
        Dim found As ToolStripItem = Nothing
        For Each strip As ToolStrip In Form1.Controls.OfType(Of ToolStrip)()
            If found Is Nothing Then found = find(strip.Items, item)
        Next
        found.PerformClick()
    End Sub

    Private Function find(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripItem
        For Each i As ToolStripItem In items
            If i.Name = name Then Return i
            Dim inner As ToolStripItem = If(TypeOf i Is ToolStripMenuItem, find(CType(i, ToolStripMenuItem).DropDownItems, name), Nothing)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Public Sub CloseScreens()
        Run(Sub()
                For Each child As Form In Form1.MdiChildren
                    child.Close()
                Next
            End Sub)
        Dialogs.Clear()
    End Sub
End Module

''' <summary>
''' Answers the modal dialogs the program shows, in order: a DialogResult for a message box (OK when
''' none is queued), a String for an input box (Nothing cancels it), an Action(Of Form) for any
''' other dialog. Seen holds "caption: text" of every message box and input box.
''' </summary>
Public Module Dialogs
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly answers As New Queue(Of Object)
    Private ReadOnly answered As New HashSet(Of Form)
    Private WithEvents ticker As Windows.Forms.Timer

    Public Sub Listen()
        ticker = New Windows.Forms.Timer With {.Interval = 50}
        ticker.Start()
    End Sub

    Public Sub Answer(ByVal ParamArray replies() As Object)
        App.Start()
        SyncLock answers
            For Each r As Object In replies
                answers.Enqueue(r)
            Next
        End SyncLock
    End Sub

    Public Sub Clear()
        SyncLock answers
            answers.Clear()
            Seen.Clear()
        End SyncLock
    End Sub

    ''' <summary>The last message box or input box shown, "caption: text".</summary>
    Public ReadOnly Property Last As String
        Get
            Return If(Seen.Count = 0, "", Seen(Seen.Count - 1))
        End Get
    End Property

    Private Function take(ByVal fits As Func(Of Object, Boolean)) As Object
        SyncLock answers
            If answers.Count > 0 AndAlso fits(answers.Peek()) Then Return answers.Dequeue()
        End SyncLock
        Return Nothing
    End Function

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        ' A dialog is disposed here once closed: Mono cannot finalize a form it still owns.
        For Each f As Form In answered.Where(Function(d) Not d.Visible).ToList()
            answered.Remove(f)
            f.Dispose()
        Next
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse answered.Contains(f) Then Continue For
            answered.Add(f)
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Seen.Add(f.Text & ": " & CStr(text.GetValue(f)))
                Dim reply As Object = take(Function(a) TypeOf a Is DialogResult)
                f.DialogResult = If(reply Is Nothing, DialogResult.OK, CType(reply, DialogResult))
            ElseIf f.GetType() Is GetType(Form) Then
                Seen.Add(f.Text & ": " & f.Controls.OfType(Of Label)().First().Text)
                Dim reply As String = CStr(take(Function(a) a Is Nothing OrElse TypeOf a Is String))
                f.Controls.OfType(Of TextBox)().First().Text = reply
                f.DialogResult = If(reply Is Nothing, DialogResult.Cancel, DialogResult.OK)
            Else
                Dim act As Action(Of Form) = CType(take(Function(a) TypeOf a Is Action(Of Form)), Action(Of Form))
                If act Is Nothing Then f.DialogResult = DialogResult.Cancel Else f.BeginInvoke(act, f)
            End If
        Next
    End Sub
End Module

''' <summary>The test data base: made afresh from db/schema.sql, with rows the tests need.</summary>
Public Module Db
    Public ReadOnly Connection As String = ConfigurationManager.ConnectionStrings("enchanted").ConnectionString
    Private next_card As Long = 4000000000000000L

    Public Sub Reset()
        Dim server As New MySqlConnectionStringBuilder(Connection)
        Dim name As String = server.Database
        server.Database = ""
        Using c As New MySqlConnection(server.ConnectionString)
            c.Open()
            Call New MySqlCommand("DROP DATABASE IF EXISTS " & name & "; CREATE DATABASE " & name & "; USE " & name & ";", c).ExecuteNonQuery()
            Call New MySqlScript(c, IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql"))).Execute()
        End Using
    End Sub

    Public Function Exec(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        App.Start()
        Using c As New MySqlConnection(Connection), cmd As New MySqlCommand(sql, c)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>The first column of the first row, or Nothing.</summary>
    Public Function Value(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using c As New MySqlConnection(Connection), cmd As New MySqlCommand(sql, c)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            Dim v As Object = cmd.ExecuteScalar()
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Using
    End Function

    ''' <summary>A card of business 1; when active, with a customer and a value row.</summary>
    Public Function Card(Optional ByVal active As Boolean = True, Optional ByVal credit As Decimal = 0, Optional ByVal points As Integer = 0, Optional ByVal name As String = "Test Customer") As String
        next_card += 1
        Dim no As String = next_card.ToString()
        Exec("insert into uwad_cards(card_no,card_created,card_status,card_biz) values(@p0,now(),@p1,1)", no, If(active, "Active", "Inactive"))
        If active Then
            Exec("insert into uwad_customer(customer_name,customer_gender,customer_dob,customer_email,customer_card,customer_biz,customer_phone) values(@p0,'F','1990-12-31','c@example.com',@p1,1,'5550000000')", name, no)
            Exec("insert into uwad_value values(@p0,@p1,@p2,1,0)", no, credit, points)
        End If
        Return no
    End Function
End Module

''' <summary>What the user does that has no public call: leaving a box, reading the mail.</summary>
Public Module User
    ''' <summary>Raises Leave, as tabbing out of the box does.</summary>
    Public Sub LeaveBox(ByVal box As Control)
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Types the card's track into the hidden swipe box a key at a time, as the card reader does.</summary>
    Public Sub Swipe(ByVal box As TextBox, ByVal card As String)
        For Each key As Char In ";" & card & "=2512?"
            box.SelectedText = key
        Next
    End Sub

    ''' <summary>The messages the local SMTP server has received that contain the text.</summary>
    Public Function Mail(ByVal text As String) As List(Of String)
        Dim found As New List(Of String)
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(ConfigurationManager.AppSettings("MAILDIR"), "new"))
            Dim message As String = IO.File.ReadAllText(file)
            If message.Contains(text) Then found.Add(message)
        Next
        Return found
    End Function
End Module
