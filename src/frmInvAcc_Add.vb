' Declares a class whose handler for the base Load event is empty.
Imports System.Data.OleDb
Public Class frmInvAcc_Add

    Private Sub frmInvAcc_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
