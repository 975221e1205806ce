Imports System.Text.RegularExpressions

Public Module StringFunctions

    ''' <summary>
    ''' True while the login form is open over Form1, so Form1_GotFocus leaves the menu alone.
    ''' </summary>
    Public form_open As Boolean = False

    Public Function IsEmailAddress(ByVal text As String) As Boolean
        Return Regex.IsMatch(text, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    ''' <summary>
    ''' The file name at the end of a Windows or URL path.
    ''' </summary>
    Public Function GetFullName(ByVal path As String) As String
        Return path.Substring(path.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
    End Function

End Module
