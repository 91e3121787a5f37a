' Clears whole tables chosen by four check boxes when Button1 is clicked, running each DELETE
' through one db instance.
Imports System.Data.OleDb
Public Class FDeleteData

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        doDelete()
    End Sub

    ''' <summary>
    ''' Each table's delete sits in its own Try, so a failure on one only shows its message and the
    ''' remaining checked tables are still cleared.
    ''' </summary>
    Private Sub doDelete()

        ' No WHERE clause is used, so every row in the table is removed.
        Dim sqlSale As String = " DELETE FROM T_XSALINFO "

        Dim sqlBuy As String = " DELETE FROM T_XBUYINFO "

        Dim sqlTrans As String = " DELETE FROM T_TRANS "

        Dim sqlAccounts As String = " DELETE FROM T_INV_ACCOUNT "

        Dim db As New db("")
        Try

            If chkSale.Checked Then
                db.ExecuteStatement(sqlSale)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try

            If chkBuy.Checked Then
                db.ExecuteStatement(sqlBuy)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        Try

            If chkTrans.Checked Then
                db.ExecuteStatement(sqlTrans)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        Try

            If chkAccounts.Checked Then
                db.ExecuteStatement(sqlAccounts)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        ' Shown even when some deletes failed above, because their errors are caught and not
        ' tracked.
        MsgBox("Delete data completed ....")
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
