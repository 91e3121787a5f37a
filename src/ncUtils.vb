' Shared helpers that build SQL string literals, return the application folder and show errors in
' a separate form.
Option Explicit On
Option Strict On

Public Class ncUtils
    'Apr-19-08  Replace double quotes also
    Public Shared Function ReplaceEscapeChars(ByVal strCheck As String) As String
        If strCheck = "" Then Return strCheck
        ' Doubling each apostrophe keeps it inside a SQL literal, so it's becomes it''s.
        strCheck = strCheck.Replace("'", "''")
        strCheck = strCheck.Replace("""", """")
        Return strCheck
    End Function
    Public Shared Function PrepareStr(ByVal strVal As String) As String
        ' The input is trimmed first, so whitespace-only text yields '', and a Nothing argument
        ' throws on Trim.
        If strVal.Trim = "" Then Return "''"
        Return "'" & ReplaceEscapeChars(strVal.Trim()) & "'"
    End Function
    Public Shared Function App_Path() As String
        Return AppDomain.CurrentDomain.BaseDirectory()
    End Function
    Public Shared Sub show_error(ByVal oExp As Exception, Optional ByVal strSQL As String = "")
        Dim err As New frmError
        err.setEXP = oExp
        err.setSQLTEXT = strSQL
        err.Show()
    End Sub
End Class
