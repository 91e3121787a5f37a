''' <summary>
''' Adds only a constructor that hands both optional arguments unchanged to clsQ_MYARROWS.
''' </summary>
Public Class clsMYARROWS_OLD
    Inherits clsQ_MYARROWS

    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        MyBase.New(conString, RecordSeq)
    End Sub
End Class
