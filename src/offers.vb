' Shows the offers of one business in a grid, and lets the user refresh, remove, end, extend, edit
' or export them. list_offers fills the grid from a query whose column order sets the cell
' positions the menu handlers read. The menu handlers loop over the selected rows and act on each
' by its Id, then click Button2 to reload the grid. Export goes from Button3 to get_name, which
' asks for a file name, and then to send_to_excel, which copies the grid into a DataTable and
' writes it to a new Excel workbook through Office interop.
Imports System.IO
Imports Microsoft.Office.Interop

Public Class offers
    ''' <summary>
    ''' Read from the app settings when the form is created and added unquoted to each query in this
    ''' form, so reads and changes only reach rows whose offer_business matches it.
    ''' </summary>
    Dim BUSINESS As String = Configuration.ConfigurationManager.AppSettings("BUSINESS")
    Private Sub offers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.DataSource = Nothing
        list_offers()
    End Sub
    ''' <summary>
    ''' Resize and SizeChanged both apply the same size limit and centring to GroupBox1 after the
    ''' form's dimensions change.
    ''' </summary>
    Private Sub offers_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub
    Private Sub offers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub list_offers()
        Dim tx As New DataTable
        Try
            ' The aliases and their order matter: the handlers read Id from cell 0, Offer from
            ' cell 1 and End from cell 6, so reordering the SELECT breaks removal, ending and
            ' extension.
            tx = retriveDataToDataGrid("SELECT offer_id as Id, offer_name as Offer ,offer_type as Points, offer_hits as Used, offer_status as Status, offer_start as Start, offer_end as End FROM uwad_offers where offer_business=" & BUSINESS)
            If Not tx Is Nothing Then
                ' A null or empty result leaves the data source as it was, so callers clear it
                ' beforehand.
                If tx.Rows.Count > 0 Then
                    DataGridView1.DataSource = tx
                    format_datagridview(DataGridView1)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 558", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub RemoveTheOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveTheOfferToolStripMenuItem.Click
        Dim myID As Long = 0
        Dim myOffer As String = Nothing
        Try
            ' With no row selected nothing happens, and the grid is not refreshed.
            If DataGridView1.SelectedRows.Count > 0 Then
                For Each r As DataGridViewRow In DataGridView1.SelectedRows
                    ' Val reads the leading number of the Id text. A cell whose Value is Nothing
                    ' throws here, and the catch below ends the whole loop without a refresh.
                    myID = Val(r.Cells(0).Value.ToString)
                    myOffer = r.Cells(1).Value.ToString
                    ' Each selected row gets its own question, and answering No skips only that
                    ' row.
                    If MessageBox.Show("Are you sure you want to remove " & myOffer & " ?", "Remove Offer", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ActionRecord("delete from uwad_offers where offer_id=" & myID & " and offer_business=" & BUSINESS)
                    End If
                Next

                ' Reloads through Button2's handler, whether or not any deletion was confirmed.
                Button2.PerformClick()
            End If
        Catch ex As Exception
            MessageBox.Show("Process failed. " & ex.Message, "Error 111", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Clearing first means an empty query result leaves an empty grid, because list_offers
        ' only sets a source when there are rows.
        DataGridView1.DataSource = Nothing
        list_offers()
    End Sub

    Private Sub EndTheOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndTheOfferToolStripMenuItem.Click
        Dim myID As Long = 0
        Dim myOffer As String = Nothing
        Dim myDateFormat As String = "yyyy-MM-dd"
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                For Each r As DataGridViewRow In DataGridView1.SelectedRows
                    myID = Val(r.Cells(0).Value.ToString)
                    myOffer = r.Cells(1).Value.ToString
                    If MessageBox.Show("Are you sure you want to end " & myOffer & " ?", "End Offer", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The same formatted current date goes into both date columns, so an ended
                        ' offer's start and end are equal.
                        ActionRecord("update uwad_offers set offer_status='ENDED', offer_end='" & DateTime.Now.ToString(myDateFormat) & "', offer_start='" & DateTime.Now.ToString(myDateFormat) & "' where offer_id=" & myID & " and offer_business=" & BUSINESS)
                    End If
                Next
                Button2.PerformClick()
            End If
        Catch ex As Exception
            MessageBox.Show("Process failed. " & ex.Message, "Error 112", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExtedTheOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtedTheOfferToolStripMenuItem.Click
        Dim myID As Long = 0
        Dim myOffer As String = Nothing
        Dim myDays As Integer = 0
        Dim myDateFormat As String = "yyyy-MM-dd"
        Dim myEnd As DateTime = Nothing
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                For Each r As DataGridViewRow In DataGridView1.SelectedRows
                    myID = Val(r.Cells(0).Value.ToString)
                    myOffer = r.Cells(1).Value.ToString
                    ' Visual Basic converts the End text to DateTime implicitly using the current
                    ' culture. Text it cannot parse throws and stops the loop.
                    myEnd = r.Cells(6).Value.ToString
                    ' Val takes the leading number, so "10" and "10 days" both give 10, "-3" moves
                    ' the end back three days, and Cancel or non-numeric text gives 0. The prompt
                    ' appears once for each selected row.
                    myDays = Val(InputBox("Enter number of DAYS that you want to exted this offer:", "Days"))
                    If MessageBox.Show("Are you sure you want to extend " & myOffer & " by " & myDays & " days?", "Extend Offer", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' The new end is counted from the stored end, not from today, and the
                        ' status becomes ACTIVE even when the days are 0.
                        ActionRecord("update uwad_offers set offer_status='ACTIVE', offer_end='" & myEnd.AddDays(myDays).ToString(myDateFormat) & "' where offer_id=" & myID & " and offer_business=" & BUSINESS)
                    End If
                Next
                Button2.PerformClick()
            End If
        Catch ex As Exception
            MessageBox.Show("Process failed. " & ex.Message, "Error 112", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub EditTheOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditTheOfferToolStripMenuItem.Click
        Dim myID As Long = 0
        ' One dialog serves every selected row. A form shown with ShowDialog is hidden rather than
        ' disposed when it closes, so it can be shown again with the next edited_offer, and
        ' Finally disposes it once.
        Dim ft As New editoffers
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                For Each r As DataGridViewRow In DataGridView1.SelectedRows
                    myID = Val(r.Cells(0).Value.ToString)
                    ft.edited_offer = myID
                    ft.ShowDialog()
                Next
                ' Reloads after all dialogs have closed, so changes made in editoffers appear in
                ' the grid.
                Button2.PerformClick()
            End If
        Catch ex As Exception
            MessageBox.Show("Process failed. " & ex.Message, "Error 112", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ft.Dispose()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Export only runs when the grid has rows, and the title becomes the suggested file name.
        If DataGridView1.RowCount > 0 Then
            get_name("Enchanted Gift Cards - Offers List", DataGridView1)
        End If
    End Sub
    Private Sub send_to_excel(ByVal saved_filename As String, ByVal xdgw As DataGridView)
        '/// more than 65K data limit 1st mess
        '///check if we can save, if yes save
        '///transfer data
        '///show it        
        If xdgw.Columns.Count = 0 Or xdgw.Rows.Count = 0 Or xdgw.Rows.Count > 65000 Then
            MessageBox.Show("Error 119: Invalid number of records selected for transfer.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim hh As New DataSet
        hh.Tables.Add()
        ' Header texts become DataTable column names, so two columns with the same header throw
        ' DuplicateNameException, which get_name reports as its no-data warning.
        For i As Integer = 0 To xdgw.ColumnCount - 1
            Dim cce As String = xdgw.Columns.Item(i).HeaderText
            hh.Tables(0).Columns.Add(cce)
        Next
        For i As Integer = 0 To xdgw.RowCount - 1
            Dim tr As DataRow = hh.Tables(0).NewRow
            For k As Integer = 0 To xdgw.Columns.Count - 1
                ' Values are copied by position k, so each one matches the column added at the
                ' same index.
                tr.Item(k) = xdgw.Rows(i).Cells(k).Value
            Next
            hh.Tables(0).Rows.Add(tr)
        Next
        Dim objExcel As Excel.ApplicationClass
        Dim objBook As Excel.Workbook
        Dim objSheet As Excel.Worksheet
        objExcel = New Excel.ApplicationClass
        objBook = objExcel.Workbooks.Add
        objSheet = objBook.ActiveSheet
        Dim dt As DataTable = hh.Tables(0)
        Dim dc As DataColumn
        Dim dr As DataRow
        Dim colIndex As Integer = 0
        Dim rowIndex As Integer = 0
        ' Excel cells are 1-based. Headers go in row 1 and data row n goes in Excel row n+1, so
        ' the first DataRow lands in row 2, column 1.
        For Each dc In dt.Columns
            colIndex = colIndex + 1
            objExcel.Cells(1, colIndex) = dc.ColumnName
        Next
        For Each dr In dt.Rows
            rowIndex = rowIndex + 1
            colIndex = 0
            For Each dc In dt.Columns
                colIndex = colIndex + 1
                objExcel.Cells(rowIndex + 1, colIndex) = dr(dc.ColumnName)
            Next
        Next
        objSheet.Columns.AutoFit()
        Dim isOkToSave As Boolean
        Dim saveAs As String = saved_filename
        isOkToSave = False
        ''check if okay by checking if file is open or can be opened
        Dim fs As FileStream
        Try
            ' OpenWrite creates the file when it is absent, and the existence check below then
            ' finds and deletes it. If the file is locked, the failure here is caught, and the
            ' delete below fails again and takes the quit-and-rethrow path.
            fs = File.OpenWrite(saveAs)
            'close file 
            fs.Close()
        Catch ex As Exception
            isOkToSave = False
        End Try
        ' The dialog has already confirmed any overwrite, and deleting the file keeps SaveAs from
        ' prompting a second time. If either fails, the hidden Excel is quit before the error
        ' goes on to get_name.
        Try
            If System.IO.File.Exists(saveAs) Then
                System.IO.File.Delete(saveAs)
            End If
            objBook.SaveAs(saveAs)
        Catch
            objExcel.Quit()
            Throw
        End Try
        MessageBox.Show("Data transfer completed successfully.", "Data Transfer", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The saved file is reopened in the same Excel instance, and making it visible hands that
        ' instance to the user instead of quitting it.
        objExcel.Workbooks.Open(saveAs)
        objExcel.Visible = True
        'https://support.microsoft.com/kb/306022        
    End Sub
    Private Sub get_name(ByVal fname As String, ByVal gdgw As DataGridView)
        Try
            Dim svf As New SaveFileDialog
            ' The overwrite question is asked here, which lets send_to_excel delete an existing
            ' file without asking again.
            svf.OverwritePrompt = True
            svf.FileName = fname
            svf.Filter = "XLS (*.xls)|*.xls;"
            If svf.ShowDialog = Windows.Forms.DialogResult.OK Then
                send_to_excel(svf.FileName, gdgw)
            End If
        Catch ex As Exception
            ' Any exception from send_to_excel, including the rethrown SaveAs failure, ends up as
            ' this one warning, whatever its cause.
            MessageBox.Show("Error 115: No data available for transfer.", "No Data", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
