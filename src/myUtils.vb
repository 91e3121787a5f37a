' Reformats a date string, by default in year/day/month order.
Option Explicit On
Option Strict On

Public Class myUtils
    Public Shared Function FixDate(ByVal sDT As String, Optional ByVal dtFormat As String = "") As String
        Dim sFormat As String = "yyyy/dd/MM", sDateTime As String = ""
        ' VB compares Nothing as equal to "", so a null input also returns an empty string.
        If sDT = String.Empty Or sDT = "" Then
            Return ""
        Else
            If dtFormat = String.Empty Then
                ' For example, "2020-03-15" becomes 2020/15/03 with the culture's date separator,
                ' and text that does not parse throws FormatException.
                sDateTime = Convert.ToDateTime(sDT).ToString(sFormat)
            Else
                sDateTime = Convert.ToDateTime(sDT).ToString(dtFormat)
            End If
            Return sDateTime
        End If
    End Function
End Class
