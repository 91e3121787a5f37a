' Records, edits and deletes sales of held shares from a Windows form that shows three linked
' lists: accounts, the holdings of the selected account, and the sales of the selected holding. On
' load, each list is filled in a cascade. The first account is selected, which loads its holdings,
' and the first holding is selected, which loads its sales and sets inhand_qty and buyseq. Save
' builds a clsXSALINFO from the fields in getFormData, validates it, then inserts or updates it
' depending on sAction. After that, LOAD_DATA rebuilds the whole cascade so the held quantities
' and sale rows stay current. sAction becomes "EDIT" only through the edit button, and every
' successful save, delete or holding click puts it back to "NEW".
Imports System.Data.OleDb


Public Class frmSale

    ''' <summary>
    ''' Copies of the date, quantity, price and rate fields, refreshed at the start of VALIDATE_DATA
    ''' and read only there.
    ''' </summary>
    Private saldate As String = ""
    Private salqty As String = ""
    Private salprice As String = ""
    Private salrate As String = ""
    ''' <summary>
    ''' Quantity held of the selected holding, read from column 3 of LV_MYARROWS; it is the upper
    ''' limit for a new sale's quantity.
    ''' </summary>
    Private inhand_qty As Integer = 0
    ''' <summary>
    ''' Buy sequence of the selected holding, taken from the hidden column 0; it filters LV_SALE and
    ''' is stored as SAL_BUY_SEQ of a saved sale.
    ''' </summary>
    Private buyseq As Integer = 0
    ''' <summary>
    ''' Quantity of the sale being edited, added back to inhand_qty in EDIT mode because that amount
    ''' was already taken out of the holding.
    ''' </summary>
    Private originalSalQTY As Integer = 0
    ''' <summary>
    ''' Commission basis chosen by the radio buttons: "1" bank, "2" net, "3" minimum commission
    ''' amount; saved as SAL_RATE_NETBANK. It keeps its last value if no button is checked.
    ''' </summary>
    Private sSaleBankNet As String = "1"
    ''' <summary>
    ''' Either "NEW" or "EDIT"; it picks insert or update in BTN_SAVE_Click and picks which quantity
    ''' limit VALIDATE_DATA applies.
    ''' </summary>
    Private sAction As String = "NEW"
    ''' <summary>
    ''' Rebuilt on every save by getFormData and on every delete; VALIDATE_DATA reads it, so
    ''' getFormData must run first.
    ''' </summary>
    Private cSale As clsXSALINFO


    ''' <summary>
    ''' The header builders call Clear on their lists, which removes items as well as columns, so
    ''' they must run before LOAD_DATA fills those lists.
    ''' </summary>
    Private Sub frmSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CDate throws here if the returned text is not a date, and the form load stops.
        TXT_DATE.Value = CDate(cSAArrows.getArrowsDate("", ""))
        LV_ACC_HEADER()
        LOAD_LV_MYARROWS_header()
        LOAD_lv_Sales_header()
        wb_hlpSale.DocumentText = cHelp.saleHelp()
        LOAD_DATA()
    End Sub


    ''' <summary>
    ''' Resets the entry fields and reloads accounts, which cascades into holdings and sales. The
    ''' rate goes back to "0.0012" whichever radio button is checked, until a radio button change
    ''' calls updateRate.
    ''' </summary>
    Private Sub LOAD_DATA()
        Load_Accounts()
        TXT_QTY.Text = String.Empty
        TXT_PRICE.Text = String.Empty
        TXT_RATE.Text = "0.0012"
        sAction = "NEW"
    End Sub

   
    Private Sub TAB_MAIN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TAB_MAIN.SelectedIndexChanged
        updateArrowInfo()
    End Sub

    ''' <summary>
    ''' Acts only when the second tab page is showing. It reads a fresh clsMYARROWS record for the
    ''' selected holding instead of using the list row, so the detail fields show current values.
    ''' </summary>
    Private Sub updateArrowInfo()
        If TAB_MAIN.SelectedIndex = 1 Then
            'update arrow information and values
            Try
                Dim li As ListViewItem = getSelectedItem(LV_MYARROWS)

                ' With no selected holding, the fields keep whatever they showed before.
                If li IsNot Nothing Then
                    Dim sMyArrowSeq As String = li.Text
                    Dim cArrow As New clsMYARROWS("", sMyArrowSeq)
                    Dim fgColor As System.Drawing.Color = Color.Green

                    xtxt_date.Text = cArrow.sBI_BUY_DATE
                    xtxt_comp_code.Text = cArrow.sBI_BUY_COMP_CD
                    xtxt_comp_name.Text = cArrow.sCI_COMP_NAME
                    xtxt_qty_inhand.Text = cArrow.sCI_INHAND_QTY
                    xtxt_buy_price.Text = cArrow.sBI_BUY_PRICE
                    xtxt_total_price.Text = cArrow.sCUR_BUY_AMT
                    xtxt_rate_amt.Text = cArrow.sCUR_BUY_RATE_AMT
                    xtxt_net_amt.Text = cArrow.sCUR_BUY_TOTAL
                    xtxt_last_price.Text = cArrow.sCI_PRC_LAST
                    xtxt_market_price.Text = cArrow.sCI_MARKET_PRICE
                    xtxt_profitloss_rate.Text = cArrow.sCI_PROFIT_LOSS_PCT
                    xtxt_profitloss_amt.Text = FormatMoney2(cArrow.sCI_PROFIT_LOSS)

                    ' The amount is parsed back from the formatted text; negative turns every
                    ' field red, and zero or positive stays green. A text that cannot be parsed
                    ' throws and is reported by the Catch below.
                    If Convert.ToDecimal(xtxt_profitloss_amt.Text) < 0 Then fgColor = Color.Red

                    xtxt_date.ForeColor = fgColor
                    xtxt_comp_code.ForeColor = fgColor
                    xtxt_comp_name.ForeColor = fgColor
                    xtxt_qty_inhand.ForeColor = fgColor
                    xtxt_buy_price.ForeColor = fgColor
                    xtxt_total_price.ForeColor = fgColor
                    xtxt_rate_amt.ForeColor = fgColor
                    xtxt_net_amt.ForeColor = fgColor
                    xtxt_last_price.ForeColor = fgColor
                    xtxt_market_price.ForeColor = fgColor
                    xtxt_profitloss_rate.ForeColor = fgColor
                    xtxt_profitloss_amt.ForeColor = fgColor


                    ' update tab text
                    TP_2.Text = "بيانات سهم " & cArrow.sCI_COMP_NAME

                    'free object
                    cArrow = Nothing
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    Private Sub LV_MYARROWS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV_MYARROWS.Click
        update_tab_header()
    End Sub
    ''' <summary>
    ''' Syncs the form to the clicked holding: it stores the held quantity and buy sequence,
    ''' proposes the full held quantity as the sale quantity, reloads the sale list for that buy
    ''' sequence and returns to NEW mode. Any exception, for example from having no selected row, is
    ''' swallowed and leaves the earlier values in place.
    ''' </summary>
    Private Sub update_tab_header()
        Try
            Dim li As ListViewItem = getSelectedItem(LV_MYARROWS)

            TP_2.Text = "بيانات سهم " & li.SubItems(2).Text
            ' Convert.ToInt32 throws on a non-integer text, which stops the steps that follow, so
            ' buyseq and LV_SALE are not updated.
            inhand_qty = Convert.ToInt32(li.SubItems(3).Text)
            TXT_QTY.Text = li.SubItems(3).Text
            buyseq = CInt(li.Text)
            load_Sales(CStr(buyseq))
            sAction = "NEW"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads holdings for the selected account, passing the hidden column 0 (INV_SEQ) as the
    ''' account number for Load_All_Arrows.
    ''' </summary>
    Private Sub accountsChanged()
        Try
            Dim li As ListViewItem = getSelectedItem(LV_ACCOUNTS)
            If li IsNot Nothing Then
                Dim sAcc As String = li.Text
                'Then update Portfolio information for selected account
                Load_All_Arrows(sAcc)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' getFormData runs before either save path because validation and the database call both read
    ''' the cSale object it builds.
    ''' </summary>
    Private Sub BTN_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_SAVE.Click
        Dim sMsg As String = ""

        'first get form data
        getFormData()

        ' Only "NEW" and "EDIT" are ever assigned, so one of these two branches always runs.
        If (sAction.Equals("NEW")) Then
            ADD_RECORD()
        ElseIf (sAction.Equals("EDIT")) Then
            UPDATE_RECORD()
        End If
    End Sub
    ''' <summary>
    ''' Validates, inserts, and treats a non-empty errorMsg the same as an exception. Only a clean
    ''' insert shows the success message and reloads the lists, so that held quantities reflect the
    ''' sale.
    ''' </summary>
    Private Sub ADD_RECORD()

        If Not VALIDATE_DATA() Then
            Exit Sub
        End If

        Try
            cSale.InsertXSALINFO()
            If Not String.IsNullOrEmpty(cSale.errorMsg) Then
                displayDBError(cSale.errorMsg, "")
                Exit Sub
            End If

            MessageBox.Show("لقد تمت عملية البيع بنجاح...", "بيع أسهم", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            sAction = "NEW"
            LOAD_DATA()
        Catch ex As Exception
            displayDBError(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as ADD_RECORD but calls the update, which relies on sSAL_SEQ set by getFormData in
    ''' EDIT mode.
    ''' </summary>
    Private Sub UPDATE_RECORD()

        If Not VALIDATE_DATA() Then
            Exit Sub
        End If

        Try
            cSale.updateXSALINFO()

            If Not String.IsNullOrEmpty(cSale.errorMsg) Then
                displayDBError(cSale.errorMsg, "")
                Exit Sub
            End If

            MessageBox.Show("لقد تمت عملية البيع بنجاح...", "بيع أسهم", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RtlReading)
            sAction = "NEW"
            LOAD_DATA()
        Catch ex As Exception
            displayDBError(ex.Message, "")
            Exit Sub
        End Try
        ' This is reached only after a successful save. A failed validation, a database error or
        ' an exception exits earlier and keeps EDIT, so the user can correct the data and save
        ' again.
        sAction = "NEW"
    End Sub

    ''' <summary>
    ''' A new clsXSALINFO is created each time, so no field carries over from an earlier save or
    ''' delete.
    ''' </summary>
    Private Sub getFormData()
        cSale = New clsXSALINFO("", "")

        If rb_bank.Checked Then
            sSaleBankNet = "1"
        ElseIf rb_net.Checked Then
            sSaleBankNet = "2"
        ElseIf rb_mincom_amt.Checked Then
            sSaleBankNet = "3"
        End If

        cSale.sSAL_BUY_SEQ = CStr(buyseq)
        ' The picker value is converted by getGregDate before being stored as the sale date.
        cSale.sSAL_DATE = getGregDate(TXT_DATE.Value, "")
        cSale.sSAL_QTY = TXT_QTY.Text
        cSale.sSAL_PRICE = TXT_PRICE.Text
        cSale.sSAL_RATE = TXT_RATE.Text
        cSale.sSAL_RATE_NETBANK = sSaleBankNet

        ' The sale sequence is read from whichever LV_SALE row is selected at save time, and not
        ' from the row that was selected when Edit was clicked.
        If (sAction.Equals("EDIT")) Then
            ' get sal_seq
            Dim li As ListViewItem = getSelectedItem(LV_SALE)
            If li IsNot Nothing Then
                cSale.sSAL_SEQ = li.Text
            End If
        End If

    End Sub
    ''' <summary>
    ''' Checks quantity, then price, then rate. The first failure shows a message, focuses that
    ''' field and returns False, so later fields are not checked.
    ''' </summary>
    Private Function VALIDATE_DATA() As Boolean

        saldate = getGregDate(TXT_DATE.Value, "")
        salqty = TXT_QTY.Text
        salprice = TXT_PRICE.Text
        salrate = TXT_RATE.Text

        If (Not String.IsNullOrEmpty(cSale.sSAL_QTY)) Then
            If Not IsNumeric(salqty) Then
                MessageBox.Show("الرجاء أدخال رقم في خانة عدد الأسهم...")
                TXT_QTY.Focus()
                Return False
            End If
            ' New sale limit example: with inhand_qty 100, a quantity of 100 passes and 150 is
            ' rejected.
            If sAction.Equals("NEW") Then
                If CDbl(salqty) > inhand_qty Then
                    MessageBox.Show("عدد الأسهم المملوكه " & inhand_qty & " فقط، الرجاء أدخال رقم يساوي أو أقل من عدد الأسهم المملوكه...")
                    TXT_QTY.Focus()
                    Return False
                End If
            ElseIf sAction.Equals("EDIT") Then
                ' Edit limit example: 60 still held and an edited sale of 40 give a limit of 100,
                ' so 90 passes and 110 is rejected.
                Dim newlimit As Integer = 0
                newlimit = inhand_qty + originalSalQTY
                If CDbl(salqty) > newlimit Then
                    MessageBox.Show("عدد الأسهم المملوكه " & newlimit & " فقط، الرجاء أدخال رقم يساوي أو أقل من عدد الأسهم المملوكه...")
                    TXT_QTY.Focus()
                    Return False
                End If
            End If
        Else
            MessageBox.Show("الرجاء أدخال رقم في خانة عدد الأسهم...")
            TXT_QTY.Focus()
            Return False
        End If

        If (Not String.IsNullOrEmpty(salprice)) Then
            If Not IsNumeric(salprice) Then
                MessageBox.Show("الرجاء أدخال رقم في خانة السعر...")
                TXT_PRICE.Focus()
                Return False
            End If
        Else
            MessageBox.Show("الرجاء أدخال رقم في خانة السعر...")
            TXT_PRICE.Focus()
            Return False
        End If

        ' The rate must be numeric and not negative; zero passes because the test is strictly less
        ' than zero.
        If (Not String.IsNullOrEmpty(salrate)) Then
            If Not IsNumeric(salrate) Then
                MessageBox.Show("الرجاء أدخال رقم في خانة نسبة العموله...")
                TXT_RATE.Focus()
                Return False
            End If
            If Convert.ToDecimal(salrate) < 0 Then
                MessageBox.Show("الرجاء أدخال رقم أكبر من الصفر في خانة نسبة العموله...")
                TXT_RATE.Focus()
                Return False
            End If
        Else
            MessageBox.Show("الرجاء أدخال رقم في خانة نسبة العموله...")
            TXT_RATE.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub BTN_EDIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_EDIT.Click
        UPDATE_SALE_RECORD()
    End Sub

    ''' <summary>
    ''' Only loads the selected sale into the fields and switches to EDIT; nothing is written until
    ''' Save.
    ''' </summary>
    Private Sub UPDATE_SALE_RECORD()

        ' EDIT is set before the Try, so it stays set even if no sale or holding row is selected
        ' and the reads below throw.
        sAction = "EDIT"
        Try
            Dim salLi As ListViewItem = getSelectedItem(LV_SALE)
            Dim arrLi As ListViewItem = getSelectedItem(LV_MYARROWS)

            ' The held quantity is re-read from the selected holding so the EDIT limit in
            ' VALIDATE_DATA is built on current data.
            inhand_qty = Convert.ToInt32(arrLi.SubItems(3).Text)
            TXT_QTY.Text = salLi.SubItems(2).Text
            originalSalQTY = CInt(salLi.SubItems(2).Text)
            TXT_PRICE.Text = salLi.SubItems(3).Text
            ' The rate is reset to the default rather than loaded from the stored sale.
            TXT_RATE.Text = "0.0012"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Allows digits and backspace only; setting KeyChar to ChrW(0) drops any other key. Pasted
    ''' text bypasses KeyPress, so VALIDATE_DATA still checks with IsNumeric.
    ''' </summary>
    Private Sub TXT_QTY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_QTY.KeyPress
        Select Case e.KeyChar
            Case "0"c To "9"c : Return
            Case Chr(8) : Return
            Case Else
                e.KeyChar = ChrW(0)
        End Select
    End Sub
    ''' <summary>
    ''' Also allows '.', with no limit on how many, so a value such as "1.2.3" can be typed and is
    ''' caught later by IsNumeric.
    ''' </summary>
    Private Sub TXT_PRICE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_PRICE.KeyPress
        Select Case e.KeyChar
            Case "0"c To "9"c : Return
            Case Chr(8) : Return
            Case "."c : Return
            Case Else
                e.KeyChar = ChrW(0)
        End Select
    End Sub
    ''' <summary>
    ''' Column positions here must match the array indices in Load_All_Arrows and the SubItems
    ''' indices read elsewhere: 2 company name, 3 held quantity, 8 last price. Width 0 hides the buy
    ''' sequence in column 0.
    ''' </summary>
    Private Sub LOAD_LV_MYARROWS_header()
        Dim col As System.Windows.Forms.ColumnHeader = Nothing

        LV_MYARROWS.Clear()

        '0
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "رقم"
            .Width = 0
        End With
        LV_MYARROWS.Columns.Add(col)

        '1
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "رمز الشركه"
        End With
        LV_MYARROWS.Columns.Add(col)
        '2
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "أسم الشركه"
        End With
        LV_MYARROWS.Columns.Add(col)

        '3
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "أسهم مملوكه"
        End With
        LV_MYARROWS.Columns.Add(col)
        ' 4
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "سعر الشراء"
        End With
        LV_MYARROWS.Columns.Add(col)

        '5
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "عمولة الشراء"
        End With
        LV_MYARROWS.Columns.Add(col)

        ' 6
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "مجموع الشراء"
        End With
        LV_MYARROWS.Columns.Add(col)

        '7
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "صافي الشراء"
        End With
        LV_MYARROWS.Columns.Add(col)

        '8
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "آخر سعر"
        End With
        LV_MYARROWS.Columns.Add(col)

        '9
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "القيمه السوقيه"
        End With
        LV_MYARROWS.Columns.Add(col)

        '10
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "العموله الحاليه"
        End With
        LV_MYARROWS.Columns.Add(col)

        '11
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "نسبة ر/خ"
        End With
        LV_MYARROWS.Columns.Add(col)

        '12
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "مبلغ ر/خ"
        End With
        LV_MYARROWS.Columns.Add(col)

        '13
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "كمية البيع"
        End With
        LV_MYARROWS.Columns.Add(col)

        '14
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "أجمالي البيع"
        End With
        LV_MYARROWS.Columns.Add(col)

        '15
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "عمولة البيع"
        End With
        LV_MYARROWS.Columns.Add(col)

        '16
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "صافي البيع"
        End With
        LV_MYARROWS.Columns.Add(col)

        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "    "
        End With
        LV_MYARROWS.Columns.Add(col)

    End Sub

    ''' <summary>
    ''' Rebuilds the holdings list for one account and colours it by group: buy columns 1–7, market
    ''' columns 8–12, sale columns 13–16. It then selects the first row and syncs the form to it.
    ''' </summary>
    Private Sub Load_All_Arrows(Optional ByVal sAcc_Num As String = "0")

        Dim arrArrows As New clsMYARROWS("", "")
        ' Eighteen slots (0 to 17) match the eighteen columns; slot 17 is never set, so it fills
        ' the blank last column.
        Dim arrayNames(17) As String

        Dim i As Integer = 0
        Dim dt As DataTable = Nothing
        Dim marketBackColor As System.Drawing.Color
        Dim buyBackColor As System.Drawing.Color
        Dim saleBackColor As System.Drawing.Color

        Try
            ' CInt of a non-numeric account text throws, and the exception is shown by the Catch
            ' at the end.
            dt = arrArrows.getAllMYARROWS(CInt(sAcc_Num), False)
            If Not dt Is Nothing Then
                LV_MYARROWS.Items.Clear()

                '' Set the color 
                marketBackColor = System.Drawing.Color.SkyBlue
                buyBackColor = System.Drawing.Color.LemonChiffon
                saleBackColor = System.Drawing.Color.Khaki

                ' Items were cleared above, so the counter i equals the index of the row just
                ' added.
                For Each dr As DataRow In dt.Rows
                    arrayNames(0) = CStr(dr("BI_BUY_SEQ"))
                    arrayNames(1) = CStr(dr(clsQ_MYARROWS.CNames.BI_BUY_COMP_CD))
                    arrayNames(2) = CStr(dr(clsQ_MYARROWS.CNames.CI_COMP_NAME))
                    arrayNames(3) = CStr(dr(clsQ_MYARROWS.CNames.CI_INHAND_QTY))
                    arrayNames(4) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.BI_BUY_PRICE)))
                    arrayNames(5) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CUR_BUY_RATE_AMT)))
                    arrayNames(6) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CUR_BUY_AMT)))
                    arrayNames(7) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CUR_BUY_TOTAL)))
                    arrayNames(8) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_PRC_LAST)))
                    arrayNames(9) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_MARKET_PRICE)))
                    arrayNames(10) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_MARKET_PRICE_COMISSION)))
                    ' Formats the percentage with two decimals: 12.345 becomes "12.35%" and -3
                    ' becomes "-3.00%".
                    arrayNames(11) = Convert.ToDecimal(dr(clsQ_MYARROWS.CNames.CI_PROFIT_LOSS_PCT)).ToString("#,#0.00;-#,#0.00") & "%"
                    arrayNames(12) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.CI_PROFIT_LOSS)))
                    ' The sale quantity can be DBNull and is turned into an empty string by
                    ' FixDBNull.
                    arrayNames(13) = db.FixDBNull(dr(clsQ_MYARROWS.CNames.SI_SAL2_QTY), "")
                    arrayNames(14) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.SI_SAL2_AMT)))
                    arrayNames(15) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.SI_SAL2_RATE_AMT)))
                    arrayNames(16) = FormatMoney(CStr(dr(clsQ_MYARROWS.CNames.SI_SAL2_TOTAL)))

                    LV_MYARROWS.Items.Add(New ListViewItem(arrayNames))
                    ' Without this, the per-subitem colours and font set below would be ignored in
                    ' favour of the item style.
                    LV_MYARROWS.Items(i).UseItemStyleForSubItems = False

                    LV_MYARROWS.Items(i).SubItems(1).BackColor = buyBackColor
                    LV_MYARROWS.Items(i).SubItems(2).BackColor = buyBackColor
                    LV_MYARROWS.Items(i).SubItems(3).BackColor = buyBackColor
                    LV_MYARROWS.Items(i).SubItems(4).BackColor = buyBackColor
                    LV_MYARROWS.Items(i).SubItems(5).BackColor = buyBackColor
                    LV_MYARROWS.Items(i).SubItems(6).BackColor = buyBackColor
                    LV_MYARROWS.Items(i).SubItems(7).BackColor = buyBackColor

                    LV_MYARROWS.Items(i).SubItems(8).BackColor = marketBackColor
                    LV_MYARROWS.Items(i).SubItems(9).BackColor = marketBackColor
                    LV_MYARROWS.Items(i).SubItems(10).BackColor = marketBackColor
                    LV_MYARROWS.Items(i).SubItems(11).BackColor = marketBackColor
                    LV_MYARROWS.Items(i).SubItems(12).BackColor = marketBackColor

                    LV_MYARROWS.Items(i).SubItems(13).BackColor = saleBackColor
                    LV_MYARROWS.Items(i).SubItems(14).BackColor = saleBackColor
                    LV_MYARROWS.Items(i).SubItems(15).BackColor = saleBackColor
                    LV_MYARROWS.Items(i).SubItems(16).BackColor = saleBackColor
                    LV_MYARROWS.Items(i).SubItems(12).Font = New System.Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

                    ' Profit/loss is parsed from its formatted text. Above zero colours columns
                    ' 1–16 green; zero or below colours them red, unlike updateArrowInfo, where
                    ' zero stays green.
                    If CDbl(arrayNames(12)) > 0 Then
                        For j As Integer = 1 To 16
                            LV_MYARROWS.Items(i).SubItems(j).ForeColor = System.Drawing.Color.Green
                        Next
                    Else
                        For j As Integer = 1 To 16
                            LV_MYARROWS.Items(i).SubItems(j).ForeColor = System.Drawing.Color.Red
                        Next
                    End If

                    i = i + 1
                Next

                ' Sizing and selection run only when at least one holding was loaded, so an empty
                ' account leaves inhand_qty, buyseq and LV_SALE from the previous holding.
                If LV_MYARROWS.Items.Count > 0 Then
                    LV_MYARROWS.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(7, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(8, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(9, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(10, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(11, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(12, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(13, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(14, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(15, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_MYARROWS.AutoResizeColumn(16, ColumnHeaderAutoResizeStyle.HeaderSize)

                    LV_MYARROWS.Focus()
                    ' Setting Selected in code does not raise Click, so update_tab_header is run
                    ' here to bring inhand_qty, buyseq and LV_SALE in step with the selected row.
                    LV_MYARROWS.Items(0).Selected = True
                    update_tab_header()
                End If
            Else
                MessageBox.Show("dr is nothing")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Columns match the indices filled in load_Sales. The hidden column 0 holds SAL_SEQ, used by
    ''' getFormData and delete; columns 2 and 3 are read by UPDATE_SALE_RECORD.
    ''' </summary>
    Private Sub LOAD_lv_Sales_header()
        Dim col As System.Windows.Forms.ColumnHeader = Nothing

        LV_SALE.Clear()

        '0
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "رقم"
            .Width = 0
        End With
        LV_SALE.Columns.Add(col)

        '1
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "تاريخ البيع"
        End With
        LV_SALE.Columns.Add(col)

        '2
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "كمية البيع"
        End With
        LV_SALE.Columns.Add(col)
        '3
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "سعر البيع"
        End With
        LV_SALE.Columns.Add(col)
        '4
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "أجمالي البيع"
        End With
        LV_SALE.Columns.Add(col)

        '5
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "عمولة البيع"
        End With
        LV_SALE.Columns.Add(col)

        '6
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "صافي البيع"
        End With
        LV_SALE.Columns.Add(col)
    End Sub

    ''' <summary>
    ''' Lists the sales stored in Q_SALE1 for one buy sequence. BeginUpdate holds off repainting
    ''' while rows are added, so every exit path must reach EndUpdate.
    ''' </summary>
    Private Sub load_Sales(ByVal sBuySeq As String)
        Dim db As New db(curDB)
        Dim sqlAsString As String = ""
        Dim dr As OleDbDataReader = Nothing
        Dim arrayNames(7) As String
        Dim i As Integer = 0

        sqlAsString &= " SELECT * FROM Q_SALE1 "
        ' sBuySeq is inserted without quotes, which works because it is the integer buyseq
        ' converted to text.
        sqlAsString &= "  WHERE SAL_BUY_SEQ = " & sBuySeq

        LV_SALE.BeginUpdate()
        LV_SALE.Items.Clear()

        Try
            dr = db.ExecuteDataReader(sqlAsString)

            If db.getDBErrorStatus() = True Then
                Dim err As db.DBError = db.getDBError()
                MessageBox.Show(err.strError)
                ' EndUpdate is called here because Exit Sub skips the closing lines at the end.
                LV_SALE.EndUpdate()
                Exit Sub
            End If

            If dr IsNot Nothing Then
                If dr.HasRows Then
                    While dr.Read
                        arrayNames(0) = db.FixDBNull(dr("SAL_SEQ"), "")
                        ' CDate on a DBNull date throws, and the Catch then reports it with its
                        ' stack trace.
                        arrayNames(1) = displayDate(CDate(dr("SAL_DATE")))
                        arrayNames(2) = db.FixDBNull(dr("SAL_QTY"), "")
                        arrayNames(3) = db.FixDBNull(dr("SAL_PRICE"), "")
                        arrayNames(4) = FormatMoney(CStr(dr("SAL_AMT")))
                        arrayNames(5) = FormatMoney(CStr(dr("SAL_RATE_AMT")))
                        arrayNames(6) = FormatMoney(CStr(dr("SAL_TOTAL")))

                        LV_SALE.Items.Add(New ListViewItem(arrayNames))
                        i = i + 1
                    End While

                    If LV_SALE.Items.Count > 0 Then
                        LV_SALE.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.ColumnContent)
                        LV_SALE.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALE.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALE.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALE.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_SALE.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)
                    End If

                End If
            Else
                MessageBox.Show("dr is nothing")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try
        ' Placed after the Try so the reader is closed after both success and a caught exception.
        If dr IsNot Nothing Then dr.Close()
        LV_SALE.EndUpdate()
    End Sub

    ''' <summary>
    ''' Copies the full held quantity and the formatted last price into the entry fields as a
    ''' starting point for a sale.
    ''' </summary>
    Private Sub LV_MYARROWS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_MYARROWS.DoubleClick
        Dim li As ListViewItem = getSelectedItem(LV_MYARROWS)
        If Not li Is Nothing Then
            Dim ArrowSeq As String = li.Text
            TXT_QTY.Text = li.SubItems(3).Text
            TXT_PRICE.Text = li.SubItems(8).Text
        End If
    End Sub

    ''' <summary>
    ''' Deletes the sale whose hidden SAL_SEQ is in the selected LV_SALE row. It reloads all lists
    ''' even when errorMsg is set, so the display always reflects the database.
    ''' </summary>
    Private Sub BTN_DELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_DELETE.Click
        Dim li As ListViewItem = getSelectedItem(LV_SALE)

        If Not li Is Nothing Then
            cSale = New clsXSALINFO("", "")
            cSale.deleteXSALINFO(li.Text.Trim)
            If Not String.IsNullOrEmpty(cSale.errorMsg) Then displayDBError(cSale.errorMsg, "")

            LOAD_DATA()
            sAction = "NEW"
        Else
            displayMsg("الرجاء اختيار عملية الشراء التي تريد حذفها", "")
        End If
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Width -2 sizes a column to its header text in WinForms; width 0 hides the INV_SEQ key in
    ''' column 0.
    ''' </summary>
    Private Sub LV_ACC_HEADER()
        Dim col As System.Windows.Forms.ColumnHeader = Nothing
        LV_ACCOUNTS.Clear()

        '0
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "رقم"
            .Width = 0
        End With
        LV_ACCOUNTS.Columns.Add(col)

        '1
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "المحفظه"
            .Width = 80
        End With
        LV_ACCOUNTS.Columns.Add(col)

        '2
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "أسم البنك"
            .Width = 130
        End With
        LV_ACCOUNTS.Columns.Add(col)

        '3
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "نوع الحساب"
            .Width = 130
        End With
        LV_ACCOUNTS.Columns.Add(col)

        '4
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "القوه الشرائيه"
            .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(col)

        '5
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "عمولة البنك"
            .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(col)

        '6
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "عمولة النت"
            .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(col)

        '7
        col = New System.Windows.Forms.ColumnHeader()
        With col
            .Text = "أقل مبلغ عموله"
            .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(col)

    End Sub

    ''' <summary>
    ''' Loads only accounts with INV_STATUS '1', then selects the first one and loads its holdings,
    ''' which in turn loads the first holding's sales.
    ''' </summary>
    Private Sub Load_Accounts()
        Dim db As New db(curDB)
        Dim sqlAsString As String = ""
        Dim dr As OleDbDataReader = Nothing
        Dim arrayNames(8) As String
        Dim i As Integer = 0

        sqlAsString = " SELECT * FROM Q_BALANCE WHERE INV_STATUS = '1' "

        LV_ACCOUNTS.Items.Clear()

        Try
            dr = db.ExecuteDataReader(sqlAsString)

            If db.getDBErrorStatus() = True Then
                Dim err As db.DBError = db.getDBError()
                MessageBox.Show(err.strError)
                ' The reader is not closed on this path, because Exit Sub skips the Close at the
                ' end.
                Exit Sub
            End If

            If dr IsNot Nothing Then
                If dr.HasRows Then
                    While dr.Read
                        arrayNames(0) = db.FixDBNull(dr("INV_SEQ"), "")
                        arrayNames(1) = db.FixDBNull(dr("INV_ACC_NUM"), "")
                        arrayNames(2) = db.FixDBNull(dr("BNK_NAME"), "")
                        arrayNames(3) = db.FixDBNull(dr("ACCTYPE_DESC"), "")
                        arrayNames(4) = FormatMoney(CStr(dr("ACC_BALANCE")))
                        arrayNames(5) = db.FixDBNull(dr("INV_BANK_RATE"), "")
                        arrayNames(6) = db.FixDBNull(dr("INV_ONLINE_RATE"), "")
                        arrayNames(7) = FormatMoney(db.FixDBNull(dr("INV_MINCOM_AMT"), ""))

                        LV_ACCOUNTS.Items.Add(New ListViewItem(arrayNames))

                        i = i + 1
                    End While

                    If LV_ACCOUNTS.Items.Count > 0 Then
                        LV_ACCOUNTS.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.ColumnContent)
                        LV_ACCOUNTS.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)

                        'Then load portfolio information
                        Dim sAcc As String = LV_ACCOUNTS.Items(0).Text
                        LV_ACCOUNTS.Focus()
                        ' Setting Selected in code does not raise Click, so the holdings are
                        ' loaded by the direct call below instead of by accountsChanged.
                        LV_ACCOUNTS.Items(0).Selected = True
                        Load_All_Arrows(sAcc)
                    End If
                End If
            Else
                MessageBox.Show("dr is nothing")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try
        If dr IsNot Nothing Then dr.Close()
    End Sub

    ''' <summary>
    ''' Toggles TABMain between pages 0 and 1; any other index is left as it is.
    ''' </summary>
    Private Sub lnkHelp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        If TABMain.SelectedIndex = 1 Then
            TABMain.SelectedIndex = 0
        ElseIf TABMain.SelectedIndex = 0 Then
            TABMain.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' A single handler serves all three radio buttons. CheckedChanged fires for the button losing
    ''' the check as well as the one gaining it, but updateRate reads the current state each time,
    ''' so the result is the same.
    ''' </summary>
    Private Sub rb_net_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_net.CheckedChanged, rb_mincom_amt.CheckedChanged, rb_bank.CheckedChanged
        updateRate()  ' change rate info
    End Sub

    ''' <summary>
    ''' Copies the selected account's value into TXT_RATE: column 5 bank rate, column 6 net rate,
    ''' column 7 minimum commission amount. With the third option the field holds a formatted
    ''' amount, and sSaleBankNet "3" records that choice.
    ''' </summary>
    Private Sub updateRate()
        Dim li As ListViewItem = getSelectedItem(LV_ACCOUNTS)

        If li IsNot Nothing Then
            Dim sRate As String = ""
            If rb_bank.Checked Then
                sRate = li.SubItems(5).Text
            ElseIf rb_net.Checked Then
                sRate = li.SubItems(6).Text
            ElseIf rb_mincom_amt.Checked Then
                sRate = li.SubItems(7).Text
            End If
            TXT_RATE.Text = sRate
        End If
    End Sub

    ''' <summary>
    ''' Clicking an account reloads its holdings and, through them, the sale list of its first
    ''' holding.
    ''' </summary>
    Private Sub LV_ACCOUNTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV_ACCOUNTS.Click
        accountsChanged()
    End Sub

End Class
