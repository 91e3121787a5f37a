''' <summary>
''' Subclass of clsT_APPCONFIG that forwards its connection string and record key unchanged.
''' </summary>
Public Class clsAPPCONFIG
    Inherits clsT_APPCONFIG

    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        MyBase.New(conString, RecordSeq)
    End Sub
End Class
