' Handles the purchase-and-sale tab of the investment control: it shows one selected holding's buy
' and current-value figures, deletes a purchase together with its sales, and exports either list
' view to Excel. The selected row's text in lv_myArrows serves as the purchase sequence key
' throughout. updateSaleDetails builds a clsMYARROWS from that key and then calls load_Sales,
' while the delete path passes it to deleteBuyRecord, which removes rows and then calls
' loadMyArrows to refresh the list. Detail fields take one shared color chosen by the sign of the
' profit or loss.
Partial Public Class ucInvest
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Gives fourteen names to the consecutive integer positions 0 through 13, so code can use a
    ''' name in place of a bare index.
    ''' </summary>
    Private Enum Q_BAL As Integer
        INV_SEQ = 0
        INV_ACC_NUM = 1
        INV_BANK_NAME = 2
        INV_BANK_RATE = 3
        INV_ONLINE_RATE = 4
        INV_COMMENT = 5
        INV_HAMISH_RATE = 6
        INV_LOAN_LIMIT = 7
        INV_BALANCE = 8
        BUY_TOTAL = 9
        SAL_TOTAL = 10
        DIFF_AMT = 11
        ACC_BALANCE = 12
        INV_STATUS = 13
    End Enum


#Region "Purchases and Sales"
    ''' <summary>
    ''' Fills the detail panel for the row selected in lv_myArrows, then loads that purchase's
    ''' sales; does nothing unless the second tab is showing and a row is selected.
    ''' </summary>
    Private Sub updateSaleDetails()
        Dim itmNum As ListViewItem

        If TAB_ACC.SelectedIndex = 1 Then
            itmNum = sbModule.getSelectedItem(lv_myArrows)
            If itmNum Is Nothing = False Then
                ' The row text is passed as the purchase key, and every displayed value comes from
                ' this object's string properties.
                Dim cARROWS As New clsMYARROWS("", itmNum.Text)
                Dim foreColr As Color
                TP_2.Text = "تفاصيل عملية البيع و الشراء لشركة " & cARROWS.sCI_COMP_NAME
                GroupBox1.Text = cARROWS.sCI_COMP_NAME
                Ztxt_BuyDate.Text = ""
                Ztxt_CompCode.Text = ""
                Ztxt_CompName.Text = ""
                Ztxt_AccNum.Text = ""
                Ztxt_sBUY_PRICE.Text = ""
                Ztxt_sBUY_AMT.Text = ""
                Ztxt_sBUY_RATE_AMT.Text = ""
                Ztxt_sBUY_TOTAL_AMT.Text = ""
                Ztxt_sINHAND_QTY.Text = ""
                Ztxt_sCUR_BUY_AMT.Text = ""
                Ztxt_sCUR_BUY_RATE_AMT.Text = ""
                Ztxt_sCUR_BUY_TOTAL.Text = ""
                Ztxt_sMarket_Price.Text = ""
                Ztxt_sCUR_RATE_AMT.Text = ""
                Ztxt_sPRC_LAST.Text = ""
                Ztxt_sPROFIT_LOSS_PCT.Text = ""
                Ztxt_sCUR_PROFITLOSS.Text = ""


                Ztxt_BuyDate.Text = cSAArrows.getArrowsDate(cARROWS.sBI_BUY_DATE, "yyyy/dd/MM")
                Ztxt_CompCode.Text = cARROWS.sBI_BUY_COMP_CD
                Ztxt_CompName.Text = cARROWS.sCI_COMP_NAME
                Ztxt_AccNum.Text = cARROWS.sINV_ACC_NUM & "(" & cARROWS.sBNK_NAME & ")"
                Ztxt_sBUY_QTY.Text = cARROWS.sBI_BUY_QTY
                Ztxt_sBUY_PRICE.Text = cARROWS.sBI_BUY_PRICE
                Ztxt_sBUY_AMT.Text = FormatMoney(cARROWS.sBI_BUY_AMT)
                Ztxt_sBUY_RATE_AMT.Text = cARROWS.sBI_BUY_RATE_AMT
                Ztxt_sBUY_TOTAL_AMT.Text = FormatMoney(cARROWS.sBI_BUY_TOTAL)
                Ztxt_sINHAND_QTY.Text = cARROWS.sCI_INHAND_QTY
                Ztxt_sCUR_BUY_AMT.Text = FormatMoney(cARROWS.sCUR_BUY_AMT)
                Ztxt_sCUR_BUY_RATE_AMT.Text = cARROWS.sCUR_BUY_RATE_AMT
                Ztxt_sCUR_BUY_TOTAL.Text = FormatMoney(cARROWS.sCUR_BUY_TOTAL)
                Ztxt_sMarket_Price.Text = FormatMoney(cARROWS.sCI_MARKET_PRICE)
                Ztxt_sCUR_RATE_AMT.Text = cARROWS.sCI_MARKET_PRICE_COMISSION
                Ztxt_sPRC_LAST.Text = cARROWS.sCI_PRC_LAST
                ' Shows two decimals with grouping and a trailing percent, e.g. 1234.5 becomes
                ' "1,234.50%" and -3.2 becomes "-3.20%"; Convert.ToDecimal throws on non-numeric
                ' text.
                Ztxt_sPROFIT_LOSS_PCT.Text = Convert.ToDecimal(cARROWS.sCI_PROFIT_LOSS_PCT).ToString("#,#0.00;-#,#0.00") & "%"
                Ztxt_sCUR_PROFITLOSS.Text = FormatMoney(cARROWS.sCI_PROFIT_LOSS)

                '----- Set formatting
                foreColr = Color.Green
                ' Only a negative profit or loss turns the panel red, so a zero result shows
                ' green, e.g. -0.01 is red and 0 is green.
                If Convert.ToDecimal(cARROWS.sCI_PROFIT_LOSS) < 0 Then
                    foreColr = Color.Red
                Else
                    foreColr = Color.Green
                End If
                Ztxt_BuyDate.ForeColor = foreColr
                Ztxt_CompCode.ForeColor = foreColr
                Ztxt_CompName.ForeColor = foreColr
                Ztxt_AccNum.ForeColor = foreColr
                Ztxt_sBUY_QTY.ForeColor = foreColr
                Ztxt_sBUY_PRICE.ForeColor = foreColr
                Ztxt_sBUY_AMT.ForeColor = foreColr
                Ztxt_sBUY_RATE_AMT.ForeColor = foreColr
                Ztxt_sBUY_TOTAL_AMT.ForeColor = foreColr
                Ztxt_sINHAND_QTY.ForeColor = foreColr
                Ztxt_sCUR_BUY_AMT.ForeColor = foreColr
                Ztxt_sCUR_BUY_RATE_AMT.ForeColor = foreColr
                Ztxt_sCUR_BUY_TOTAL.ForeColor = foreColr
                Ztxt_sMarket_Price.ForeColor = foreColr
                Ztxt_sCUR_RATE_AMT.ForeColor = foreColr
                Ztxt_sPRC_LAST.ForeColor = foreColr
                Ztxt_sPROFIT_LOSS_PCT.ForeColor = foreColr
                Ztxt_sCUR_PROFITLOSS.ForeColor = foreColr

                ' Both profit fields get bold Arial 10 on every refresh, setting them apart from
                ' the other fields, whose font is not changed here.
                Ztxt_sPROFIT_LOSS_PCT.Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                Ztxt_sCUR_PROFITLOSS.Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

                cARROWS = Nothing
                ' Runs after the panel is filled and the object released, using the same row text
                ' as the key for the sales list.
                load_Sales(itmNum.Text)
            End If
        End If
    End Sub

    Private Sub TSB_DELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_DELETE.Click
        Dim itmNum As ListViewItem
        Dim myMSG As DialogResult

        itmNum = sbModule.getSelectedItem(lv_myArrows)
        If itmNum Is Nothing = False Then
            ' Button2 makes No the default, so pressing Enter does not delete.
            myMSG = MessageBox.Show("هل تريد حذف عملية البيع ؟", "تأكيد الحذف", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question, _
                        MessageBoxDefaultButton.Button2, _
                        MessageBoxOptions.RightAlign, _
                        False)
            If myMSG = DialogResult.Yes Then
                deleteBuyRecord(itmNum.Text)
            End If
        Else
            ' Reached when no row is selected in lv_myArrows.
            displayMsg("الرجاء أختيار عملية البيع للحذف", "حذف")
        End If

    End Sub

    Private Sub deleteBuyRecord(ByVal sBuySeq As String)
        Dim myDB As New db("")
        Dim sSQLi As String = ""
        Dim sSQL As String = ""
        Dim lBuySeq As Long

        ' Non-numeric keys return silently with no message and no reload; only the parsed Long is
        ' put into the SQL, so the text holds digits only.
        If Not Long.TryParse(sBuySeq, lBuySeq) Then Exit Sub

        ' Sales that belong to the purchase are removed before the purchase row itself.
        sSQLi = " DELETE FROM T_XSALINFO WHERE SAL_BUY_SEQ = " & lBuySeq.ToString()
        sSQL = " DELETE FROM T_XBUYINFO WHERE BUY_SEQ = " & lBuySeq.ToString()

        Try
            myDB.ExecuteStatement(sSQLi)
            ' The purchase is deleted only when its sales were. A failure is shown, and the list
            ' is reloaded either way.
            If Not myDB.getDBErrorStatus Then myDB.ExecuteStatement(sSQL)
            If myDB.getDBErrorStatus Then displayDBError(myDB.getDBError.strError, "")
            loadMyArrows()

        Catch e As Exception
            ' An exception skips loadMyArrows, so the list is left as it was before the delete.
            displayDBError(e.Message, "")
        End Try

    End Sub

    Private Sub TSB_TOEXCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_TOEXCEL.Click
        ' Exports only when the list has rows and otherwise shows a message, so an empty list
        ' never reaches the exporter.
        If lv_myArrows.Items.Count > 0 Then
            cSAArrows.ExportListViewToExcel(lv_myArrows)
        Else
            MsgBox("لا يوجد بيانات للتحويل")
        End If
    End Sub


    Private Sub BTN_TOEXCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_TOEXCEL.Click
        ' Does the same for lv_AllArrows, with the same empty-list message.
        If lv_AllArrows.Items.Count > 0 Then
            cSAArrows.ExportListViewToExcel(lv_AllArrows)
        Else
            MsgBox("لا يوجد بيانات للتحويل")
        End If
    End Sub

#End Region

End Class
