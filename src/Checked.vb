Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic

Module Checked
    Public Function CheckedValue(value As String) As String
        ' HTML entities become characters, e.g. "&amp;" becomes "&".
        Return Web.HttpUtility.HtmlDecode(value)
    End Function
    Public Function CheckedValue(value As Decimal) As String
        ' Uses the current culture's decimal separator.
        Return value.ToString()
    End Function
    Public Function CheckedValue(value As Integer) As Integer
        Return value
    End Function
End Module
