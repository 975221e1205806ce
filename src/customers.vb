''' <summary>
''' Lists the configured business's customers in a grid and lets the user export that grid to an
''' Excel workbook or print it. On load, list_customers runs one grouped query and binds the result
''' to DataGridView1, which both other features read. Export goes from Button2 through get_name's
''' save dialog to send_to_excel, which copies the grid into a DataTable and then into a new
''' workbook through Excel Interop. Printing needs SetupThePrinting to build MyDGVPrinter before
''' Print is called, because each PrintPage event draws through that object.
''' </summary>
Public Class customers
    Private MyDGVPrinter As DataGridViewPrinter
    ''' <summary>
    ''' Read once when the form is created; a missing key leaves Nothing, which list_customers turns
    ''' into an empty string.
    ''' </summary>
    Private BUSINESS As String = Configuration.ConfigurationManager.AppSettings("BUSINESS")
    ''' <summary>
    ''' Repeats the layout calls made in SizeChanged, so GroupBox1 is laid out again whichever event
    ''' fires.
    ''' </summary>
    Private Sub customers_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub customers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    
    Private Sub list_customers()
        Dim dbtable As DataTable = New DataTable
        Dim cmd As String
        Try
            ' The inner join with grouping by visit_customer gives one row per customer who has
            ' visits, so customers with no visits never appear. The business value is escaped
            ' before being spliced into the SQL. ChrW(160) joins "Last" and "Visit" into one
            ' unquoted alias that displays with a space.
            cmd = "select customer_name as name, customer_email as Email,DATE_FORMAT(customer_dob,'%m/%d/%Y') As DOB , count(visit_customer) as visits, MAX(visit_date) as Last" & ChrW(160) & "Visit from uwad_customer inner join uwad_visit on customer_id=visit_customer where customer_biz='" + MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(BUSINESS, "")) + "' group by  visit_customer"

            dbtable = dbase.retriveDataToDataGrid(cmd)
            ' A missing or empty result leaves the grid unbound, so the export and print buttons
            ' find RowCount 0 and do nothing.
            If Not dbtable Is Nothing Then
                If dbtable.Rows.Count > 0 Then
                    DataGridView1.DataSource = dbtable
                    format_datagridview(DataGridView1)
                End If
            End If
        Catch ex As Exception
            ' Query and binding failures only show this message, and the form stays open.
            MessageBox.Show(ex.Message, "Error 558", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub customers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        list_customers()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGridView1.RowCount > 0 Then
            get_name("Bluebird Vouchers - Customer List", DataGridView1)
        End If
    End Sub
    Private Sub send_to_excel(ByVal saved_filename As String, ByVal xdgw As DataGridView)
        ' An empty grid is refused. A grid over 65000 rows is also refused, which keeps the data
        ' plus the header row within the 65,536 rows of an .xls worksheet.
        If xdgw.Columns.Count = 0 Or xdgw.Rows.Count = 0 Or xdgw.Rows.Count > 65000 Then
            MessageBox.Show("Error 119: Invalid number of records selected for transfer.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim dbsource As DataSet
        dbsource = New DataSet
        dbsource.Tables.Add()
        Dim i As Integer
        Dim j As Integer

        ' Header texts become the DataTable's column names. Duplicate header texts would make
        ' Columns.Add throw, and get_name would then report it.
        For i = 0 To xdgw.ColumnCount - 1
            dbsource.Tables(0).Columns.Add(xdgw.Columns(i).HeaderText)
        Next

        Dim newrows As DataRow

        For i = 0 To xdgw.RowCount - 1
            newrows = dbsource.Tables(0).NewRow
            For j = 0 To xdgw.Columns.Count - 1
                newrows(j) = xdgw.Rows(i).Cells(j).Value
            Next
            dbsource.Tables(0).Rows.Add(newrows)
        Next

        Dim x As New Microsoft.Office.Interop.Excel.Application
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = x.Workbooks.Add
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet = wb.ActiveSheet

        Dim DT As DataTable = dbsource.Tables(0)
        Dim DC As DataColumn
        Dim DR As DataRow
        Dim intRow As Integer
        Dim intCol As Integer
        intRow = 0
        intCol = 0

        ' Export Column Names
        For Each DC In DT.Columns
            ' Excel cells are 1-based, so the headers fill row 1 starting at column 1.
            intCol = intCol + 1
            x.Cells(1, intCol) = DC.ColumnName
        Next

        ' Export the Rows
        For Each DR In DT.Rows
            intRow = intRow + 1
            intCol = 0

            For Each DC In DT.Columns
                intCol = intCol + 1
                ' Data is shifted down one row past the header. The first DataRow has intRow 1 and
                ' is written to sheet row 2.
                x.Cells(intRow + 1, intCol) = DR(DC.ColumnName)
            Next
        Next

        ws.Columns.AutoFit()
        Dim ExcelSaveda As String
        Dim IsSaveAs As Boolean = False
        ExcelSaveda = saved_filename

        Try
            Dim f As System.IO.FileStream = System.IO.File.OpenWrite(ExcelSaveda)
            f.Close()
        Catch exp As Exception
            IsSaveAs = False
        End Try

        ' The save dialog has already confirmed the overwrite, so the old file is removed before
        ' SaveAs writes the new one. If either fails, the hidden Excel is quit before the error goes
        ' on to get_name.
        Try
            ' If the delete or SaveAs fails, the rethrown exception reaches get_name's catch.
            If System.IO.File.Exists(ExcelSaveda) Then
                System.IO.File.Delete(ExcelSaveda)
            End If

            wb.SaveAs(ExcelSaveda)
        Catch
            x.Quit()
            Throw
        End Try
        MessageBox.Show("Data transfer completed successfully.", "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The saved file is reopened in the same Excel instance and shown to the user. This
        ' instance is never quit here.
        x.Workbooks.Open(ExcelSaveda)
        x.Visible = True


    End Sub

    Private Sub get_name(ByVal fname As String, ByVal gdgw As DataGridView)
        Try
            Dim fn As New SaveFileDialog
            fn.OverwritePrompt = True
            fn.FileName = fname
            ' Only .xls can be chosen, to match the row limit checked in send_to_excel.
            fn.Filter = "XLS (*.xls)|*.xls;"
            Dim xc As DialogResult
            xc = fn.ShowDialog()
            If xc = Windows.Forms.DialogResult.OK Then
                send_to_excel(fn.FileName, gdgw)
            End If
        Catch ex As Exception
            ' Every exception from send_to_excel ends here with this one fixed message, whatever
            ' its cause.
            MessageBox.Show("Error 115: No data available for transfer.", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If DataGridView1.RowCount > 0 Then
                Dim print_as As String = "Customers List"
                ' Print is called only after the user confirms the print dialog. Confirming is
                ' also what creates the MyDGVPrinter that PrintPage depends on.
                If SetupThePrinting(print_as, DataGridView1) Then
                    MyPrintDocument.Print()
                End If
            Else
                MessageBox.Show("There is nothing to print!", "Empty", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed." & vbNewLine & ex.Message, "Error 34", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Function SetupThePrinting(ByVal prname As String, ByVal dgw As DataGridView) As Boolean

        Dim MyPrinterName As String = Nothing

        MyPrintDocument.DocumentName = "Bluebird Vouchers - Customer List"

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Sets the value of MyPrinterName to the currently selected printer.

            MyPrinterName = PrintDialog1.PrinterSettings.PrinterName
            MyPrintDocument.PrinterSettings.PrinterName = MyPrinterName
            ' Margins are in hundredths of an inch, so each edge is set to 0.01 inch.
            MyPrintDocument.DefaultPageSettings.Margins = New Drawing.Printing.Margins(1, 1, 1, 1)

            ' A fresh printer object is built for each confirmed job, so page tracking starts over
            ' every time Print is called.
            MyDGVPrinter = New DataGridViewPrinter(dgw, MyPrintDocument, True, True, prname, New Font("Tahoma", 18, FontStyle.Bold, GraphicsUnit.Point), Color.Black, True, True, Nothing)

            Return True
        End If

        Return False
    End Function

    Private Sub MyPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles MyPrintDocument.PrintPage
        Try
            ' Each PrintPage event draws one page. Setting HasMorePages when DrawDataGridView
            ' returns True makes PrintDocument raise the event again for the next page.
            Dim bContinue As Boolean = MyDGVPrinter.DrawDataGridView(e.Graphics)
            If bContinue Then
                e.HasMorePages = True
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed." & vbNewLine & ex.Message, "Error 35", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
