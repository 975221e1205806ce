Imports MySql.Data.MySqlClient

Public Class dbase
    ''' <summary>
    ''' The connection string is read once, from the "enchanted" entry in the application
    ''' configuration, when the class is first used. Every method here opens its own connection from
    ''' it and closes it again, so no connection is shared between calls.
    ''' </summary>
    Shared ReadOnly conn As String = System.Configuration.ConfigurationManager.ConnectionStrings("enchanted").ConnectionString
    ''' <summary>
    ''' Checks only that the database can be reached. It opens a connection, closes it at once, and
    ''' reports the result in a message box; nothing is returned or kept.
    ''' </summary>
    Public Shared Sub connect()
        Try
            Dim dbcon As New MySqlConnection(conn)
            dbcon.Open()
            dbcon.Close()
            MessageBox.Show("Connection works")
        Catch ex As Exception
            MessageBox.Show("Connection failed.")
        End Try

    End Sub
    ''' <summary>
    ''' Binds the values to @p0, @p1, ... in the order given.
    ''' </summary>
    Private Shared Sub add_values(ByVal comm As MySqlCommand, ByVal values() As Object)
        ' Parameter names come from array position, so the query text must use matching
        ' placeholders. For example, values ("x", 5) binds "x" to @p0 and 5 to @p1. An empty array
        ' binds nothing.
        For i As Integer = 0 To values.Length - 1
            comm.Parameters.AddWithValue("@p" & i, values(i))
        Next
    End Sub
    ''' <summary>
    ''' Runs any query and returns True when it yields at least one row; column values are never
    ''' read. optin uses it as an existence check. On an exception it shows a message and reaches
    ''' End Function, so the Boolean default False is returned.
    ''' </summary>
    Public Shared Function logininfo(ByVal u As String, ByVal ParamArray values() As Object) As Boolean
        Try
            Dim query As String = u
            Dim found As Boolean = False
            Dim conna As MySqlConnection
            conna = New MySqlConnection(conn)
            Dim comma As MySqlCommand
            comma = New MySqlCommand(query, conna)
            add_values(comma, values)
            ' The connection is opened only after the command and its parameters are fully built.
            conna.Open()
            Dim readeri As MySqlDataReader
            readeri = comma.ExecuteReader
            ' HasRows must be read before the reader is closed, because the reader holds the
            ' result only while it is open.
            found = readeri.HasRows()
            readeri.Close()
            conna.Close()
            Return found
        Catch myerror As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 205", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    Public Shared Function ActionRecord(ByVal query As String, ByVal ParamArray values() As Object) As Integer
        Try
            Dim affected As Integer = 0
            Dim conna As MySqlConnection
            conna = New MySqlConnection(conn)
            Dim comma As MySqlCommand
            comma = New MySqlCommand(query, conna)
            add_values(comma, values)
            conna.Open()
            affected = comma.ExecuteNonQuery()
            conna.Close()
            Return affected
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed. It could be due to a duplicate record." + ex.Message, "Error 101", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Returns the first table filled by the adapter, or Nothing when the query returns no rows or
    ''' fails. Fill opens the closed connection itself and closes it again, so no explicit Open is
    ''' needed.
    ''' </summary>
    Public Shared Function retriveDataToDataGrid(ByVal q As String, ByVal ParamArray values() As Object) As DataTable
        Dim dbcon As New MySqlConnection(conn)
        Dim da As New MySqlDataAdapter(q, dbcon)
        add_values(da.SelectCommand, values)
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim i As Integer = 0
        Try
            i = da.Fill(ds)
            ' Fill returns the number of rows added. Zero rows gives Nothing rather than an empty
            ' table, which is why every caller tests for Nothing before reading Rows.
            If i <> 0 Then
                dt = ds.Tables(0)
            Else
                dt = Nothing
            End If

            dbcon.Close()

        Catch er As Exception
            MessageBox.Show("An error occured while your request being processed." & vbCrLf & er.Message, "Error 102", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dt = Nothing
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Looks up the name of a business only when its status is 'Active'. The numeric id is
    ''' concatenated into the query text, and the result is Nothing when there is no matching row or
    ''' the query fails.
    ''' </summary>
    Public Shared Function business_name(ByVal bid As Long) As String
        Dim db As New DataTable
        Dim busname As String = Nothing
        db = retriveDataToDataGrid("select bus_name from uwad_business where bus_id=" & bid & " and bus_status='Active' ")
        If Not db Is Nothing Then
            If db.Rows.Count > 0 Then
                busname = db.Rows(0)(0).ToString
            Else
                busname = Nothing
            End If
        End If
        Return busname
    End Function

    ''' <summary>
    ''' Same lookup pattern as business_name, returning the email column of an active business or
    ''' Nothing.
    ''' </summary>
    Public Shared Function business_email(ByVal bid As Long) As String
        Dim db As New DataTable
        Dim bs As String = Nothing
        db = retriveDataToDataGrid("select bus_email from uwad_business where bus_id=" & bid & " and bus_status='Active' ")
        If db IsNot Nothing AndAlso db.Rows.Count > 0 Then
            bs = db.Rows(0)(0).ToString
        Else
            bs = Nothing
        End If
        Return bs
    End Function

    ''' <summary>
    ''' Same pattern again, returning the phone column of an active business or Nothing.
    ''' </summary>
    Public Shared Function business_phone(ByVal bid As Long) As String
        Dim db As New DataTable
        Dim bs As String = Nothing
        db = retriveDataToDataGrid("select bus_phone from uwad_business where bus_id=" & bid & " and bus_status='Active' ")
        If db IsNot Nothing AndAlso db.Rows.Count > 0 Then
            bs = db.Rows(0)(0).ToString
        Else
            bs = Nothing
        End If
        Return bs
    End Function


    ''' <summary>
    ''' Returns the charity name for an id, or Nothing when there is no row or the query fails.
    ''' </summary>
    Public Shared Function get_charity(ByVal chid As Integer) As String
        Dim db As New DataTable
        Dim chb As String = Nothing
        db = retriveDataToDataGrid("Select charity_name from uwad_charity where charity_id=" & chid)
        If db IsNot Nothing Then
            If db.Rows.Count > 0 Then
                chb = db.Rows(0)(0).ToString
            End If
        End If
        Return chb
    End Function
    Public Shared Function get_charity_id(ByVal chname As String) As Long
        Dim db As New DataTable
        Dim i As Long = 0
        ' EscapeString escapes quote characters in the name so it stays inside the quoted SQL
        ' literal.
        db = retriveDataToDataGrid("Select charity_id from uwad_charity where charity_name='" & MySqlHelper.EscapeString(chname) & "'")
        If db IsNot Nothing Then
            If db.Rows.Count > 0 Then
                ' Val parses the leading digits, so "12" gives 12. Text that does not start with a
                ' number also gives 0, the same result as no match.
                i = Val(db.Rows(0)(0).ToString)
            End If
        End If
        Return i
    End Function

    ''' <summary>
    ''' Returns the stored status text for a card number, or Nothing when the card is not found or
    ''' the query fails.
    ''' </summary>
    Public Shared Function card_status(ByVal card As String) As String
        Dim db As New DataTable
        Dim dbs As String = Nothing
        db = retriveDataToDataGrid("select card_status from uwad_cards where card_no='" & MySqlHelper.EscapeString(card) & "'")
        If db IsNot Nothing Then
            If db.Rows.Count > 0 Then
                dbs = db.Rows(0)(0).ToString
            End If
        Else
            dbs = Nothing
        End If
        Return dbs
    End Function

    ''' <summary>
    ''' True only when the stored optin_email value is exactly "Yes". The comparison is ordinal and
    ''' case-sensitive, so "yes" gives False. A missing row or a failed query also gives False.
    ''' </summary>
    Public Shared Function wants_email(ByVal bus As Long, ByVal customer As Long) As Boolean
        Dim db As New DataTable
        Dim w As Boolean = False
        db = retriveDataToDataGrid("select optin_email from uwad_optin where optin_customer=" & customer & " and optin_business=" & bus)
        If db IsNot Nothing Then
            If db.Rows.Count > 0 Then
                If db.Rows(0)(0).ToString = "Yes" Then
                    w = True
                Else
                    w = False
                End If
            End If
        Else
            w = False
        End If

        Return w
    End Function
    ''' <summary>
    ''' Same rule as wants_email, applied to the optin_txt column.
    ''' </summary>
    Public Shared Function wants_txtmsg(ByVal bus As Long, ByVal customer As Long) As Boolean
        Dim db As New DataTable
        Dim w As Boolean = False
        db = retriveDataToDataGrid("select optin_txt from uwad_optin where optin_customer=" & customer & " and optin_business=" & bus)
        If db IsNot Nothing Then
            If db.Rows.Count > 0 Then
                If db.Rows(0)(0).ToString = "Yes" Then
                    w = True
                Else
                    w = False
                End If
            End If
        Else
            w = False
        End If

        Return w
    End Function

    ''' <summary>
    ''' Creates or updates the single opt-in row for a customer and business pair. logininfo first
    ''' checks whether the row exists, then one of two statements runs. The check and the write are
    ''' separate round trips, each on its own connection.
    ''' </summary>
    Public Shared Sub optin(ByVal bus As Long, ByVal customer As Long, ByVal opt_em As String, ByVal opt_txt As String)
        Try
            If logininfo("select * from uwad_optin where optin_customer=" & customer & " and optin_business=" & bus) = True Then
                ActionRecord("update uwad_optin set optin_email='" & MySqlHelper.EscapeString(opt_em) & "', optin_txt='" & MySqlHelper.EscapeString(opt_txt) & "' where optin_customer=" & customer & " and optin_business=" & bus)
            Else
                ' The opt-in date is the local time formatted as yyyy-MM-dd HH:mm:ss, a text form
                ' MySQL accepts for date-time columns.
                ActionRecord("insert into uwad_optin (optin_customer,optin_business,optin_email,optin_txt,optin_date) values(" & customer & "," & bus & ",'" & MySqlHelper.EscapeString(opt_em) & "','" & MySqlHelper.EscapeString(opt_txt) & "','" & Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & "')")
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 1001", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the customer linked to a card. Limit 1 keeps only the first matching row, and a
    ''' Nothing table gives 0.
    ''' </summary>
    Public Shared Function customer_id(ByVal card_id As String) As Long
        Dim db As New DataTable
        Dim cid As Long = 0
        db = retriveDataToDataGrid("select customer_id from uwad_customer where customer_card='" & MySqlHelper.EscapeString(card_id) & "' Limit 1")
        If db IsNot Nothing Then
            ' The text value is turned into a Long by Visual Basic's implicit conversion on
            ' assignment.
            cid = db.Rows(0)(0).ToString
        Else
            cid = 0
        End If
        Return cid
    End Function
    ''' <summary>
    ''' Returns the description of an offer by id, or Nothing when there is no row or the query
    ''' fails.
    ''' </summary>
    Public Shared Function offer_desc(ByVal offer_id As Long) As String
        Dim db As New DataTable
        Dim desc As String = Nothing
        db = retriveDataToDataGrid("select offer_desc from uwad_offers where offer_id=" & offer_id)
        If db IsNot Nothing Then
            If db.Rows.Count > 0 Then
                desc = db.Rows(0)(0).ToString
            End If
        Else
            desc = Nothing
        End If
        Return desc
    End Function
    ''' <summary>
    ''' Same pattern as offer_desc, returning the offer_type column.
    ''' </summary>
    Public Shared Function offer_type(ByVal offer_id As Long) As String
        Dim db As New DataTable
        Dim desc As String = Nothing
        db = retriveDataToDataGrid("select offer_type from uwad_offers where offer_id=" & offer_id)
        If db IsNot Nothing Then
            If db.Rows.Count > 0 Then
                desc = db.Rows(0)(0).ToString
            End If
        Else
            desc = Nothing
        End If
        Return desc
    End Function


End Class
