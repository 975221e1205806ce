Imports System.Drawing.Printing

''' <summary>
''' Prints a DataGridView one page at a time: the title, the column headers and the rows that fit.
''' </summary>
Public Class DataGridViewPrinter
    Private grid As DataGridView
    Private doc As PrintDocument
    Private center_on_page As Boolean
    Private with_title As Boolean
    Private title_text As String
    Private title_font As Font
    Private title_color As Color
    Private with_paging As Boolean
    Private with_page_numbers As Boolean
    Private page_number_font As Font
    Private next_row As Integer = 0
    Private page_no As Integer = 0

    ''' <summary>
    ''' Without paging only the first page is printed. With page numbers, "Page n" is printed at the
    ''' foot of each page, in the grid's font when no font is given.
    ''' </summary>
    Public Sub New(ByVal grid As DataGridView, ByVal doc As PrintDocument, ByVal center_on_page As Boolean, ByVal with_title As Boolean, ByVal title_text As String, ByVal title_font As Font, ByVal title_color As Color, ByVal with_paging As Boolean, ByVal with_page_numbers As Boolean, ByVal page_number_font As Font)
        Me.grid = grid
        Me.doc = doc
        Me.center_on_page = center_on_page
        Me.with_title = with_title
        Me.title_text = title_text
        Me.title_font = title_font
        Me.title_color = title_color
        Me.with_paging = with_paging
        Me.with_page_numbers = with_page_numbers
        Me.page_number_font = If(page_number_font, grid.Font)
    End Sub

    ''' <summary>
    ''' Draws the next page and returns True while rows remain for another page.
    ''' </summary>
    Public Function DrawDataGridView(ByVal g As Graphics) As Boolean
        ' The page is drawn in points, which every printer's Graphics scales alike. The page
        ' settings are in hundredths of an inch, 72 points to the inch.
        g.PageUnit = GraphicsUnit.Point
        Dim page As Rectangle = doc.DefaultPageSettings.Bounds
        Dim margins As Margins = doc.DefaultPageSettings.Margins
        Dim width As Single = (page.Width - margins.Left - margins.Right) * 0.72F
        Dim left_margin As Single = margins.Left * 0.72F
        Dim bottom As Single = (page.Bottom - margins.Bottom) * 0.72F
        Dim y As Single = (page.Top + margins.Top) * 0.72F
        page_no += 1

        If with_page_numbers Then bottom -= page_number_font.GetHeight(g)
        If with_title Then
            Dim size As SizeF = g.MeasureString(title_text, title_font, CInt(width))
            Using brush As New SolidBrush(title_color)
                g.DrawString(title_text, title_font, brush, If(center_on_page, left_margin + (width - size.Width) / 2, left_margin), y)
            End Using
            y += size.Height + title_font.GetHeight(g) / 2
        End If

        ' Columns are as many points wide as they are pixels on the grid, shrunk together when they
        ' are wider than the page.
        Dim columns As New List(Of DataGridViewColumn)
        Dim total As Single = 0
        For Each col As DataGridViewColumn In grid.Columns
            If col.Visible Then
                columns.Add(col)
                total += col.Width
            End If
        Next
        Dim scale As Single = Math.Min(1, width / total)
        Dim left As Single = If(center_on_page, left_margin + (width - total * scale) / 2, left_margin)
        Dim row_height As Single = grid.Font.GetHeight(g) + 6

        draw_row(g, columns, scale, left, y, row_height, Nothing, True)
        y += row_height
        Dim drawn As Integer = 0
        Do While next_row < grid.Rows.Count AndAlso (y + row_height <= bottom OrElse drawn = 0)
            draw_row(g, columns, scale, left, y, row_height, grid.Rows(next_row), False)
            y += row_height
            next_row += 1
            drawn += 1
        Loop

        If with_page_numbers Then
            Dim text As String = "Page " & page_no
            Dim size As SizeF = g.MeasureString(text, page_number_font)
            g.DrawString(text, page_number_font, Brushes.Black, left_margin + (width - size.Width) / 2, bottom)
        End If

        Dim more As Boolean = with_paging AndAlso next_row < grid.Rows.Count
        If Not more Then
            ' Ready to print the grid again from its first row.
            next_row = 0
            page_no = 0
        End If
        Return more
    End Function

    Private Sub draw_row(ByVal g As Graphics, ByVal columns As List(Of DataGridViewColumn), ByVal scale As Single, ByVal x As Single, ByVal y As Single, ByVal height As Single, ByVal row As DataGridViewRow, ByVal header As Boolean)
        For Each col As DataGridViewColumn In columns
            Dim cell As New RectangleF(x, y, col.Width * scale, height)
            Dim text As String
            If header Then
                g.FillRectangle(Brushes.LightGray, cell)
                text = col.HeaderText
            Else
                text = Convert.ToString(row.Cells(col.Index).FormattedValue)
            End If
            g.DrawRectangle(Pens.Black, cell.X, cell.Y, cell.Width, cell.Height)
            g.DrawString(text, grid.Font, Brushes.Black, New RectangleF(cell.X + 2, cell.Y + 3, cell.Width - 4, cell.Height - 3))
            x += cell.Width
        Next
    End Sub
End Class
