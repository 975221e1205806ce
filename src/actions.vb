''' <summary>
''' Layout and input helpers shared by the forms.
''' </summary>
Public Module actions

    ''' <summary>
    ''' Keeps the form from shrinking below the box it holds.
    ''' </summary>
    Public Sub size_limit(ByVal box As Control, ByVal frm As Form)
        Dim border As Size = frm.Size - frm.ClientSize
        frm.MinimumSize = New Size(box.Width + border.Width, box.Height + border.Height)
    End Sub

    ''' <summary>
    ''' Centres the box in the form's client area, never past its top left corner.
    ''' </summary>
    Public Sub centrize_panel(ByVal box As Control, ByVal frm As Form)
        box.Location = New Point(Math.Max(0, (frm.ClientSize.Width - box.Width) \ 2), Math.Max(0, (frm.ClientSize.Height - box.Height) \ 2))
    End Sub

    ''' <summary>
    ''' Centres the box across the panel, keeping its top.
    ''' </summary>
    Public Sub centrize_in_panel(ByVal box As Control, ByVal pnl As Control)
        box.Left = Math.Max(0, (pnl.ClientSize.Width - box.Width) \ 2)
    End Sub

    ''' <summary>
    ''' True drops the key: only digits, the decimal point and control keys such as backspace pass.
    ''' </summary>
    Public Function TrapKey(ByVal key As Integer) As Boolean
        Return Not (Char.IsDigit(ChrW(key)) OrElse key = Asc(".") OrElse key < 32)
    End Function

    ''' <summary>
    ''' The hidden swipe box of the card forms: the ready icon shows while it has focus, and a swipe
    ''' (a "^" in the text, or 12 characters or more) puts the card number it holds into the card box.
    ''' Once the track's end mark "?" is in, the track is selected, so the next swipe replaces it.
    ''' </summary>
    Public Sub swipe_box(ByVal swipe As TextBox, ByVal card As TextBox, ByVal ready As Control, ByVal not_ready As Control)
        AddHandler swipe.GotFocus, Sub()
                                       ready.Visible = True
                                       not_ready.Visible = False
                                   End Sub
        AddHandler swipe.LostFocus, Sub()
                                        ready.Visible = False
                                        not_ready.Visible = True
                                    End Sub
        AddHandler swipe.TextChanged, Sub()
                                          If swipe.Text.LastIndexOf("^") >= 0 Or swipe.Text.Length >= 12 Then
                                              card.Text = parse_card(swipe.Text)
                                              swipe.Select()
                                              swipe.Focus()
                                              If swipe.Text.EndsWith("?") Then swipe.SelectAll()
                                          End If
                                      End Sub
    End Sub

    Public Sub format_datagridview(ByVal grid As DataGridView)
        grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        grid.AutoResizeColumns()
    End Sub

End Module
