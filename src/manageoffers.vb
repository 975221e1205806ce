' Lets the user browse, edit and delete the offers stored for one business, whose id comes from
' the BUSINESS application setting. On load the offers are read into DataGrid1. Nearly every grid
' event then calls fill_fields, which copies the current row into the edit controls by column
' position: 0 id, 1 name, 2 description, 3 picture, 4 video, 5 start, 6 end and 8 status. Saving
' and deleting each run one statement limited to that business and then clear and reload the grid,
' so the grid's column order must keep matching the select list in get_offers.
Imports System
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data
Imports MySql.Data
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient
Imports System.Configuration
Imports enchanted.StringFunctions
Imports enchanted.finput

Public Class manageoffers

    ''' <summary>
    ''' Read once when the form is created and inserted into every select, update and delete, so
    ''' each statement only touches this business's rows.
    ''' </summary>
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    ''' <summary>
    ''' The wait cursor stays up for the whole database read in get_offers.
    ''' </summary>
    Private Sub manageoffers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        get_offers()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' The aliased column order here fixes the indexes used by fill_fields, the double-click
    ''' handler, the menu viewers and the delete path. On any failure one message is shown and
    ''' DataSource is not reassigned, so a grid that was cleared beforehand stays empty.
    ''' </summary>
    Private Sub get_offers()
        Dim query As String = Nothing
        Dim result As Integer = 0
        Dim k As DataTable = New DataTable
        Try
            query = "select offer_id as ID, offer_name as Name,offer_desc as Description,offer_picture as Picture,offer_video as Video,offer_start as Start,offer_end as End,offer_hits as Hits,offer_status as Status,offer_visited as Visit from uwad_offers where offer_business=" & BUSINESS
            k = dbase.retriveDataToDataGrid(query)
            DataGrid1.DataSource = k
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 301", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Hands the value to the shell, so a web address opens in the default browser and a file path
    ''' opens in the program registered for its type. A failure, such as a missing file, is reported
    ''' as Error 304.
    ''' </summary>
    Private Sub show_pic(ByVal u As String)
        Try
            Process.Start(u)
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 304", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        fill_fields()
    End Sub
    ''' <summary>
    ''' Only a double-click on the picture column (3) or the video column (4) opens anything, and an
    ''' empty cell is skipped. Both checks read the same current cell, so at most one branch runs.
    ''' </summary>
    Private Sub DataGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim url As String = Nothing
        If DataGrid1.CurrentCell.ColumnNumber = 3 Then
            url = DataGrid1.Item(DataGrid1.CurrentRowIndex, 3).ToString
            If Not url Is Nothing AndAlso url <> "" Then
                show_pic(url)
            End If
        End If
        If DataGrid1.CurrentCell.ColumnNumber = 4 Then
            url = DataGrid1.Item(DataGrid1.CurrentRowIndex, 4).ToString
            If Not url Is Nothing AndAlso url <> "" Then
                show_pic(url)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Menu counterpart of the double-click that always reads column 3 of the current row,
    ''' whichever cell is selected.
    ''' </summary>
    Private Sub view_image()
        Dim url As String = Nothing
        url = DataGrid1.Item(DataGrid1.CurrentRowIndex, 3).ToString
        If Not url Is Nothing AndAlso url <> "" Then
            show_pic(url)
        End If
    End Sub
    ''' <summary>
    ''' Same as view_image but for the video column (4).
    ''' </summary>
    Private Sub view_video()
        Dim url As String = Nothing
        url = DataGrid1.Item(DataGrid1.CurrentRowIndex, 4).ToString
        If Not url Is Nothing AndAlso url <> "" Then
            show_pic(url)
        End If
    End Sub
    Private Sub ShowPictureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPictureToolStripMenuItem.Click
        view_image()
    End Sub
    Private Sub PlayVideoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayVideoToolStripMenuItem.Click
        view_video()
    End Sub
    Private Sub EditOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub DeleteOfferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOfferToolStripMenuItem.Click
        ' With no current row there is no offer to delete. Val yields 0 for a missing or non-numeric
        ' id, and 0 matches no row.
        If DataGrid1.CurrentRowIndex < 0 Then Exit Sub
        ' Val turns the id text into a number, so "17" becomes 17. The grid is unbound before
        ' fill_fields runs, which blanks the edit controls before get_offers rebinds fresh data.
        remove_offer(Val(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0).ToString()))
        DataGrid1.DataSource = Nothing
        fill_fields()
        get_offers()

    End Sub
    ''' <summary>
    ''' Asks for confirmation using the name in column 1 of the current row. If the user answers No,
    ''' rr stays 0 and nothing is deleted or reported. The delete is also limited to BUSINESS, so an
    ''' id belonging to another business matches no row.
    ''' </summary>
    Private Sub remove_offer(ByVal oid As Integer)
        Try
            Dim rr As Integer = 0
            If MessageBox.Show("Are you sure you want to delete " & DataGrid1.Item(DataGrid1.CurrentRowIndex, 1).ToString() & " offer?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                rr = dbase.ActionRecord("delete from uwad_offers where offer_id=" & oid & " and offer_business=" & BUSINESS)
            End If
            ' ActionRecord's count of affected rows decides the message. Zero rows, whether
            ' declined or unmatched, shows nothing.
            If rr > 0 Then
                MessageBox.Show("Offer was removed successfully.", "Removed", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 306", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Key, mouse and navigate events refresh the edit fields as CurrentCellChanged does, so the
    ''' controls follow the selection however it moves.
    ''' </summary>
    Private Sub DataGrid1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid1.KeyDown
        fill_fields()
    End Sub
    Private Sub DataGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDown
        fill_fields()
    End Sub

    Private Sub DataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        fill_fields()
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate
        fill_fields()
    End Sub
    ''' <summary>
    ''' Every control is reset first, so a row that fails part way through never leaves values from
    ''' the previous row behind. The empty Catch absorbs such failures, for example when there is no
    ''' current row or when CDate cannot parse a date cell.
    ''' </summary>
    Private Sub fill_fields()
        Try
            TextBox1.ResetText()
            TextBox2.ResetText()
            TextBox3.ResetText()
            TextBox4.ResetText()
            Label8.Text = ""
            DateTimePicker1.Value = Date.Now
            DateTimePicker2.Value = Date.Now
            ListBox1.SelectedIndex = -1
            Label8.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 0).ToString()
            TextBox1.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 1).ToString()
            TextBox2.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 2).ToString()
            TextBox3.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 3).ToString()
            TextBox4.Text = DataGrid1.Item(DataGrid1.CurrentRowIndex, 4).ToString()
            ' CDate parses the cell text using the current culture. If it throws, the status
            ' selection below is skipped and the list stays unselected.
            DateTimePicker1.Value = CDate(DataGrid1.Item(DataGrid1.CurrentRowIndex, 5).ToString())
            DateTimePicker2.Value = CDate(DataGrid1.Item(DataGrid1.CurrentRowIndex, 6).ToString())
            ' The stored status is selected in the list, which holds every status an offer is saved
            ' with.
            ListBox1.SelectedIndex = ListBox1.Items.IndexOf(DataGrid1.Item(DataGrid1.CurrentRowIndex, 8).ToString())
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Validates the edit controls, then writes them back to the row whose id is shown in Label8,
    ''' again limited to BUSINESS.
    ''' </summary>
    Private Sub update_offer()
        Dim sql As String = Nothing
        Dim ro As Integer = 0
        Dim pp As String = Nothing
        ' Rejects a blank name or description, a missing status, an end before the start, or a
        ' start more than one day in the past. A start set two days back fails even if it matches
        ' the stored value. Or evaluates every condition, and none of them can throw.
        If TextBox1.Text.Length <= 0 Or TextBox2.Text.Length <= 0 Or DateTimePicker1.Value > DateTimePicker2.Value Or DateTimePicker1.Value < Date.Now.AddDays(-1) Or ListBox1.SelectedIndex < 0 Or DateTimePicker2.Value < DateTimePicker1.Value Then
            TextBox1.Focus()
            TextBox1.SelectAll()
            MessageBox.Show("Please fill in the blank fields, Check Date fields and try again!", "Missing Data", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        Else
            Try
                ' The picture column stores an address built from the file name that GetFullName
                ' derives from TextBox3. A blank box stores an empty string, so clearing the box
                ' clears the stored picture.
                If TextBox3.Text.Length > 0 Then
                    pp = "http://offers.example/images/" & StringFunctions.GetFullName(TextBox3.Text)
                Else
                    pp = ""
                End If
                ' Text fields pass through MySqlHelper.EscapeString. Dates are written as
                ' year/month/day without zero padding, so month 3, day 5 becomes 3/5 after the
                ' year.
                sql = "update uwad_offers set offer_name='" & MySqlHelper.EscapeString(TextBox1.Text) & "',offer_desc='" & MySqlHelper.EscapeString(TextBox2.Text) & "',offer_picture='" & _
                MySqlHelper.EscapeString(pp) & "',offer_video='" & MySqlHelper.EscapeString(TextBox4.Text) & "',offer_status='" & ListBox1.SelectedItem & "',offer_start='" & _
                DateTimePicker1.Value.Year & "/" & DateTimePicker1.Value.Month & "/" & DateTimePicker1.Value.Day & "',offer_end='" & _
                DateTimePicker2.Value.Year & "/" & DateTimePicker2.Value.Month & "/" & DateTimePicker2.Value.Day & "' WHERE offer_business=" & _
                BUSINESS & " and offer_id=" & Val(Label8.Text)
                ro = dbase.ActionRecord(sql)
                If ro > 0 And InStr(TextBox3.Text, "http://") = 0 Then
                    webaccess.ftp_upload(TextBox3.Text, StringFunctions.GetFullName(TextBox3.Text))
                End If
                MessageBox.Show("Record was updated successfully.", "Update", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("An error occured while offer was being updated. Please report the following message if the error persists." & vbNewLine & "An error occured while your request being processed.", "Error 109", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Resize both limits GroupBox1 to the form and centres it in Panel1, while SizeChanged only
    ''' applies the limit.
    ''' </summary>
    Private Sub manageoffers_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        size_limit(GroupBox1, Me)
        centrize_in_panel(GroupBox1, Panel1)
    End Sub

    Private Sub manageoffers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        size_limit(GroupBox1, Me)
    End Sub

    ''' <summary>
    ''' Only the chosen path is stored in TextBox3. Nothing is read or uploaded until update_offer
    ''' runs.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Dialog As OpenFileDialog = New OpenFileDialog
        Dialog.InitialDirectory = "c:\"
        Dialog.Filter = "JPEG files (*.jpg)|*.jpg"
        Dialog.FilterIndex = 1
        Dialog.RestoreDirectory = True

        If Dialog.ShowDialog() = DialogResult.OK Then
            Try
                TextBox3.Text = Dialog.FileName()
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: An error occured while your request being processed.")
            Finally
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves, then unbinds and reloads the grid so it shows what the database now holds, whether or
    ''' not the save passed validation.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cursor.Current = Cursors.WaitCursor
        update_offer()
        DataGrid1.DataSource = Nothing
        get_offers()
        Cursor.Current = Cursors.Default
    End Sub
End Class
