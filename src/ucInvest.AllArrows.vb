' Builds and fills the investment control's list views: the sales recorded against one purchase
' (LV_SALES), a grid of every holding with buy, market and sale figures (lv_AllArrows), and a
' drop-down of active accounts used as a filter. The two header routines fix the column order that
' load_Sales and Load_All_Arrows fill by array index, with column 0 holding the record key at zero
' width. Load_All_Arrows runs when the second tab is selected or the account filter changes, and
' in both cases only when lv_myArrows already has rows. It writes account totals into text boxes
' and colours each row by column band and by the sign of its profit or loss. The buy, sale and
' new-account actions open modal forms and then reload the account list; the new-account link also
' rebuilds the filter drop-down.
Partial Public Class ucInvest
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Grid of all holdings; its columns come from lv_AllArrows_header and its rows from
    ''' Load_All_Arrows.
    ''' </summary>
    Private WithEvents lv_AllArrows As System.Windows.Forms.ListView

    ''' <summary>
    ''' Clear removes columns as well as items, so calling this again rebuilds the header instead of
    ''' appending to it. Column order must match the s() indexes in load_Sales: 0 is the sale key,
    ''' then date, quantity, price, amount, commission and total.
    ''' </summary>
    Private Sub lv_Sales_header()
        Dim lvHeader As System.Windows.Forms.ColumnHeader = Nothing
        LV_SALES.Clear()

        'lock number 
        lvHeader = New System.Windows.Forms.ColumnHeader
        With lvHeader
            .Text = "رقم"
            ' Zero width hides the key column; the value stays in the item's Text for code that
            ' reads the selected row.
            .Width = 0
        End With
        LV_SALES.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "تاريخ البيع"
        LV_SALES.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "كمية البيع"
        LV_SALES.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "سعر البيع"
        LV_SALES.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "أجمالي البيع"
        LV_SALES.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "عمولة البيع"
        LV_SALES.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "صافي البيع"
        LV_SALES.Columns.Add(lvHeader)
    End Sub


    ''' <summary>
    ''' Defines 18 columns, matching the 18-slot field() array in Load_All_Arrows: hidden key at 0,
    ''' buy figures 1–7, market figures 8–12, sale figures 13–16 and a blank column at 17.
    ''' </summary>
    Private Sub lv_AllArrows_header()
        Dim lvHeader As System.Windows.Forms.ColumnHeader = Nothing
        lv_AllArrows.Clear()

        'lock number 
        lvHeader = New System.Windows.Forms.ColumnHeader
        With lvHeader
            .Text = "رقم"
            .Width = 0
        End With
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "رمز الشركه"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "أسم الشركه"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "أسهم مملوكه"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "سعر الشراء"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "عمولة الشراء"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "مجموع الشراء"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "صافي الشراء"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "آخر سعر"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "القيمه السوقيه"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "العموله الحاليه"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "نسبة ر/خ"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "مبلغ ر/خ"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "كمية البيع"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "أجمالي البيع"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "عمولة البيع"
        lv_AllArrows.Columns.Add(lvHeader)

        lvHeader = New System.Windows.Forms.ColumnHeader
        lvHeader.Text = "صافي البيع"
        lv_AllArrows.Columns.Add(lvHeader)

        ' blank column
        lvHeader = New System.Windows.Forms.ColumnHeader
        ' Load_All_Arrows never assigns field(17), so this last column receives no value.
        lvHeader.Text = "    "
        lv_AllArrows.Columns.Add(lvHeader)


    End Sub

    ''' <summary>
    ''' Has no Handles clause; when wired up it shows the add-account form modally over the parent
    ''' and then reloads the account list, whatever the dialog returned.
    ''' </summary>
    Private Sub btn_AddAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmACC_ADD
        frm.ShowDialog(Me.Parent)
        Load_Accounts()
    End Sub


    ''' <summary>
    ''' Clicking an account row reloads that account's holdings through loadMyArrows.
    ''' </summary>
    Private Sub lv_InvAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv_InvAcc.Click
        loadMyArrows()

    End Sub

    ''' <summary>
    ''' Does nothing when no row is selected; otherwise passes the selected row's first-column text
    ''' to Load_MyArrows as the account key.
    ''' </summary>
    Private Sub loadMyArrows()
        Dim lvItem As System.Windows.Forms.ListViewItem = getSelectedItem(lv_InvAcc)

        Dim sINV_SEQ As String
        If Not lvItem Is Nothing Then
            sINV_SEQ = lvItem.Text
            Load_MyArrows(sINV_SEQ)
        End If

    End Sub

    ''' <summary>
    ''' Handles lv_myArrows.Click despite its name. The third column of the clicked row is appended
    ''' to the caption of tab TP_2.
    ''' </summary>
    Private Sub lv_AllArrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv_myArrows.Click
        ' get the selected company name and put it in tab 2
        Dim lvItem As System.Windows.Forms.ListViewItem = getSelectedItem(lv_myArrows)

        Dim sTitle As String
        If Not lvItem Is Nothing Then
            sTitle = lvItem.SubItems(2).Text
            TP_2.Text = "تفاصيل عملية البيع و الشراء لشركة " & sTitle

        End If

    End Sub

    ''' <summary>
    ''' Fills LV_SALES with the sales of one purchase and writes their summed amount, commission and
    ''' total into three text boxes. BeginUpdate here is paired with EndUpdate on every exit path,
    ''' including the early return after a database error, so the list is never left frozen.
    ''' </summary>
    Private Sub load_Sales(ByVal sBuySeq As String)
        Dim db As New db(curDB)
        Dim dSUM_SAL_AMT As Decimal
        Dim dSUM_SAL_RATE_AMT As Decimal
        Dim dSUM_SAL_TOTAL As Decimal
        Dim dr As System.Data.OleDb.OleDbDataReader
        Dim lv As System.Windows.Forms.ListViewItem
        Dim sSQL As String = ""
        Dim s(7) As String
        Dim iCount As Integer
        Dim catch_errors As Boolean
        dr = Nothing

        iCount = 0
        dSUM_SAL_AMT = 0
        dSUM_SAL_RATE_AMT = 0
        dSUM_SAL_TOTAL = 0

        sSQL += " SELECT * FROM Q_SALE1 "
        ' The key goes through Val then CLng, so the value is always a plain number and is
        ' concatenated without quotes. For example "12abc" gives 12, "abc" gives 0, and "12.7"
        ' rounds to 13.
        sSQL += "  WHERE SAL_BUY_SEQ = " & CLng(Val(sBuySeq))

        LV_SALES.BeginUpdate()
        LV_SALES.Items.Clear()

        Try

            dr = db.ExecuteDataReader(sSQL)
            ' The db class reports failure through a status flag, not an exception, so this check
            ' must follow the call. On error the message is shown and the sub returns, leaving the
            ' three total boxes as they were.
            catch_errors = db.getDBErrorStatus
            If catch_errors Then
                Dim myDBerror As db.DBError = db.getDBError
                MessageBox.Show(myDBerror.strError)
                LV_SALES.EndUpdate()
                Exit Sub
            End If


            If Not dr Is Nothing Then

                If dr.HasRows Then

                    Do While dr.Read

                        s(0) = db.FixDBNull(dr("SAL_SEQ"), "")
                        s(1) = displayDate(CDate(dr("SAL_DATE")))
                        s(2) = db.FixDBNull(dr("SAL_QTY"), "")
                        s(3) = db.FixDBNull(dr("SAL_PRICE"), "")
                        s(4) = FormatMoney(CStr(dr("SAL_AMT")))
                        s(5) = FormatMoney(CStr(dr("SAL_RATE_AMT")))
                        s(6) = FormatMoney(CStr(dr("SAL_TOTAL")))

                        ' Running sums for the footer. For example, two sales with SAL_AMT 100 and
                        ' 250.5 give dSUM_SAL_AMT = 350.5.
                        dSUM_SAL_AMT = dSUM_SAL_AMT + dr("SAL_AMT")
                        dSUM_SAL_RATE_AMT = dSUM_SAL_RATE_AMT + dr("SAL_RATE_AMT")
                        dSUM_SAL_TOTAL = dSUM_SAL_TOTAL + dr("SAL_TOTAL")
                        lv = New System.Windows.Forms.ListViewItem(s)
                        LV_SALES.Items.Add(lv)
                        iCount = iCount + 1
                    Loop
                    If LV_SALES.Items.Count > 0 Then
                        ' Column 1 (date) is sized to its content and the numeric columns to their
                        ' headers. Column 0 is not resized, so it stays hidden at width 0.
                        LV_SALES.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.ColumnContent)
                        LV_SALES.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALES.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALES.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALES.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALES.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)


                    End If

                End If


            Else
                MessageBox.Show("dr is nothing")
            End If
            ' The totals are written for every purchase, 0.00 when it has no sales.
            txt_totalAmt.Text = FormatMoney(CStr(dSUM_SAL_AMT))
            txt_NetRate.Text = FormatMoney(CStr(dSUM_SAL_RATE_AMT))
            txt_NetAmt.Text = FormatMoney(CStr(dSUM_SAL_TOTAL))

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)

        End Try
        ' The reader is closed after the Try block, so it is released both after success and after
        ' a caught exception. EndUpdate comes last.
        If dr IsNot Nothing Then dr.Close()
        LV_SALES.EndUpdate()


    End Sub


    ''' <summary>
    ''' The grid is loaded only when the second tab (index 1) becomes active and lv_myArrows has at
    ''' least one row.
    ''' </summary>
    Private Sub tab_invest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tab_invest.SelectedIndexChanged
        If lv_myArrows.Items.Count = 0 Then
            Exit Sub
        End If
        If tab_invest.SelectedIndex = 1 Then


            Load_All_Arrows()

        End If
    End Sub

    Private Sub Load_All_Arrows()
        Dim cArrows As clsMYARROWS = New clsMYARROWS("", "")
        ' Indexes 0–16 are filled below and 17 is left unset, giving one slot per column of
        ' lv_AllArrows_header.
        Dim field(17) As String
        Dim table As System.Data.DataTable = Nothing
        Dim iRowNumber As Integer = 0
        Dim myforecolor As Color = Drawing.Color.Green
        Dim sAccount As String = ""
        ' SelectedValue can be Nothing or a non-numeric object before the drop-down is bound;
        ' CStr(Nothing) gives "", and any conversion error is discarded here.
        Try
            If Not Me.ddl_t2Account Is Nothing Then
                sAccount = CStr(Me.ddl_t2Account.SelectedValue)
            End If
        Catch ex As Exception

        End Try
        ' Falls back to "0", the same key that LOAD_DDL_T2ACCOUNTS gives its inserted first row.
        If Not IsNumeric(sAccount) Then sAccount = "0"

        ' Built outside the Try, so an exception from this constructor reaches the caller.
        ' tab_invest_SelectedIndexChanged does not catch it, while
        ' ddl_t2Account_SelectedIndexChanged does.
        Dim cAccount As clsAccounts = New clsAccounts(sAccount, True)

        Try
            table = cArrows.getAllMYARROWS(CInt(sAccount), False)

            XTXT_ORIG_BALANCE.Text = FormatMoney(CStr(cAccount.مجموع_الاستثمارات))
            XTXT_LAST_BALANCE.Text = FormatMoney(CStr(cAccount.القوه_الشرائيه))
            XTXT_PROFITLOSS_AMT.Text = FormatMoney(CStr(cAccount.مجموع_مبلغ_الارباح))
            XTXT_PROFITLOSS_RATE.Text = cSAArrows.fixPCT(cAccount.مجموع_نسبة_الارباح)
            XTXT_CURINVEST_AMT.Text = FormatMoney(CStr(cAccount.مبلغ_الاستثمار_الحالي))
            XTXT_CURINVEST_MARKET_AMT.Text = FormatMoney(CStr(cAccount.القيمه_السوقيه_للاستثمار))
            XTXT_CURINV_PROFLOSS.Text = cSAArrows.fixPCT(cAccount.نسبة_رخ_الاستثمار_الحالي)

            ' One colour for all seven summary boxes, decided only by the total profit amount:
            ' below zero gives red, and zero or above keeps green.
            If cAccount.مجموع_مبلغ_الارباح < 0 Then
                myforecolor = System.Drawing.Color.Red
            End If

            XTXT_ORIG_BALANCE.ForeColor = myforecolor
            XTXT_LAST_BALANCE.ForeColor = myforecolor
            XTXT_PROFITLOSS_AMT.ForeColor = myforecolor
            XTXT_PROFITLOSS_RATE.ForeColor = myforecolor
            XTXT_CURINVEST_AMT.ForeColor = myforecolor
            XTXT_CURINVEST_MARKET_AMT.ForeColor = myforecolor
            XTXT_CURINV_PROFLOSS.ForeColor = myforecolor

            If Not table Is Nothing Then

                ' Both lists are cleared only when a table came back. LV_SALES is emptied because
                ' its rows belonged to the previously selected purchase.
                lv_AllArrows.Items.Clear()
                LV_SALES.Items.Clear()
                Dim marketBackColor As Color = System.Drawing.Color.SkyBlue
                Dim buyBackColor As Color = System.Drawing.Color.LemonChiffon
                Dim saleBackColor As Color = System.Drawing.Color.Khaki
                For Each dr As DataRow In table.Rows

                    ' Columns are read by the positions that clsQ_MYARROWS.CNames names. If the
                    ' column order of the table returned by getAllMYARROWS changes, every later
                    ' field shifts.
                    field(0) = CStr(dr("BI_BUY_SEQ"))
                    field(1) = CStr(dr(clsQ_MYARROWS.CNames.BI_BUY_COMP_CD))
                    field(2) = CStr(dr(clsQ_MYARROWS.CNames.CI_COMP_NAME))
                    field(3) = CStr(dr(clsQ_MYARROWS.CNames.CI_INHAND_QTY))


                    field(4) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.BI_BUY_PRICE)))
                    field(5) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CUR_BUY_RATE_AMT)))
                    field(6) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CUR_BUY_AMT)))
                    field(7) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CUR_BUY_TOTAL)))

                    field(8) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_PRC_LAST)))
                    field(9) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_MARKET_PRICE)))
                    field(10) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_MARKET_PRICE_COMISSION)))
                    ' The format string has separate positive and negative sections. For example,
                    ' 1234.5 gives "1,234.50%" and -3.2 gives "-3.20%"; separators follow the
                    ' current culture.
                    field(11) = Convert.ToDecimal(dr(clsQ_MYARROWS.CNames.CI_PROFIT_LOSS_PCT)).ToString("#,#0.00;-#,#0.00") & "%"
                    field(12) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_PROFIT_LOSS)))

                    ' Only the sold quantity is null-tolerant; a holding with no sales shows an
                    ' empty cell here.
                    field(13) = db.FixDBNull(dr(clsQ_MYARROWS.CNames.SI_SAL2_QTY), "")
                    field(14) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.SI_SAL2_AMT)))
                    field(15) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.SI_SAL2_RATE_AMT)))
                    field(16) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.SI_SAL2_TOTAL)))

                    lv_AllArrows.Items.Add(New System.Windows.Forms.ListViewItem(field))
                    ' Without this, the per-subitem BackColor, ForeColor and Font set below would
                    ' be ignored and the item's own style used for every cell. iRowNumber equals
                    ' the new item's index because the list was cleared before the loop.
                    lv_AllArrows.Items(iRowNumber).UseItemStyleForSubItems = False

                    ' Three colour bands mark column groups: buy (1–7), market (8–12) and sale
                    ' (13–16). Column 0 and the blank column 17 keep default styling.
                    lv_AllArrows.Items(iRowNumber).SubItems(1).BackColor = buyBackColor 'COM_CODE
                    lv_AllArrows.Items(iRowNumber).SubItems(2).BackColor = buyBackColor ' COM_NAME 
                    lv_AllArrows.Items(iRowNumber).SubItems(3).BackColor = buyBackColor 'BI_QTY

                    lv_AllArrows.Items(iRowNumber).SubItems(4).BackColor = buyBackColor 'BI_PRICE 
                    lv_AllArrows.Items(iRowNumber).SubItems(5).BackColor = buyBackColor 'BI_RATE_AMT 
                    lv_AllArrows.Items(iRowNumber).SubItems(6).BackColor = buyBackColor 'BI_TOTAL 
                    lv_AllArrows.Items(iRowNumber).SubItems(7).BackColor = buyBackColor 'BI_NET 

                    lv_AllArrows.Items(iRowNumber).SubItems(8).BackColor = marketBackColor 'LAST_PRICE
                    lv_AllArrows.Items(iRowNumber).SubItems(9).BackColor = marketBackColor 'MARKET_VAL 
                    lv_AllArrows.Items(iRowNumber).SubItems(10).BackColor = marketBackColor 'PROFLOSS_RATE_AMT 
                    lv_AllArrows.Items(iRowNumber).SubItems(11).BackColor = marketBackColor 'PROFLOSS_RATE
                    lv_AllArrows.Items(iRowNumber).SubItems(12).BackColor = marketBackColor 'PROFLOSS_AMT 

                    lv_AllArrows.Items(iRowNumber).SubItems(13).BackColor = saleBackColor 'SAL_QTY 
                    lv_AllArrows.Items(iRowNumber).SubItems(14).BackColor = saleBackColor 'SAL_AMT 
                    lv_AllArrows.Items(iRowNumber).SubItems(15).BackColor = saleBackColor 'SAL_RATE_AMT 
                    lv_AllArrows.Items(iRowNumber).SubItems(16).BackColor = saleBackColor 'SAL_TOTAL 


                    ' Buy price, last price and profit/loss amount are shown in bold, the last one
                    ' at a smaller size.
                    lv_AllArrows.Items(iRowNumber).SubItems(4).Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                    lv_AllArrows.Items(iRowNumber).SubItems(8).Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                    lv_AllArrows.Items(iRowNumber).SubItems(12).Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)


                    ' field(12) is the formatted profit/loss string, converted back to a number
                    ' for this test. Strictly above zero turns columns 1–16 green; zero or
                    ' negative turns them red, so 0.00 shows red.
                    If field(12) > 0 Then
                        For i As Integer = 1 To 16
                            lv_AllArrows.Items(iRowNumber).SubItems(i).ForeColor = Color.Green
                        Next
                    Else
                        For i As Integer = 1 To 16
                            lv_AllArrows.Items(iRowNumber).SubItems(i).ForeColor = Color.Red
                        Next
                    End If

                    iRowNumber = iRowNumber + 1
                Next
                If lv_AllArrows.Items.Count > 0 Then

                    ' Every filled column is sized to its header text. Column 0 keeps width 0 and
                    ' the blank column 17 is not resized.
                    lv_AllArrows.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(7, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(8, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(9, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(10, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(11, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(12, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(13, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(14, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(15, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_AllArrows.AutoResizeColumn(16, ColumnHeaderAutoResizeStyle.HeaderSize)

                    ' Gives the grid focus and selects its first row so a row is current after
                    ' each reload.
                    lv_AllArrows.Focus()
                    lv_AllArrows.Items(0).Selected = True

                End If

            Else 'table is nothing
                ' When no table is returned, both lists keep their previous rows.
                MessageBox.Show("dr is nothing")
            End If 'table is nothing


        Catch ex As Exception
            ' Rows added before a failure stay in the grid; the exception message is shown as a
            ' warning box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Sami")

        End Try

    End Sub

    ''' <summary>
    ''' Empty body with no Handles clause; selection changes in LV_SALES trigger nothing here.
    ''' </summary>
    Private Sub LV_SALES_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Empty body; selection changes in lv_myArrows do nothing, while clicks are handled by
    ''' lv_AllArrows_Click.
    ''' </summary>
    Private Sub lv_myArrows_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv_myArrows.SelectedIndexChanged

    End Sub


 
    ''' <summary>
    ''' Binds ddl_t2Account to accounts with INV_STATUS '1'. Each entry shows account number and
    ''' bank name joined by a space and carries INV_SEQ as its value.
    ''' </summary>
    Private Sub LOAD_DDL_T2ACCOUNTS()
        Dim sSQL As String = ""
        Dim dt As System.Data.DataTable = Nothing
        Dim dr As System.Data.DataRow = Nothing
        Dim db As New db(curDB)


        sSQL += " SELECT *, INV_ACC_NUM + ' ' + BNK_NAME AS DISP_VAL FROM Q_BALANCE "
        sSQL += "  WHERE INV_STATUS = '1' "

        Try
            dt = db.FillDataset(sSQL, "").Tables(0)
            ' A synthetic first row with INV_SEQ "0" is inserted at index 0. Load_All_Arrows also
            ' uses 0 when the selection is not numeric.
            dr = dt.NewRow
            dr("INV_SEQ") = "0"
            dr("DISP_VAL") = "عرض جميع الحسابات"
            dt.Rows.InsertAt(dr, 0)

            ' Assigning DataSource and then SelectedValue can raise SelectedIndexChanged, which
            ' reloads the grid if lv_myArrows has rows. Any failure in this routine is discarded,
            ' leaving the drop-down as it was.
            ddl_t2Account.DataSource = dt
            ddl_t2Account.DisplayMember = "DISP_VAL"
            ddl_t2Account.ValueMember = "INV_SEQ"
            ddl_t2Account.SelectedValue = "0"

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Skips reloading while lv_myArrows is empty. Exceptions from Load_All_Arrows, including those
    ''' from the clsAccounts constructor, are discarded here.
    ''' </summary>
    Private Sub ddl_t2Account_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddl_t2Account.SelectedIndexChanged
        If lv_myArrows.Items.Count = 0 Or ddl_t2Account Is Nothing Then
            Exit Sub
        End If
        Try
            Load_All_Arrows()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reloads the selected account's holdings when the checkbox changes, using the same steps as
    ''' loadMyArrows but showing any exception message.
    ''' </summary>
    Private Sub chk_ALLARROWS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_ALLARROWS.CheckedChanged
        Try
            Dim lvItem As System.Windows.Forms.ListViewItem = getSelectedItem(lv_InvAcc)

            Dim sINV_SEQ As String
            If Not lvItem Is Nothing Then
                sINV_SEQ = lvItem.Text
                Load_MyArrows(sINV_SEQ)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause; when wired up it reloads the grid and discards any exception.
    ''' </summary>
    Private Sub chk_ALLARROWS2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Load_All_Arrows()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The guard checks only that lv_InvAcc has rows, not that one is selected. The dialog result
    ''' is ignored, and the account list is reloaded whether the purchase was saved or cancelled.
    ''' </summary>
    Private Sub TSB_BUY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_BUY.Click
        If lv_InvAcc.Items.Count = 0 Then
            displayError("الرجاء اختيار حساب او اضافة حساب جديد", "")
        Else
            Dim frm As New frmBuy
            Dim dlg As System.Windows.Forms.DialogResult = DialogResult.None
            dlg = frm.ShowDialog
            Load_Accounts()
            frm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same flow as TSB_BUY_Click but opens the sale form; accounts reload after the dialog closes
    ''' regardless of its result.
    ''' </summary>
    Private Sub TSB_SALE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_SALE.Click
        If lv_InvAcc.Items.Count = 0 Then
            displayError("الرجاء اختيار حساب او اضافة حساب جديد", "")
        Else
            Dim frm As New frmSale
            Dim dlg As System.Windows.Forms.DialogResult = DialogResult.None
            dlg = frm.ShowDialog
            Load_Accounts()
            frm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Unlike btn_AddAcc_Click, this also rebuilds the tab-2 account drop-down so a newly added
    ''' account appears there too.
    ''' </summary>
    Private Sub btnNewAcc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles btnNewAcc.LinkClicked
        Dim frm As New frmACC_ADD
        frm.ShowDialog(Me.Parent)
        Load_Accounts()
        LOAD_DDL_T2ACCOUNTS()
    End Sub

    ''' <summary>
    ''' Every tab change in TAB_ACC refreshes the sale details through updateSaleDetails.
    ''' </summary>
    Private Sub TAB_ACC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAB_ACC.SelectedIndexChanged
        updateSaleDetails()
    End Sub

End Class
