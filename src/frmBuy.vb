''' <summary>
''' Records a share purchase against an active account. Two ListViews show the accounts, with their
''' purchasing power and commission settings, and the latest price of each company. The selected
''' rows are copied into the entry boxes, commission and total cost are recomputed on each edit, and
''' a save inserts one row into T_XBUYINFO. Load runs ADD_RECORD's handler and then LOAD_DATA, and
''' each of them rebuilds headers, fills both lists, selects their first rows and calls dispInfo.
''' The selected rows are the shared state: dispInfo, calcInfo and updateRate all re-read them
''' through getSelectedItem, and txt_Account.Tag carries the account sequence that Save_Data writes.
''' </summary>
Public Class frmBuy
    ''' <summary>
    ''' Filled by FillDataSets with the active accounts whose INV_TYPE is '4'.
    ''' </summary>
    Dim dsAccounts As DataSet
    ''' <summary>
    ''' Filled by FillDataSets with the rows of V_LAST_PRICE.
    ''' </summary>
    Dim dsStocks As DataSet

    ''' <summary>
    ''' Positions of the account fields within a LV_ACCOUNTS row, used as SubItems indexes. They
    ''' must match the column order in LV_ACC_HEADER and the item array in Load_Accounts. Position
    ''' 0, the account sequence, has no member and is read through the row's Text.
    ''' </summary>
    Private Enum acclv
        المحفظه = 1
        أسم_البنك = 2
        نوع_الحساب = 3
        القوه_الشرائيه = 4
        عمولة_البنك = 5
        عمولة_النت = 6
        اقل_مبلغ_عموله = 7
    End Enum

    Private Sub frmBuy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The date picker starts from the date returned by cSAArrows.getArrowsDate. PerformClick
        ' then goes through ADD_RECORD_Click, which loads the lists and clears quantity and price
        ' before LOAD_DATA loads the lists once more.
        Me.txt_date.Value = CDate(cSAArrows.getArrowsDate("", ""))
        Me.ADD_RECORD.PerformClick()
        LOAD_DATA()
        setupToolTipText()
        setHelpBrowser()
    End Sub
    Private Sub setupToolTipText()
        ' Clears any earlier tips before applying the balloon style. The two tips cover the
        ' double-click on the price list and the rate box, which also accepts a fixed commission
        ' amount.
        TTBUY.RemoveAll()
        TTBUY.AutoPopDelay = 10000
        TTBUY.InitialDelay = 500
        TTBUY.ReshowDelay = 1000
        TTBUY.ShowAlways = True
        TTBUY.UseAnimation = True
        TTBUY.UseFading = True
        TTBUY.ToolTipIcon = ToolTipIcon.Info
        TTBUY.IsBalloon = True
        TTBUY.BackColor = Color.FromArgb(186, 255, 153)
        TTBUY.SetToolTip(Me.LV_ARROWS, "أنقر بالفأره مرتين لكي تستخدم السعر الموجود في الجدول")
        TTBUY.SetToolTip(Me.txt_rate, "نسبة حساب العموله، بالأمكان ايضاً ادخال مبلغ العموله في هذه الخانه اذا رغبت و سوف يتم حساب العموله على اساس المبلغ الدي تم ادخاله.")
    End Sub
    Private Sub LOAD_DATA()

        ' Headers must come first because both header methods call ListView.Clear, which removes
        ' items as well as columns. dispInfo comes last because it reads the rows that the loads
        ' have just selected.
        Me.LV_ACC_HEADER()
        Me.LV_ARROWS_HEADER()
        Me.Load_Accounts()
        Me.Load_Prices()
        Me.dispInfo()

    End Sub


    Private Sub Save_Data()
        Dim dbd As New db(curDB)
        Dim selAccItem As ListViewItem
        Dim selPriceItem As ListViewItem
        Dim stSQL As String = ""
        Dim stBUY_INV_SEQ, stBUY_COMP_CD, stBUY_QTY, stBUY_PRICE, strdate, stBUY_RATE, stBUY_RATE_NETBANK As String

        selAccItem = getSelectedItem(LV_ACCOUNTS)
        selPriceItem = getSelectedItem(LV_ARROWS)

        strdate = getGregDate(txt_date.Value, "")

        ' The account sequence comes from txt_Account.Tag, which dispInfo sets from the hidden
        ' INV_SEQ column of the selected account row, not from the shown bank name.
        stBUY_INV_SEQ = CStr(Me.txt_Account.Tag)
        stBUY_COMP_CD = Me.txt_Comp_Code.Text
        stBUY_QTY = Me.txt_qty.Text
        stBUY_PRICE = Me.txt_price.Text
        stBUY_RATE = Me.txt_rate.Text

        ' Commission mode code stored with the purchase: 1 is the online rate, 2 the bank rate and
        ' 3 the fixed minimum amount. With no button checked it stays 1.
        stBUY_RATE_NETBANK = "1"
        If rb_net.Checked = True Then
            stBUY_RATE_NETBANK = "1"
        ElseIf rb_bank.Checked = True Then
            stBUY_RATE_NETBANK = "2"
        ElseIf rb_mincom_amt.Checked = True Then
            stBUY_RATE_NETBANK = "3"
        End If


        ' Quantity, price and rate are checked in that order. The first one that is not numeric or
        ' is negative beeps, shows a status message, takes focus and ends the save. Zero passes
        ' every check, since only values below zero are rejected.
        If Not IsNumeric(stBUY_QTY) Then
            Beep()
            SSL_Msg.Text = "الرجاء أدخال رقم أو عدد أكبر من الصفر في خانة عدد الأسهم..."
            Me.txt_qty.Focus()
            Exit Sub
        Else
            If Convert.ToDecimal(stBUY_QTY) < 0 Then
                Beep()
                SSL_Msg.Text = "الرجاء أدخال عدد أكبر من الصفر في خانة عدد الأسهم..."
                Me.txt_qty.Focus()
                Exit Sub
            End If
        End If
        SSL_Msg.Text = ""

        If Not IsNumeric(stBUY_PRICE) Then
            Beep()
            SSL_Msg.Text = "الرجاء أدخال رقم في خانة السعر..."
            Me.txt_price.Focus()
            Exit Sub
        Else
            If Convert.ToDecimal(stBUY_PRICE) < 0 Then
                Beep()
                SSL_Msg.Text = "الرجاء أدخال سعر أكبر من الصفر..."
                Me.txt_price.Focus()
                Exit Sub
            End If
        End If
        SSL_Msg.Text = ""

        If Not IsNumeric(stBUY_RATE) Then
            Beep()
            SSL_Msg.Text = "الرجاء أدخال رقم في خانة نسبة العموله..."
            Me.txt_rate.Focus()
            Exit Sub
        Else
            If Convert.ToDecimal(stBUY_RATE) < 0 Then
                Beep()
                SSL_Msg.Text = "الرجاء أدخال نسبه أكبر من الصفر..."
                Me.txt_rate.Focus()
                Exit Sub
            End If
        End If
        SSL_Msg.Text = ""

        ' The statement is built as literal text. The date goes inside Access-style # delimiters,
        ' the company code goes in unquoted as a number, and only the commission mode code is
        ' quoted as text.
        stSQL = stSQL & " INSERT INTO T_XBUYINFO ( " & _
                            "BUY_INV_SEQ, " & _
                            "BUY_DATE, " & _
                            "BUY_COMP_CD, " & _
                            "BUY_QTY, " & _
                            "BUY_PRICE, " & _
                            "BUY_RATE, " & _
                            "BUY_RATE_NETBANK" & _
                          " ) VALUES ("
        stSQL = stSQL & stBUY_INV_SEQ & ","
        stSQL = stSQL & "#" & strdate & "#" & ","
        stSQL = stSQL & stBUY_COMP_CD & ","
        ' Numbers are parsed with the current culture but written with the invariant one, so the
        ' SQL always uses a dot. For example, 12,5 typed under a comma-decimal culture becomes
        ' 12.5 in the statement.
        stSQL = stSQL & Convert.ToDecimal(stBUY_QTY).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        stSQL = stSQL & Convert.ToDecimal(stBUY_PRICE).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        stSQL = stSQL & Convert.ToDecimal(stBUY_RATE).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '"
        stSQL = stSQL & stBUY_RATE_NETBANK & "' ) "


        Try
            dbd.ExecuteStatement(stSQL)
            ' A non-empty errorMsg after the call counts as a failed insert: the error is shown
            ' and the inputs stay on screen for another try.
            If Not String.IsNullOrEmpty(dbd.errorMsg) Then
                displayDBError(dbd.errorMsg, "")
                Exit Sub
            End If
            ' On success the ADD_RECORD handler reloads both lists and clears quantity and price
            ' for the next purchase.
            ADD_RECORD.PerformClick()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the two DataSets with separate queries. An exception stops at the failing query and
    ''' leaves the DataSet not yet assigned as it was.
    ''' </summary>
    Private Sub FillDataSets()
        Dim dbd As New db(curDB)
        Dim stSQL, stSQL2 As String
        stSQL = " SELECT * FROM Q_BALANCE WHERE INV_STATUS = '1'" & _
                " AND INV_TYPE = '4' "
        stSQL2 = " SELECT * FROM V_LAST_PRICE "
        Try
            dsAccounts = dbd.FillDataset(stSQL, "")
            dsStocks = dbd.FillDataset(stSQL2, "")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads or replaces the purchasing-power text in txt_balance. dispInfo overwrites it whenever
    ''' an account row is shown.
    ''' </summary>
    Public Property setBalance() As String
        Get
            Return txt_balance.Text
        End Get

        Set(ByVal Value As String)
            txt_balance.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Copies the selected account and price rows into the entry boxes. If either list has no
    ''' selection, reading SubItems of Nothing throws and the empty Catch stops the copy there, so
    ''' later boxes keep their previous text.
    ''' </summary>
    Private Sub dispInfo()

        Try
            Dim selAcc As ListViewItem
            Dim selPrice As ListViewItem

            selAcc = getSelectedItem(LV_ACCOUNTS)
            selPrice = getSelectedItem(LV_ARROWS)

            txt_Account.Text = selAcc.SubItems(acclv.أسم_البنك).Text
            txt_Account.Tag = selAcc.Text
            txt_balance.Text = FormatMoney(selAcc.SubItems(acclv.القوه_الشرائيه).Text)
            ' The rate box starts from the online commission column whatever mode button is
            ' checked; updateRate switches it when the mode changes.
            txt_rate.Text = selAcc.SubItems(acclv.عمولة_النت).Text

            ' Price row subitems 1 to 3 are the code, company name and last price, in the column
            ' order set by LV_ARROWS_HEADER.
            txt_Comp_Code.Text = selPrice.SubItems(1).Text
            txt_Comp_Name.Text = selPrice.SubItems(2).Text
            txt_stockprice.Text = FormatMoney(selPrice.SubItems(3).Text) & "   حسب آخر تحديث"

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Recomputes commission and total cost, and enables or disables Save by comparing the total
    ''' with the account's purchasing power. It returns without touching the totals when no account
    ''' is selected or any of the three boxes is empty or not numeric.
    ''' </summary>
    Private Sub calcInfo()
        Dim selAcc As ListViewItem
        Dim balance As Decimal
        Dim totalprice As Decimal
        Dim rateamt As Decimal
        Dim finalprice As Decimal

        selAcc = getSelectedItem(LV_ACCOUNTS)
        If selAcc Is Nothing Then
            Exit Sub
        End If

        If String.IsNullOrEmpty(txt_qty.Text) Or _
            String.IsNullOrEmpty(txt_price.Text) Or _
            String.IsNullOrEmpty(txt_rate.Text) Then
            Exit Sub
        End If

        If Not IsNumeric(txt_price.Text) Or _
            Not IsNumeric(txt_qty.Text) Or _
            Not IsNumeric(txt_rate.Text) Then

            Exit Sub
        End If

        txt_totalprice.Text = "0.00"
        Try

            ' Quantity goes through Convert.ToInt32, so it must be a whole number here: text such
            ' as 10.5 throws and is reported by the Catch. For example, 100 shares at 25.50 give
            ' 2550.
            totalprice = Convert.ToInt32(txt_qty.Text) * Convert.ToDecimal(txt_price.Text)
            finalprice = 0
            rateamt = 0
            balance = Convert.ToDecimal(selAcc.SubItems(acclv.القوه_الشرائيه).Text)
            ' In fixed-amount mode the rate box holds the commission itself. Otherwise the rate is
            ' a multiplier on the total, raised to the account minimum: 2550 × 0.0015 = 3.825, and
            ' with a minimum of 10 the commission becomes 10, for a final price of 2560.
            If rb_mincom_amt.Checked = True Then
                rateamt = Convert.ToDecimal(txt_rate.Text)
            Else
                rateamt = totalprice * Convert.ToDecimal(txt_rate.Text)
                If rateamt < Convert.ToDecimal(selAcc.SubItems(acclv.اقل_مبلغ_عموله).Text) Then
                    rateamt = Convert.ToDecimal(selAcc.SubItems(acclv.اقل_مبلغ_عموله).Text)
                End If
            End If

            finalprice = rateamt + totalprice
            txt_rate_amt.Text = FormatMoney(CStr(rateamt))
            txt_totalprice.Text = FormatMoney(CStr(finalprice))

            ' With a purchasing power of 2500, the example total of 2560 exceeds it, so Save stays
            ' disabled until an input changes and the total fits again.
            If finalprice > balance Then
                Beep()
                SSL_Msg.Text = "الرصيد لا يغطي قيمة الشراء"
                SAVE_RECORD.Enabled = False
            Else
                SSL_Msg.Text = ""
                Me.SAVE_RECORD.Enabled = True
            End If

        Catch ex As Exception
            displayDBError(ex.Message, "")
        End Try

    End Sub

    ''' <summary>
    ''' Any edit to quantity, price or rate recomputes the totals. Code that writes these boxes,
    ''' such as dispInfo, updateRate and the price double-click, triggers this handler too.
    ''' </summary>
    Private Sub txt_qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_qty.TextChanged, txt_price.TextChanged, txt_rate.TextChanged
        Call calcInfo()
    End Sub

    Private Sub SAVE_RECORD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SAVE_RECORD.Click
        Save_Data()

    End Sub

    Private Sub EXIT_WINDOW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EXIT_WINDOW.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clearing quantity and price fires calcInfo, which exits on empty input and so leaves the
    ''' earlier totals on screen. The rate box is not cleared here because dispInfo refills it from
    ''' the first account.
    ''' </summary>
    Private Sub ADD_RECORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADD_RECORD.Click
        Me.LOAD_DATA()
        Me.txt_qty.Text = String.Empty
        Me.txt_price.Text = String.Empty
        Me.SAVE_RECORD.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds the eight account columns. Their positions are the acclv values and the item indexes
    ''' used in Load_Accounts, so changing the order here means changing both. Column 0 holds
    ''' INV_SEQ at zero width, hidden but still readable as the row's Text, and a width of -2 sizes
    ''' a column to its header text.
    ''' </summary>
    Private Sub LV_ACC_HEADER()
        Dim objColumn As ColumnHeader = Nothing
        LV_ACCOUNTS.Clear()
        objColumn = New ColumnHeader()
        With objColumn
            .Text = "رقم" : .Width = 0
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "المحفظه" : .Width = 80
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "أسم البنك" : .Width = 130
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "نوع الحساب" : .Width = 130
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "القوه الشرائيه" : .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "عمولة البنك" : .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "عمولة النت" : .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "أقل مبلغ عموله" : .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(objColumn)

    End Sub

    ''' <summary>
    ''' Builds six price columns: hidden column 0 and column 1 both hold the company code, followed
    ''' by the name, last price, change amount and change rate. dispInfo and the double-click read
    ''' subitems 1 to 3 by number.
    ''' </summary>
    Private Sub LV_ARROWS_HEADER()
        Dim objColumn As ColumnHeader = Nothing
        LV_ARROWS.Clear()
        objColumn = New ColumnHeader()
        With objColumn
            .Text = "رقم" : .Width = 0
        End With
        LV_ARROWS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "الرمز"
        End With
        LV_ARROWS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "أسم الشركه"
        End With
        LV_ARROWS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "آخر سعر"
        End With
        LV_ARROWS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "قيمة التغير"
        End With
        LV_ARROWS.Columns.Add(objColumn)

        objColumn = New ColumnHeader()
        With objColumn
            .Text = "نسبة التغير"
        End With
        LV_ARROWS.Columns.Add(objColumn)
    End Sub


    ''' <summary>
    ''' Fills LV_ACCOUNTS with every active account (INV_STATUS '1') from Q_BALANCE, one row per
    ''' record. It then sizes the columns and selects the first row so that dispInfo and calcInfo
    ''' have an account to read.
    ''' </summary>
    Private Sub Load_Accounts()
        Dim dbd As New db(curDB)
        Dim stSQL As String = ""
        Dim drd As OleDb.OleDbDataReader = Nothing
        Dim item(8) As String
        Dim i As Integer = 0

        stSQL = " SELECT * FROM Q_BALANCE WHERE INV_STATUS = '1' "

        ' BeginUpdate suspends repainting while rows are added. Both the normal end and the early
        ' exit on a query error call EndUpdate, so the list is not left frozen.
        LV_ACCOUNTS.BeginUpdate()
        LV_ACCOUNTS.Items.Clear()

        Try
            drd = dbd.ExecuteDataReader(stSQL)
            If dbd.getDBErrorStatus = True Then
                Dim errD As db.DBError = dbd.getDBError

                MessageBox.Show(errD.strError)
                LV_ACCOUNTS.EndUpdate()
                Exit Sub
            End If


            If Not drd Is Nothing Then

                If drd.HasRows = True Then

                    While drd.Read()
                        item(0) = db.FixDBNull(drd.Item("INV_SEQ"), "")
                        item(1) = db.FixDBNull(drd.Item("INV_ACC_NUM"), "")
                        item(2) = db.FixDBNull(drd.Item("BNK_NAME"), "")
                        item(3) = db.FixDBNull(drd.Item("ACCTYPE_DESC"), "")
                        ' Balance and minimum commission are stored after FormatMoney, and
                        ' calcInfo and updateRate later parse these formatted texts back with
                        ' Convert.ToDecimal.
                        item(4) = FormatMoney(CStr(drd.Item("ACC_BALANCE")))
                        item(5) = db.FixDBNull(drd.Item("INV_BANK_RATE"), "")
                        item(6) = db.FixDBNull(drd.Item("INV_ONLINE_RATE"), "")
                        item(7) = FormatMoney(db.FixDBNull(drd.Item("INV_MINCOM_AMT"), ""))

                        LV_ACCOUNTS.Items.Add(New ListViewItem(item))
                        i = i + 1
                    End While

                    If LV_ACCOUNTS.Items.Count > 0 Then
                        ' Columns 1 to 6 are resized once rows exist. Column 0 stays hidden and
                        ' column 7 keeps the header width set in LV_ACC_HEADER.
                        LV_ACCOUNTS.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.ColumnContent)
                        LV_ACCOUNTS.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)

                        Dim x As String = LV_ACCOUNTS.Items(0).Text
                        Me.LV_ACCOUNTS.Focus()
                        ' Selecting the first row is what lets dispInfo, which LOAD_DATA calls
                        ' next, fill the entry boxes.
                        LV_ACCOUNTS.Items(0).Selected = True

                    End If

                End If
            Else
                MessageBox.Show("dr is nothing")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.Source & vbNewLine & ex.StackTrace)
        End Try
        ' The reader is closed both after a normal read and after a caught exception.
        If drd IsNot Nothing Then drd.Close()
        LV_ACCOUNTS.EndUpdate()
    End Sub
    ''' <summary>
    ''' Fills LV_ARROWS from V_LAST_PRICE using the same reader pattern as Load_Accounts, colours
    ''' each row by the sign of its change, and selects the first row.
    ''' </summary>
    Private Sub Load_Prices()
        Dim dbd As New db(curDB)
        Dim stSQL As String = ""
        Dim dr As OleDb.OleDbDataReader = Nothing
        Dim item(6) As String
        Dim i As Integer = 0

        stSQL = " SELECT * FROM V_LAST_PRICE "
        LV_ARROWS.BeginUpdate()
        LV_ARROWS.Items.Clear()

        Try
            dr = dbd.ExecuteDataReader(stSQL)
            If dbd.getDBErrorStatus = True Then
                Dim errD As db.DBError = dbd.getDBError

                MessageBox.Show(errD.strError)
                LV_ARROWS.EndUpdate()
                Exit Sub
            End If


            If Not dr Is Nothing Then

                If dr.HasRows = True Then
                    While dr.Read()
                        item(0) = db.FixDBNull(dr.Item("PRC_COMP_CODE"), "")
                        item(1) = db.FixDBNull(dr.Item("PRC_COMP_CODE"), "")
                        item(2) = db.FixDBNull(dr.Item("COMP_NAME"), "")
                        item(3) = FormatMoney(CStr(dr.Item("PRC_LAST")))
                        item(4) = FormatMoney(CStr(dr.Item("PRC_CHNG_AMT")))
                        item(5) = FormatMoney(CStr(dr.Item("PRC_CHNG_RATE")))

                        LV_ARROWS.Items.Add(New ListViewItem(item))
                        ' The list was cleared before the loop, so i is the index of the row just
                        ' added. Negative changes show in red; zero or positive changes show in
                        ' green.
                        If dr.Item("PRC_CHNG_AMT") < 0 Then
                            LV_ARROWS.Items(i).ForeColor = Color.Red
                        Else
                            LV_ARROWS.Items(i).ForeColor = Color.Green
                        End If
                        i = i + 1
                    End While

                    If LV_ARROWS.Items.Count > 0 Then
                        LV_ARROWS.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ARROWS.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.ColumnContent)
                        LV_ARROWS.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ARROWS.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ARROWS.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)

                        Dim x As String = LV_ARROWS.Items(0).Text
                        Me.LV_ARROWS.Focus()
                        LV_ARROWS.Items(0).Selected = True
                    End If
                End If
            Else
                MessageBox.Show("dr is nothing")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.Source & vbNewLine & ex.StackTrace)
        End Try
        If dr IsNot Nothing Then dr.Close()

        LV_ARROWS.EndUpdate()
    End Sub


    ''' <summary>
    ''' A click on either list refreshes the entry boxes from the current selections of both lists.
    ''' </summary>
    Private Sub LV_ARROWS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LV_ACCOUNTS.Click, LV_ARROWS.Click
        dispInfo()
    End Sub

    ''' <summary>
    ''' Copies the selected row's formatted last price into txt_price, whose TextChanged handler
    ''' then recomputes the totals.
    ''' </summary>
    Private Sub LV_ARROWS_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV_ARROWS.DoubleClick
        Dim selPriceItem As ListViewItem
        selPriceItem = getSelectedItem(LV_ARROWS)
        If Not selPriceItem Is Nothing Then
            txt_price.Text = selPriceItem.SubItems(3).Text
        End If


    End Sub


    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as for the one being checked, so a
    ''' switch calls updateRate twice. Only the final state matters, since updateRate reads all
    ''' three buttons.
    ''' </summary>
    Private Sub rb_net_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_net.CheckedChanged, rb_bank.CheckedChanged, rb_mincom_amt.CheckedChanged
        updateRate()
    End Sub

    ''' <summary>
    ''' Loads the rate for the chosen commission mode from the selected account row and previews the
    ''' commission in txt_rate_amt. Net and bank modes copy the matching rate column; fixed-amount
    ''' mode copies the minimum commission into both boxes. Without a selected account it does
    ''' nothing.
    ''' </summary>
    Private Sub updateRate()
        Dim selAcc As ListViewItem
        selAcc = getSelectedItem(LV_ACCOUNTS)
        If Not selAcc Is Nothing Then
            txt_rate.Text = "0.00"
            txt_rate_amt.Text = "0.00"
            If rb_net.Checked = True Then
                txt_rate.Text = selAcc.SubItems(acclv.عمولة_النت).Text
            ElseIf rb_bank.Checked = True Then
                txt_rate.Text = selAcc.SubItems(acclv.عمولة_البنك).Text
            ElseIf rb_mincom_amt.Checked = True Then
                txt_rate.Text = FormatMoney(selAcc.SubItems(acclv.اقل_مبلغ_عموله).Text)
                txt_rate_amt.Text = FormatMoney(txt_rate.Text)
            End If

            ' Rate modes use the same rule as calcInfo: quantity × price × rate, but never less
            ' than the account minimum. For example, 100 × 25.50 × 0.002 = 5.10 is raised to a
            ' minimum of 10.
            If rb_net.Checked Or rb_bank.Checked Then
                Dim amt, ratea, minamt As Decimal
                Dim qty, price, rate As String

                ratea = 0
                amt = 0

                qty = txt_qty.Text
                price = txt_price.Text
                rate = txt_rate.Text

                minamt = Convert.ToDecimal(selAcc.SubItems(acclv.اقل_مبلغ_عموله).Text)

                Try
                    If IsNumeric(qty) And IsNumeric(price) And IsNumeric(rate) Then
                        amt = CInt(qty) * Convert.ToDecimal(price)
                        ratea = amt * Convert.ToDecimal(rate)
                        ratea = CDec(IIf(ratea < minamt, minamt, ratea))
                        txt_rate_amt.Text = FormatMoney(CStr(ratea))
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
            ' Recomputes the total and the Save state with the new rate. Setting txt_rate above
            ' has already triggered this through TextChanged whenever the text actually changed.
            calcInfo()
        End If
    End Sub


    ''' <summary>
    ''' Toggles between the first two tabs; any other selected tab is left as it is.
    ''' </summary>
    Private Sub lnkHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        If TabControl1.SelectedIndex = 1 Then
            TabControl1.SelectedIndex = 0
        ElseIf TabControl1.SelectedIndex = 0 Then
            TabControl1.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Loads the string returned by cHelp.buyHelp into the browser as its document text, with
    ''' scrollbars enabled.
    ''' </summary>
    Private Sub setHelpBrowser()
        hlpBrowser.ScrollBarsEnabled = True
        hlpBrowser.DocumentText = cHelp.buyHelp()
    End Sub
End Class
