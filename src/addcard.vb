Imports System.Configuration

Public Class addcard
    ''' <summary>
    ''' BUSINESS and CARDS are read from appSettings once for each form instance; CARDS is the card
    ''' number length kept as text, which VB converts wherever it is used as a number.
    ''' </summary>
    Dim BUSINESS As String = ConfigurationManager.AppSettings("BUSINESS")
    Dim CARDS As String = ConfigurationManager.AppSettings("CARDS")

    ''' <summary>
    ''' This runs on each size change: the minimum size is set first so the form cannot shrink below
    ''' the group box, and then the box is centred.
    ''' </summary>
    Private Sub addcard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize, Me.SizeChanged
        size_limit(GroupBox1, Me)
        centrize_panel(GroupBox1, Me)
    End Sub

    Private Sub addcard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The hidden cardno box takes swipes and puts the card number into TextBox1, and the two
        ' pictures show whether it has focus.
        swipe_box(cardno, TextBox1, PictureBox1, PictureBox3)
        TextBox1.MaxLength = CARDS
        reset_form()
    End Sub

    ''' <summary>
    ''' This clears both boxes and gives focus back to the swipe box, ready for the next card.
    ''' </summary>
    Private Sub reset_form()
        TextBox1.ResetText()
        cardno.ResetText()
        cardno.Select()
        cardno.Focus()
    End Sub

    ''' <summary>
    ''' The card is stored for this business but not Active: "Activate a Card" activates it.
    ''' </summary>
    Private Sub add_card()
        ' The card must have exactly CARDS characters and must not already be stored before the
        ' insert runs; with CARDS at 16, a 15-character number stops at the first message.
        If TextBox1.Text.Length <> CARDS Then
            MessageBox.Show("Please make sure that a " & CARDS & " digits card number is entered.", "Invalid Card Number", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf logininfo("select * from uwad_cards where card_no=@p0", TextBox1.Text) Then
            MessageBox.Show("This card already exists in our data base.", "Card Number", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf ActionRecord("insert into uwad_cards(card_no,card_created,card_biz) values(@p0,@p1,@p2)", TextBox1.Text, DateTime.Now, BUSINESS) > 0 Then
            MessageBox.Show("Card number " & TextBox1.Text & " was added to the data base.", "Add", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The form is reset after every outcome, so a rejected number must be entered again.
        reset_form()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        add_card()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        reset_form()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
