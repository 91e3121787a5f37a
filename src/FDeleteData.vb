Imports System.Data.OleDb
Public Class FDeleteData

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        doDelete()
    End Sub

    ''' <summary>
    ''' Each ticked table is cleared in its own Try, so one failed delete shows its message and the
    ''' remaining deletes still run.
    ''' </summary>
    Private Sub doDelete()

        ' There is no WHERE clause, so every row in the table is removed.
        Dim sql As String = " DELETE FROM T_XSALINFO "

        Dim sql2 As String = " DELETE FROM T_XBUYINFO "

        Dim sql4 As String = " DELETE FROM T_TRANS "

        Dim sql5 As String = " DELETE FROM T_INV_ACCOUNT "

        Dim db As New db("")
        Try

            If chkSale.Checked Then
                db.ExecuteStatement(sql)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try

            If chkBuy.Checked Then
                db.ExecuteStatement(sql2)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        Try

            If chkTrans.Checked Then
                db.ExecuteStatement(sql4)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        Try

            If chkAccounts.Checked Then
                db.ExecuteStatement(sql5)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

        ' This shows whether or not any delete failed.
        MsgBox("Delete data completed ....")
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
