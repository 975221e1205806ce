' Stand-in for Excel, a host program this machine does not have. It keeps the cells the program
' writes and saves a sheet as tab-separated text, which Excel opens, under the name it is given.
Imports System.Collections.Generic
Imports System.IO

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()
        Public Property Visible As Boolean

        ''' <summary>No Excel process runs behind this stand-in: quitting drops its workbooks.</summary>
        Public Sub Quit()
            Workbooks.Last = Nothing
        End Sub

        ''' <summary>The cells of the active sheet of the last workbook added or opened.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return Workbooks.Last.ActiveSheet.Cells
            End Get
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Friend Last As Workbook

        Public Function Add() As Workbook
            Last = New Workbook()
            Return Last
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Add()
            Dim lines As String() = File.ReadAllLines(Filename)
            For r As Integer = 0 To lines.Length - 1
                Dim fields As String() = lines(r).Split(ControlChars.Tab)
                For c As Integer = 0 To fields.Length - 1
                    Last.ActiveSheet.Cells(r + 1, c + 1) = fields(c)
                Next
            Next
            Return Last
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property ActiveSheet As New Worksheet()

        Public Sub SaveAs(ByVal Filename As String)
            Dim values As Dictionary(Of Tuple(Of Integer, Integer), Object) = ActiveSheet.Cells.values
            Dim rows As Integer = 0, cols As Integer = 0
            For Each cell As Tuple(Of Integer, Integer) In values.Keys
                rows = Math.Max(rows, cell.Item1)
                cols = Math.Max(cols, cell.Item2)
            Next
            Using w As New StreamWriter(Filename)
                For r As Integer = 1 To rows
                    Dim fields(cols - 1) As String
                    For c As Integer = 1 To cols
                        Dim v As Object = Nothing
                        If values.TryGetValue(Tuple.Create(r, c), v) AndAlso v IsNot Nothing Then fields(c - 1) = v.ToString().Replace(ControlChars.Tab, " "c)
                    Next
                    w.WriteLine(String.Join(ControlChars.Tab, fields))
                Next
            End Using
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Property Cells As New Range()
        Public ReadOnly Property Columns As Range
            Get
                Return Cells
            End Get
        End Property
    End Class

    Public Class Range
        Friend ReadOnly values As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        ''' <summary>The value of the cell at a 1-based row and column.</summary>
        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Dim v As Object = Nothing
                values.TryGetValue(Tuple.Create(CInt(RowIndex), CInt(ColumnIndex)), v)
                Return v
            End Get
            Set(ByVal value As Object)
                values(Tuple.Create(CInt(RowIndex), CInt(ColumnIndex))) = value
            End Set
        End Property

        ''' <summary>A text sheet has no column widths to fit.</summary>
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace
