Imports System.Data.OleDb

Public Class clsXSALINFO
    Inherits clsT_XSALINFO
    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        MyBase.New(conString, RecordSeq)
    End Sub

    ''' <summary>
    ''' An empty saleID deletes the row keyed by this object's sSAL_SEQ. A database failure leaves
    ''' its text in errorMsg; a non-numeric id is caught and dropped.
    ''' </summary>
    Public Sub deleteXSALINFO(Optional ByVal saleID As String = "")
        Dim sSQL As String = ""

        Try
            If String.IsNullOrEmpty(saleID) Then
                sSQL = "DELETE FROM T_XSALINFO WHERE SAL_SEQ = " & SqlInteger(Me.sSAL_SEQ)
            Else
                sSQL = "DELETE FROM T_XSALINFO WHERE SAL_SEQ = " & SqlInteger(saleID)
            End If

            executeSQL(sSQL)
        Catch ex As Exception

        End Try
    End Sub

    Private Shared Function SqlInteger(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.CurrentCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
