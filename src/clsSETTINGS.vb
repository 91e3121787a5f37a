''' <summary>
''' Adds only a constructor that forwards the connection string and record key to clsT_SETTINGS.
''' </summary>
Public Class clsSETTINGS
    Inherits clsT_SETTINGS

    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        MyBase.New(conString, RecordSeq)
    End Sub

End Class
