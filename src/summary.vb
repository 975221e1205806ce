''' <summary>
''' Shows four totals for the configured business: all cards, active cards, value records and the
''' sum of card values. On load each query function builds SQL, runs it through
''' dbase.retriveDataToDataGrid and puts the first cell of the result in a text box. Resizing
''' re-applies size limits and centring to GroupBox1.
''' </summary>
Public Class summary
    ''' <summary>
    ''' Read once per form instance; every query converts it with Val then CLng, so "12abc" filters
    ''' on 12 and non-numeric text on 0.
    ''' </summary>
    Private BUSINESS As String = Configuration.ConfigurationManager.AppSettings("BUSINESS")

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub summary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each function returns 0 when the table is empty or any exception is raised, because the
        ' empty Catch falls through to the function's default return value.
        TextBox1.Text = tt1()
        TextBox2.Text = tt2()
        TextBox3.Text = tt3()
        TextBox4.Text = tt4()
    End Sub

    Private Function tt1() As Int32

        Try
            Dim str As String = Nothing
            Dim counter As Int32 = 0
            Dim dt As New DataTable
            str = "SELECT count(card_no) FROM uwad_cards where card_biz=" & CLng(Val(BUSINESS))
            dt = dbase.retriveDataToDataGrid(str)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                counter = CInt(dt.Rows(0)(0))

            End If
            Return counter
        Catch ex As Exception

        End Try
    End Function
    Private Function tt2() As Int32

        Try
            Dim str As String = Nothing
            Dim counter As Int32 = 0
            Dim dt As New DataTable
            str = "SELECT count(card_no) FROM uwad_cards where card_status='Active' AND card_biz=" & CLng(Val(BUSINESS))
            dt = dbase.retriveDataToDataGrid(str)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                counter = CInt(dt.Rows(0)(0))

            End If
            Return counter
        Catch ex As Exception

        End Try
    End Function
    Private Function tt3() As Int32

        Try
            Dim str As String = Nothing
            Dim counter As Int32 = 0
            Dim dt As New DataTable
            ' Grouping by the filter column gives one row when records exist and no rows
            ' otherwise, so the row check leaves the count at 0.
            str = "select COUNT(uwad_value.card_no) from uwad_value where  uwad_value.card_business=" & CLng(Val(BUSINESS)) & " group by uwad_value.card_business"
            dt = dbase.retriveDataToDataGrid(str)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                counter = CInt(dt.Rows(0)(0))
            End If
            Return counter
        Catch ex As Exception

        End Try
    End Function
    Private Function tt4() As Decimal

        Try
            Dim str As String = Nothing
            Dim counter As Decimal = 0
            Dim dt As New DataTable
            ' Without the GROUP BY, SUM over no rows would return one null cell that CDec cannot
            ' convert; grouped, no records yields no rows and the result stays 0.
            str = "select sum(uwad_value.card_value) from uwad_value where  uwad_value.card_business=" & CLng(Val(BUSINESS)) & " group by uwad_value.card_business"
            dt = dbase.retriveDataToDataGrid(str)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                counter = CDec(dt.Rows(0)(0))
            End If
            Return counter
        Catch ex As Exception

        End Try
    End Function

    Private Sub summary_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        actions.size_limit(GroupBox1, Me)
        actions.centrize_panel(GroupBox1, Me)
    End Sub

    ''' <summary>
    ''' Runs the same two calls as the Resize handler, so either event redoes the layout.
    ''' </summary>
    Private Sub summary_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        actions.size_limit(GroupBox1, Me)
        actions.centrize_panel(GroupBox1, Me)
    End Sub
End Class
