' Lists the configured business's pending donations as a two-level tree, with one root per charity
' and one child per donation labelled "id) amount". Checking or unchecking a donation child adds
' or subtracts its amount in TextBox1, which keeps a running total. The payment button asks for a
' payment reference and marks each checked donation child as Paid with that reference. It then
' clears and reloads the tree.
Imports System.Configuration
Public Class donors
    ''' <summary>
    ''' Read once and joined unquoted into every query, so the setting must be something the SQL
    ''' accepts as written, such as a number.
    ''' </summary>
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")

    Private Sub donors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_donations_details()
    End Sub
    Private Sub load_donations_details()

        Try
            Dim nodez As TreeNode
            Dim tblp As New DataTable
            Dim crspt As Int32 = Nothing
            ' Grouping by don_charity gives one row per charity with pending donations, and each
            ' row becomes a root node named through dbase.get_charity.
            tblp = dbase.retriveDataToDataGrid( _
                    "select don_charity from go_donations where don_business=" & BUSINESS & " and " & _
                    "don_status='Pending'  group by don_charity")

            If Not tblp Is Nothing AndAlso tblp.Rows.Count > 0 Then
                For crspt = 0 To tblp.Rows.Count - 1
                    nodez = TreeView1.Nodes.Add(dbase.get_charity(tblp.Rows.Item(crspt).Item(0).ToString))
                Next

                ' Children are filled in a second pass. AddMoreChildren turns the root's display
                ' text back into an id with get_charity_id, so that name must map back to the
                ' charity.
                For Each nodez In TreeView1.Nodes
                    AddMoreChildren(nodez)
                Next

            End If

        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 2000", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub AddMoreChildren(ByVal parentree As TreeNode)
        Try
            Dim ctr As Int32 = 0
            Dim itr As Int32 = 0
            Dim tblp As New DataTable
            tblp = dbase.retriveDataToDataGrid( _
                    "select don_id, don_amount from go_donations where don_business=" & BUSINESS & " and " & _
                    "don_status='Pending' and don_charity=" & dbase.get_charity_id(parentree.Text))

            If Not tblp Is Nothing AndAlso tblp.Rows.Count > 0 Then
                For itr = 0 To tblp.Rows.Count - 1
                    ' add_total_nodes and RecurseNodes both parse this label. For don_id 17 and
                    ' amount 25.5 it reads "17) 25.5", so changing the format breaks the total and
                    ' the update.
                    parentree.Nodes.Add(tblp.Rows.Item(itr).Item(0) & ") " & tblp.Rows.Item(itr).Item(1))
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 2001", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, whether the user or code changes the check.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        add_total_nodes(e.Node)
    End Sub

    Private Sub add_total_nodes(ByVal n As TreeNode)
        ' Mid is 1-based and IndexOf is 0-based, so for "17) 25.5" IndexOf gives 2 and Mid starts
        ' at 4, reading "25.5". Charity nodes have no parent and leave the total as it is, even
        ' when their name starts with a digit.
        If n.Checked = True AndAlso n.Parent IsNot Nothing AndAlso Val(Mid(n.Text, n.Text.IndexOf(") ") + 2, n.Text.Length)) > 0 Then
            TextBox1.Text = Val(TextBox1.Text) + Val(Mid(n.Text, n.Text.IndexOf(") ") + 2, n.Text.Length))
        End If
        ' Subtracts the same parsed amount that checking added, so checking and then unchecking a
        ' donation leaves the total where it was.
        If n.Checked = False AndAlso n.Parent IsNot Nothing AndAlso Val(Mid(n.Text, n.Text.IndexOf(") ") + 2, n.Text.Length)) > 0 Then
            TextBox1.Text = Val(TextBox1.Text) - Val(Mid(n.Text, n.Text.IndexOf(") ") + 2, n.Text.Length))
        End If
    End Sub

    Private Sub apply_paid()
        'now loop through treeview nodes checking for checked ones
        'and applying 'paid' and thereafter recollecting total value.
        Try
            Dim treep As TreeNode
            Dim trxn As String = Nothing
            ' Val gives 0 for empty text, so nothing happens while no amount is checked.
            If Val(TextBox1.Text) > 0 Then

                ' The disabled tree stops check changes from moving the total while the reference
                ' is being asked for.
                TreeView1.Enabled = False

                ' InputBox returns an empty string on Cancel, so an empty answer cancels the payment
                ' and gives the tree back.
                While trxn Is Nothing Or trxn = ""
                    trxn = InputBox("Please enter payment id (check no, transaction no or a note)", "Paid")
                    If trxn = "" Then
                        TreeView1.Enabled = True
                        Exit Sub
                    End If
                End While

                ' Only each root's children are passed in, so a checked charity node is never
                ' updated itself, only its checked donations.
                For Each treep In TreeView1.Nodes
                    RecurseNodes(treep.Nodes, trxn)
                Next
                ' The reload drops the paid rows because the loading query selects only Pending
                ' donations.
                reset_tree()
            End If
        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 2002", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        apply_paid()

    End Sub

    Private Sub RecurseNodes(ByVal Node As TreeNodeCollection, ByVal trxn As String)
        Try
            Dim treep As TreeNode
            Dim idd As Int64 = 0

            For Each treep In Node
                If treep.Checked = True Then
                    ' Mid is 1-based and takes IndexOf(")") characters, so for "17) 25.5" it reads
                    ' 2 characters, "17", which is then converted to Int64.
                    idd = Mid(treep.Text, 1, treep.Text.IndexOf(")"))
                    ' Backslashes and single quotes in the reference are doubled before it is
                    ' placed inside the quoted SQL text.
                    dbase.ActionRecord("update go_donations set don_status='Paid',comment='" & trxn.Replace("\", "\\").Replace("'", "''") & "' where don_id=" & idd)
                    RecurseNodes(treep.Nodes, trxn)
                End If
            Next

        Catch ex As Exception
            MessageBox.Show("An error occured while your request being processed.", "Error 2003", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_tree()
    End Sub
    ''' <summary>
    ''' The total is cleared before the reload because the rebuilt nodes all start unchecked.
    ''' </summary>
    Private Sub reset_tree()
        TextBox1.ResetText()
        TreeView1.Enabled = True
        TreeView1.Nodes.Clear()
        load_donations_details()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        reset_tree()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resize and SizeChanged both run the same centering and size limit on GroupBox1.
    ''' </summary>
    Private Sub donors_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        actions.centrize_panel(Me.GroupBox1, Me)
        actions.size_limit(Me.GroupBox1, Me)
    End Sub

    Private Sub donors_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        actions.centrize_panel(Me.GroupBox1, Me)
        actions.size_limit(Me.GroupBox1, Me)
    End Sub
End Class
