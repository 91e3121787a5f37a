' Thin subclass of clsQ_MYARROWS that only passes the connection string and record key to the base
' constructor.
Option Explicit On 
Option Strict On
Imports System.Data.OleDb

Public Class clsMYARROWS
    Inherits clsQ_MYARROWS

    Public Sub New(Optional ByVal conString As String = "", Optional ByVal RecordSeq As String = "")
        MyBase.New(conString, RecordSeq)
    End Sub

End Class
