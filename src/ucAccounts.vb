''' <summary>
''' A Windows Forms user control that lists active accounts with their balances, shows the selected
''' account's transactions with a running balance, and lets the user add, edit and delete deposits,
''' withdrawals and transfers. On load it builds both list view headers and calls Load_Data, which
''' fills the account list, selects an account, and binds the category and transfer-account combo
''' boxes. Selecting an account copies its row into the sCUR_ fields and reloads its transactions.
''' Toolbar buttons set sSAVE_MODE and enable one tab's inputs through EnableControls. Save then
''' reads that tab through GET_VALUES into the sTrans_ fields, validates them, writes to T_TRANS and
''' calls Load_Data to refresh; a transfer is stored as two rows that share one transfer number.
''' </summary>
Public Class ucAccounts
    '....................................................
    '....................................................
    '....................................................
    Private sCUR_Acc_Number As String = ""
    ''' <summary>
    ''' Copied by Click_Accounts from hidden column 5 (INV_BALANCE) of the selected account row,
    ''' converting the formatted money text back to a number.
    ''' </summary>
    Private dCUR_Inv_balance As Double = 0.0
    ''' <summary>
    ''' Copied from column 4 (ACC_BALANCE) of the selected account. Validate_Trans compares
    ''' withdrawal and transfer amounts against it, and TSB_DELETE_Click uses it to warn before a
    ''' deposit is removed.
    ''' </summary>
    Private dCUR_Acc_balance As Double = 0.0
    ''' <summary>
    ''' Copied from hidden column 6 (INV_TYPE) of the selected account row.
    ''' </summary>
    Private sCUR_Acc_Type As String = ""
    ''' <summary>
    ''' The sTrans_ fields are overwritten by GET_VALUES from whichever tab is being saved, and
    ''' SAVE_TRANS and UPDATE_TRANS then splice them into SQL text. They hold only the most recent
    ''' read, so validation must run before the SQL is built.
    ''' </summary>
    Private sTrans_date As String = ""
    Private sTrans_amount As String = ""
    Private sTrans_desc As String = ""
    Private sTrans_catcd As String = ""
    Private sTrans_chknum As String = ""
    Private sTrans_comment As String = ""
    Private sTrans_type As String = ""
    ''' <summary>
    ''' GET_VALUES sets this to "Y" for a transfer and "N" for a deposit or withdrawal, matching the
    ''' TRNS_TRANS_STATUS values that SAVE_TRANS writes.
    ''' </summary>
    Private sTransfer_Status As String = "N"
    ''' <summary>
    ''' Account keys (INV_SEQ values) taken from the From and To combo boxes when a transfer is
    ''' read.
    ''' </summary>
    Private sTransfer_From_Acc As String = ""
    Private sTransfer_To_Acc As String = ""
    ''' <summary>
    ''' Type codes for the two sides of a transfer: "2" is the withdrawal side and "1" is the
    ''' deposit side, the same codes Load_transactions uses to choose the withdrawal or deposit
    ''' column.
    ''' </summary>
    Private sTrans_type_From As String = "2"
    Private sTrans_type_To As String = "1"

    ''' <summary>
    ''' Set by Click_Accounts. Load_transactions reads its column 7 (the opening date) for the
    ''' synthetic opening row, so it must be assigned before any transaction load.
    ''' </summary>
    Private SelectedAcc_LstItem As ListViewItem
    ''' <summary>
    ''' Holds "INSERT", "UPDATE" or "". TSB_SAVE_Click acts only on the first two, so after
    ''' LV_TRANS_Click clears it, Save does nothing until a toolbar button sets a mode again.
    ''' </summary>
    Private sSAVE_MODE As String = "INSERT"

    '....................................................
    '....................................................
    '....................................................
    Private Sub ucAccounts_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Each date picker starts at today. The formatted string is converted back to a Date when
        ' it is assigned to Value.
        txtt_date.Value = Now.Date.ToString("MM/dd/yyyy")
        txtd_date.Value = Now.Date.ToString("MM/dd/yyyy")
        txtw_date.Value = Now.Date.ToString("MM/dd/yyyy")
        ' The headers must exist before any rows are added, because every other method reads cells
        ' by column position.
        LV_ACCOUNTS_HEADER()
        LV_TRANS_HEADER()
        Load_Data()
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub Load_Data()
        ' Load_Accounts also reselects a row and loads that account's transactions. When there are
        ' no accounts, the rest of the loading is skipped, and the category and transfer combos
        ' stay unbound.
        Load_Accounts()

        If LV_ACCOUNTS.Items.Count = 0 Then
            Exit Sub
        End If

        ' This must run before Load_TransTo_Acc, because it sets sCUR_Acc_Number, which that query
        ' uses to exclude the current account from the target list.
        Click_Accounts()

        Load_DCat()
        Load_WCat()

        Load_TransFrom_Acc()
        Load_TransTo_Acc()
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub LOAD_ACCOUNT_TRANS()
        ' Column 0 of an account row is INV_SEQ, which serves as the account key for the
        ' transaction query. Nothing happens when no account is selected.
        Dim lvi As ListViewItem = getSelectedItem(LV_ACCOUNTS)
        If Not lvi Is Nothing Then
            Dim sAcc_num As String = lvi.Text
            Load_transactions(sAcc_num)
        End If
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub LV_ACCOUNTS_HEADER()
        ' Nine columns laid out to match the sData indexes in Load_Accounts. The zero-width
        ' columns carry data for other methods: 0 is the key, 5 is the original balance, 6 is the
        ' type code and 7 is the start date. The last column's width of -2 makes it fill the
        ' remaining space.
        Dim ch As ColumnHeader = Nothing

        ' ListView.Clear removes both the items and the columns, so calling this again rebuilds
        ' the header from scratch.
        LV_ACCOUNTS.Clear()

        ch = New ColumnHeader
        With ch
            .Text = "رقم"
            .Width = 0
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "رقم الحساب"
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "نوع الحساب"
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "أسم البنك"
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "الرصيد الحالي"
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "الرصيد الأصلي"
            .Width = 0
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "نوع الحساب"
            .Width = 0
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "تاريخ فتح الحساب"
            .Width = 0
        End With
        LV_ACCOUNTS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = ""
            .Width = -2
        End With
        LV_ACCOUNTS.Columns.Add(ch)
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub LV_TRANS_HEADER()
        ' Fifteen columns laid out to match the sData indexes in Load_transactions. The zero-width
        ' columns 0 and 10 to 14 hold TRNS_SEQ, the type code, the source table name, the transfer
        ' flag, the transfer number and the category code, which TSB_EDIT_Click and
        ' TSB_DELETE_Click read back.
        Dim ch As ColumnHeader = Nothing

        LV_TRANS.Clear()

        ch = New ColumnHeader
        With ch
            .Text = "رقم"
            .Width = 0
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "تاريخ العمليه"
            .Width = 80
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "بــــيـــــان"
            .Width = 230
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "تصنيف العمليه"
            .Width = 130
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "إيداع"
            .Width = 100
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "سحب"
            .Width = 100
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "عـمـولـه"
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "رصــيــد"
            .Width = 100
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "رقم السند"
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "ملاحــظــه"
            .Width = 310
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "نوع المعاملع"
            .Width = 0
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "جدول المعامله"
            .Width = 0
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "هل المعامله تحويل"
            .Width = 0
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "رقم تحويل"
            .Width = 0
        End With
        LV_TRANS.Columns.Add(ch)

        ch = New ColumnHeader
        With ch
            .Text = "رقم الصنف"
            .Width = 0
        End With
        LV_TRANS.Columns.Add(ch)
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub Load_Accounts()
        ' Rebuilds the account list while trying to keep the same row position selected. For
        ' example, if row 3 was selected and only two accounts remain afterwards, the index falls
        ' back to row 0.
        Dim db As New db(curDB)
        Dim sSQL As String = ""
        Dim dr As Data.OleDb.OleDbDataReader = Nothing
        Dim sData(9) As String
        Dim lvi As ListViewItem
        Dim i As Integer = 0
        Dim total_acc_balance As Double = 0.0
        Dim lvi_index As Integer = 0

        ' Only accounts whose INV_STATUS is '1' are listed.
        sSQL = " SELECT * FROM Q_BALANCE WHERE INV_STATUS = '1'"

        ' BeginUpdate suspends redrawing. Each path out of this method, including the early
        ' database-error exit, calls EndUpdate to match.
        LV_ACCOUNTS.BeginUpdate()

        ' lvi_index stays 0 when nothing was selected, so the first account is chosen.
        If LV_ACCOUNTS.Items.Count > 0 Then
            'find selected item index
            For Each lvi In LV_ACCOUNTS.Items
                If lvi.Selected = True Then
                    lvi_index = lvi.Index
                    Exit For
                End If
            Next
        End If

        LV_ACCOUNTS.Items.Clear()
        Try
            dr = db.ExecuteDataReader(sSQL)
            ' The db wrapper reports query failures through getDBErrorStatus rather than by
            ' throwing, so the flag is checked before the reader is used.
            If db.getDBErrorStatus Then
                With db.getDBError
                    MessageBox.Show(.strError)
                End With
                LV_ACCOUNTS.EndUpdate()
                Exit Sub
            End If

            If Not dr Is Nothing Then
                If dr.HasRows Then
                    While dr.Read
                        sData(0) = db.FixDBNull(dr("INV_SEQ"), "")
                        sData(1) = db.FixDBNull(dr("INV_ACC_NUM"), "")
                        sData(2) = db.FixDBNull(dr("ACCTYPE_DESC"), "")
                        sData(3) = db.FixDBNull(dr("BNK_NAME"), "")
                        ' The balances are stored as FormatMoney text, and Click_Accounts converts
                        ' this text back to Double, so the format has to stay parseable as a
                        ' number.
                        sData(4) = FormatMoney(dr("ACC_BALANCE"))
                        sData(5) = FormatMoney(dr("INV_BALANCE"))
                        sData(6) = db.FixDBNull(dr("INV_TYPE"), "")
                        sData(7) = myUtils.FixDate(db.FixDBNull(dr("INV_START_DATE"), ""), "")
                        sData(8) = ""

                        lvi = New ListViewItem(sData)
                        LV_ACCOUNTS.Items.Add(lvi)

                        i += 1
                    End While
                    If LV_ACCOUNTS.Items.Count > 0 Then
                        LV_ACCOUNTS.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(7, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_ACCOUNTS.AutoResizeColumn(8, ColumnHeaderAutoResizeStyle.HeaderSize)

                        ' The saved index is clamped so that a list which shrank after a delete or
                        ' reload still gets a valid selection.
                        If lvi_index < 0 Or lvi_index >= LV_ACCOUNTS.Items.Count Then
                            lvi_index = 0
                        End If

                        Dim sSelected_Account As String = LV_ACCOUNTS.Items(lvi_index).Text

                        LV_ACCOUNTS.Focus()
                        ' Setting Selected raises SelectedIndexChanged, whose handler runs
                        ' Click_Accounts and refreshes the sCUR_ fields for this row.
                        LV_ACCOUNTS.Items(lvi_index).Selected = True

                        ' Loads the transactions of the row just selected.
                        LOAD_ACCOUNT_TRANS()
                    End If

                End If
            Else
                MessageBox.Show("dr is nothing")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try
        ' Closes the reader on the normal path and after a caught exception.
        If dr IsNot Nothing Then dr.Close()
        LV_ACCOUNTS.EndUpdate()
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub Load_transactions(ByVal accNumber As String)
        ' Fills LV_TRANS with a synthetic opening row followed by every stored transaction,
        ' computing the balance after each one. For example, an opening balance of 1000, then a
        ' deposit of 200 with no charge gives 1200, then a withdrawal of 50 with a charge of 5
        ' gives 1145.
        Dim db As New db(curDB)
        Dim sSQL As String = ""
        Dim dr As Data.OleDb.OleDbDataReader = Nothing
        Dim sData(15) As String
        Dim lvi As ListViewItem
        Dim i As Integer = 0
        Dim total_acc_balance As Double = 0.0
        Dim lvi_index As Integer = 0

        Dim acc_balance As Decimal
        Dim current_balance As Decimal

        sSQL = ""
        ' The account key is concatenated without quotes, so it has to be a numeric INV_SEQ.
        sSQL += " SELECT * FROM Q_ACCOUNTS_TRANS WHERE TRNS_ACC_CD = " & accNumber
        ' The running balance follows TRNS_SEQ order first and only then the date, so rows appear
        ' in the order they were inserted.
        sSQL += " ORDER BY TRNS_SEQ, TRNS_DATE "

        LV_TRANS.BeginUpdate()

        LV_TRANS.Items.Clear()
        Try
            dr = db.ExecuteDataReader(sSQL)
            If db.getDBErrorStatus Then
                With db.getDBError
                    MessageBox.Show(.strError)
                End With
                LV_TRANS.EndUpdate()
                Exit Sub
            End If

            'When Account is opend start balance is  opening balance
            acc_balance = getAccount_Balance(accNumber)
            ' Key -1 marks the opening row, which TSB_EDIT_Click and TSB_DELETE_Click refuse. The
            ' "NA" table name and the "0" transfer number keep their Convert.ToInt32 calls from
            ' failing on this row.
            sData(0) = -1
            ' Reads the opening date from the account row kept in SelectedAcc_LstItem, which must
            ' already be set.
            sData(1) = SelectedAcc_LstItem.SubItems(7).Text
            sData(2) = "إيداع فتح حساب"
            sData(3) = ""
            sData(4) = FormatMoney(acc_balance)
            sData(5) = 0
            sData(6) = 0
            sData(7) = FormatMoney(acc_balance)
            sData(8) = ""
            sData(9) = "معاملة فتح حساب"
            sData(10) = "NA"
            sData(11) = "NA"
            sData(12) = "N"
            sData(13) = "0"
            sData(14) = "0"

            lvi = New ListViewItem(sData)
            LV_TRANS.Items.Add(lvi)
            ' Per-cell BackColor is ignored unless UseItemStyleForSubItems is False. Even-numbered
            ' rows get columns 1 to 10 shaded.
            LV_TRANS.Items(i).UseItemStyleForSubItems = False
            If i Mod 2 = 0 Then
                For j As Integer = 1 To 10
                    LV_TRANS.Items(i).SubItems(j).BackColor = Color.Honeydew
                Next
            End If

            i += 1

            ' The running total starts from the opening balance. Each later row adds deposits and
            ' subtracts withdrawals and charges.
            current_balance = acc_balance

            'If start balance is opendning balance then the end
            'balance of transaction is acc balance of transaction
            'next transactions must calculated based on the
            'end balance of the current transactions
            If Not dr Is Nothing Then
                If dr.HasRows Then
                    Dim sTRNS_Type As String = ""
                    While dr.Read
                        sData(0) = db.FixDBNull(dr("TRNS_SEQ"), "")
                        sData(1) = myUtils.FixDate(db.FixDBNull(dr("TRNS_DATE"), ""), "yyyy/dd/MM")
                        sData(2) = db.FixDBNull(dr("TRNS_DESC"), "")
                        sData(3) = getCat_Name(db.FixDBNull(dr("TRNS_CAT_CD"), ""))
                        ' Type "1" fills the deposit column and adds the amount; type "2" fills
                        ' the withdrawal column and subtracts it.
                        sTRNS_Type = dr("TRNS_TYPE")
                        If sTRNS_Type = "1" Then
                            sData(4) = FormatMoney(dr("TRNS_AMOUNT"))
                            sData(5) = 0
                            ' The formatted amount text in sData is converted back to Decimal when
                            ' it is added to the running balance.
                            current_balance += sData(4)
                        ElseIf sTRNS_Type = "2" Then
                            sData(4) = 0
                            sData(5) = FormatMoney(dr("TRNS_AMOUNT"))
                            current_balance -= sData(5)
                        End If
                        ' The charge is subtracted on every row, whatever its type.
                        sData(6) = FormatMoney(dr("TRNS_CHARGE"))
                        current_balance -= sData(6)
                        sData(7) = FormatMoney(current_balance)
                        sData(8) = db.FixDBNull(dr("TRNS_CHKNUM"), "")
                        sData(9) = db.FixDBNull(dr("TRNS_COMMENT"), "")
                        ' These hidden columns feed edit and delete. TABLE_NAME separates rows
                        ' from T_TRANS ("TRANS") from rows that may not be changed here.
                        sData(10) = dr("TRNS_TYPE")
                        sData(11) = dr("TABLE_NAME")
                        sData(12) = dr("TRNS_TRANS_STATUS")
                        sData(13) = dr("TRNS_TRANS_NUM")
                        sData(14) = db.FixDBNull(dr("TRNS_CAT_CD"), "")
                        lvi = New ListViewItem(sData)
                        LV_TRANS.Items.Add(lvi)
                        LV_TRANS.Items(i).UseItemStyleForSubItems = False
                        If i Mod 2 = 0 Then
                            For j As Integer = 1 To 10
                                LV_TRANS.Items(i).SubItems(j).BackColor = Color.Honeydew
                            Next
                        End If
                        i += 1
                    End While
                    If LV_TRANS.Items.Count > 0 Then
                        LV_TRANS.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_TRANS.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_TRANS.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_TRANS.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_TRANS.AutoResizeColumn(7, ColumnHeaderAutoResizeStyle.HeaderSize)
                        LV_TRANS.AutoResizeColumn(8, ColumnHeaderAutoResizeStyle.HeaderSize)
                    End If
                    ' The reader is closed and cleared inside the loop path, so the check after
                    ' the Try block does not close it twice.
                    dr.Close()
                    dr = Nothing
                End If
            Else
                MessageBox.Show("dr is nothing")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        If dr IsNot Nothing Then dr.Close()
        LV_TRANS.EndUpdate()
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub LV_ACCOUNTS_Click(sender As Object, e As System.EventArgs) Handles LV_ACCOUNTS.Click

        ' Both a click and a selection change call Click_Accounts, so one user click can reload
        ' the transactions more than once.
        Click_Accounts()

    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub LV_ACCOUNTS_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles LV_ACCOUNTS.SelectedIndexChanged

        Click_Accounts()

    End Sub
    '....................................................
    '....................................................
    '....................................................
    Private Sub Click_Accounts()
        'Get Current Inventory Number
        Dim lvi As ListViewItem = getSelectedItem(LV_ACCOUNTS)
        ' Caches the chosen account's key, balances and type in the sCUR_ fields used by
        ' validation and saving.
        If Not lvi Is Nothing Then
            sCUR_Acc_Number = lvi.Text
            ' The formatted balance text is converted implicitly to Double.
            dCUR_Acc_balance = lvi.SubItems(4).Text
            dCUR_Inv_balance = lvi.SubItems(5).Text
            sCUR_Acc_Type = lvi.SubItems(6).Text
            ' Keeps the transfer source combo pointed at the current account.
            ddlt_From.SelectedValue = sCUR_Acc_Number
            ' Disabling all three groups also resets their inputs, so any unsaved entry is dropped
            ' when the account changes.
            EnableControls("D", False)
            EnableControls("W", False)
            EnableControls("T", False)
            ' This must be assigned before LOAD_ACCOUNT_TRANS, which reads column 7 of this item.
            SelectedAcc_LstItem = lvi
            LOAD_ACCOUNT_TRANS()
        End If
    End Sub

    '....................................................
    '... LOADS DEPOSIT CATEGORIES IN COMBO BOX .........
    '....................................................
    Private Sub Load_DCat()

        ' Binds CAT_TYPE '1' categories, showing CAT_DESC1 and using CAT_CDB as the value that
        ' GET_VALUES stores in sTrans_catcd.
        Dim sSQL As String = ""
        Dim db As New db(curDB)
        Dim dt As New Data.DataTable

        sSQL = " SELECT * FROM Q_CAT WHERE CAT_TYPE = '1' AND CAT_STATUS = '1' ORDER BY CAT_DESCA, CAT_CDB "

        dt = db.FillDataset(sSQL, "CATEGORIES").Tables(0)
        With ddld_cat
            .DataSource = dt
            .DisplayMember = "CAT_DESC1"
            .ValueMember = "CAT_CDB"
        End With

    End Sub

    '....................................................
    '.... LOADS WITHDRWL CATEGORIES IN COMBO BOX ........
    '....................................................
    Private Sub Load_WCat()

        Dim sSQL As String = ""
        Dim db As New db(curDB)
        Dim dt As New Data.DataTable

        ' Withdrawal categories (CAT_TYPE '2') feed both the withdrawal and transfer combos,
        ' matching the transfer's source-side row, which is stored as a withdrawal.
        sSQL = " SELECT * FROM Q_CAT WHERE CAT_TYPE = '2' AND CAT_STATUS = '1' ORDER BY CAT_DESCA, CAT_CDB"

        dt = db.FillDataset(sSQL, "CATEGORIES").Tables(0)
        With ddlw_cat
            .DataSource = dt
            .DisplayMember = "CAT_DESC1"
            .ValueMember = "CAT_CDB"
        End With

        With ddlt_cat
            .DataSource = dt
            .DisplayMember = "CAT_DESC1"
            .ValueMember = "CAT_CDB"
        End With


    End Sub
    '....................................................
    '....................................................
    '....................................................
    Private Sub EnableControls(ByVal sDep_With As String, _
                               ByVal bFlag As Boolean)

        ' Enables or disables one input group: "D" for deposit, "W" for withdrawal or "T" for
        ' transfer. Both enabling and disabling reset its fields to today, "0.00" and blanks. With
        ' no accounts it returns before touching anything, including TSB_SAVE.
        If LV_ACCOUNTS.Items.Count = 0 Then
            Exit Sub
        End If

        If sDep_With = "D" Then
            txtd_date.Enabled = bFlag
            txtd_amount.Enabled = bFlag
            txtd_desc.Enabled = bFlag
            ddld_cat.Enabled = bFlag
            txtd_chknum.Enabled = bFlag
            txtd_comment.Enabled = bFlag

            ' Today is assigned through Text, so the picker converts it from its string form.
            txtd_date.Text = Today
            txtd_amount.Text = "0.00"
            txtd_desc.Text = ""
            ddld_cat.SelectedValue = 0
            txtd_chknum.Text = ""
            txtd_comment.Text = ""

        ElseIf sDep_With = "W" Then
            txtw_date.Enabled = bFlag
            txtw_Amount.Enabled = bFlag
            txtw_desc.Enabled = bFlag
            ddlw_cat.Enabled = bFlag
            txtw_chknum.Enabled = bFlag
            txtw_comment.Enabled = bFlag


            txtw_date.Text = Today
            txtw_Amount.Text = "0.00"
            txtw_desc.Text = ""
            ddlw_cat.SelectedValue = 0
            txtw_chknum.Text = ""
            txtw_comment.Text = ""

        ElseIf sDep_With = "T" Then
            txtt_date.Enabled = bFlag
            txtt_Amount.Enabled = bFlag
            txtt_desc.Enabled = bFlag
            ddlt_cat.Enabled = bFlag
            txtt_chknum.Enabled = bFlag
            txtt_comment.Enabled = bFlag

            ' Restores list-only combos after TSB_EDIT_Click switched them to Simple to show
            ' account names as free text.
            ddlt_From.DropDownStyle = ComboBoxStyle.DropDownList
            ddlt_To.DropDownStyle = ComboBoxStyle.DropDownList
            ' A new transfer always leaves from the selected account, so the source combo is fixed
            ' to it and disabled.
            ddlt_From.SelectedValue = sCUR_Acc_Number
            ddlt_From.Enabled = False
            ' Rebinds the target list so that it excludes the current account.
            Load_TransTo_Acc()
            ddlt_To.Enabled = bFlag

            txtt_date.Text = Today
            txtt_Amount.Text = "0.00"
            txtt_desc.Text = ""
            ddlt_cat.SelectedValue = 0
            txtt_chknum.Text = ""
            txtt_comment.Text = ""
        End If
        ' Save follows the last call. After the usual three calls with False, it ends up disabled.
        TSB_SAVE.Enabled = bFlag
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub TSB_SAVE_Click(sender As Object, e As System.EventArgs) Handles TSB_SAVE.Click
        ' The tab index chooses the kind of transaction: 0 is deposit, 1 is withdrawal and 2 is
        ' transfer. With sSAVE_MODE set to "", neither branch runs.
        If sSAVE_MODE.Equals("INSERT") Then
            Select Case Me.TAB_TRANS.SelectedIndex
                Case 0 'DEPOSIT
                    SAVE_TRANS("D")
                Case 1 'WITHDRAWL
                    SAVE_TRANS("W")
                Case 2 'TRANSFER
                    SAVE_TRANS("T")
            End Select
        ElseIf sSAVE_MODE.Equals("UPDATE") Then
            Select Case Me.TAB_TRANS.SelectedIndex
                Case 0 'DEPOSIT
                    UPDATE_TRANS("D")
                Case 1 'WITHDRAWL
                    UPDATE_TRANS("W")
                Case 2 'TRANSFER
                    UPDATE_TRANS("T")
            End Select
        End If
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub TAB_TRANS_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TAB_TRANS.SelectedIndexChanged
        ' Changing tabs clears and disables every group. This is why the toolbar handlers set
        ' SelectedIndex first and only then enable their group.
        EnableControls("D", False)
        EnableControls("W", False)
        EnableControls("T", False)
    End Sub


    '....................................................
    '....................................................
    '....................................................
    Private Sub TSB_DEPOSIT_Click(sender As Object, e As System.EventArgs) Handles TSB_DEPOSIT.Click
        ' Without an account there is nothing to post against, so the handler stops here.
        If LV_ACCOUNTS.Items.Count = 0 Then
            displayError("الرجاء اختيار حساب او اضافة حساب جديد", "")
            Exit Sub
        End If
        ' These toolbar buttons always start a new entry, even if an edit was in progress.
        sSAVE_MODE = "INSERT"
        Me.TAB_TRANS.SelectedIndex = 0
        EnableControls("D", True)
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub TSB_TRANSFER_Click(sender As Object, e As System.EventArgs) Handles TSB_TRANSFER.Click
        If LV_ACCOUNTS.Items.Count = 0 Then
            displayError("الرجاء اختيار حساب او اضافة حساب جديد", "")
            Exit Sub
        End If
        sSAVE_MODE = "INSERT"
        Me.TAB_TRANS.SelectedIndex = 2
        EnableControls("T", True)
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub TSB_WITHDRAWL_Click(sender As Object, e As System.EventArgs) Handles TSB_WITHDRAWL.Click
        If LV_ACCOUNTS.Items.Count = 0 Then
            displayError("الرجاء اختيار حساب او اضافة حساب جديد", "")
            Exit Sub
        End If
        sSAVE_MODE = "INSERT"
        Me.TAB_TRANS.SelectedIndex = 1
        EnableControls("W", True)
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub SAVE_TRANS(ByVal sTrans As String)

        ' Validate_Trans calls GET_VALUES, so the sTrans_ fields hold the current tab's values
        ' only after it returns True.
        If Validate_Trans(sTrans) = False Then
            Exit Sub
        End If


        Dim db As New db(curDB)
        Dim sSQL As String = ""
        Dim sSQL_To As String = ""
        Dim iTransfer_num As Integer

        ' A deposit or withdrawal is a single row with transfer status 'N' and transfer number 0.
        ' TRNS_EDIT_BY is always written as 1.
        If sTrans.Equals("D") Or sTrans.Equals("W") Then

            sSQL += " INSERT INTO T_TRANS ( TRNS_DT, TRNS_ACC_CD, TRNS_CAT_CD, TRNS_DESC, TRNS_AMOUNT, "
            sSQL += " TRNS_TYPE, TRNS_CHKNUM, TRNS_COMMENT, TRNS_TRANS_STATUS, TRNS_TRANS_NUM, "
            sSQL += " TRNS_EDIT_BY, TRNS_EDIT_DT ) VALUES ( "
            ' The date picker text is placed between # delimiters as an OLE DB date literal.
            sSQL += "#" & sTrans_date & "#, "
            sSQL += sCUR_Acc_Number & ", "
            sSQL += sTrans_catcd & ", "
            sSQL += "'" & sTrans_desc.Replace("'", "''") & "', "
            ' Thousands separators are stripped so the amount is a plain numeric literal;
            ' "1,250.00" becomes 1250.00.
            sSQL += sTrans_amount.Replace(",", "") & ", "
            sSQL += "'" & sTrans_type & "', "
            sSQL += "'" & sTrans_chknum.Replace("'", "''") & "', "
            sSQL += "'" & sTrans_comment.Replace("'", "''") & "', "
            sSQL += "'N', "
            sSQL += "0, "
            sSQL += "1, "
            sSQL += "#" & getGregDate(Today) & "# ) "

        ElseIf sTrans.Equals("T") Then

            ' Both rows of the transfer get this number, which is how later edits and deletes find
            ' the pair.
            iTransfer_num = getTransfer_Num()

            sSQL += " INSERT INTO T_TRANS ( TRNS_DT, TRNS_ACC_CD, TRNS_CAT_CD, TRNS_DESC, TRNS_AMOUNT, "
            sSQL += " TRNS_TYPE, TRNS_CHKNUM, TRNS_COMMENT, TRNS_TRANS_STATUS, TRNS_TRANS_NUM, "
            sSQL += " TRNS_EDIT_BY, TRNS_EDIT_DT ) VALUES ( "
            sSQL += "#" & sTrans_date & "#, "
            sSQL += sTransfer_From_Acc & ", "
            sSQL += sTrans_catcd & ", "
            sSQL += "'" & sTrans_desc.Replace("'", "''") & "', "
            sSQL += sTrans_amount.Replace(",", "") & ", "
            ' The source account's row is stored as a withdrawal, type '2'.
            sSQL += "'2', "
            sSQL += "'" & sTrans_chknum.Replace("'", "''") & "', "
            sSQL += "'" & sTrans_comment.Replace("'", "''") & "', "
            sSQL += "'Y', "
            sSQL += iTransfer_num & ", "
            sSQL += "1, "
            sSQL += "#" & getGregDate(Today) & "# ) "

            sSQL_To += " INSERT INTO T_TRANS ( TRNS_DT, TRNS_ACC_CD, TRNS_CAT_CD, TRNS_DESC, TRNS_AMOUNT, "
            sSQL_To += " TRNS_TYPE, TRNS_CHKNUM, TRNS_COMMENT, TRNS_TRANS_STATUS, TRNS_TRANS_NUM, "
            sSQL_To += " TRNS_EDIT_BY, TRNS_EDIT_DT ) VALUES ( "
            sSQL_To += "#" & sTrans_date & "#, "
            sSQL_To += sTransfer_To_Acc & ", "
            sSQL_To += sTrans_catcd & ", "
            sSQL_To += "'" & sTrans_desc.Replace("'", "''") & "', "
            sSQL_To += sTrans_amount.Replace(",", "") & ", "
            ' The target account's row is stored as a deposit, type '1', with the same amount,
            ' date and category.
            sSQL_To += "'1', "
            sSQL_To += "'" & sTrans_chknum.Replace("'", "''") & "', "
            sSQL_To += "'" & sTrans_comment.Replace("'", "''") & "', "
            sSQL_To += "'Y', "
            sSQL_To += iTransfer_num & ", "
            sSQL_To += "1, "
            sSQL_To += "#" & getGregDate(Today) & "# ) "


        End If
        Try
            ' The source row is written first. If it fails, nothing has been stored and the method
            ' returns.
            db.ExecuteStatement(sSQL)
            If db.getDBErrorStatus Then
                With db.getDBError
                    MessageBox.Show(.strError)
                End With
                MessageBox.Show(sSQL)
                Exit Sub
            End If
            If sTrans.Equals("T") Then
                db.ExecuteStatement(sSQL_To)
                If db.getDBErrorStatus Then
                    With db.getDBError
                        MessageBox.Show(.strError)
                    End With
                    MessageBox.Show(sSQL_To)
                    ' The withdrawal written above is taken back, so no half of the transfer stays.
                    Using cmd As New Data.OleDb.OleDbCommand(" DELETE FROM T_TRANS WHERE TRNS_TRANS_NUM = ?", New Data.OleDb.OleDbConnection(curDB))
                        cmd.Parameters.AddWithValue("?", iTransfer_num)
                        cmd.Connection.Open()
                        cmd.ExecuteNonQuery()
                        cmd.Connection.Close()
                    End Using
                    Exit Sub
                End If
            End If
            ' Refreshes accounts, balances and transactions. Load_Accounts keeps the same row
            ' position selected.
            Load_Data()
            ' Disables and clears every group once the save has succeeded.
            EnableControls("W", False)
            EnableControls("D", False)
            EnableControls("T", False)
        Catch ex As Exception
            show_error(ex, "")
        End Try


    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Sub UPDATE_TRANS(ByVal sTrans As String)
        ' Rewrites the selected transaction from the current tab. A deposit or withdrawal is
        ' matched by TRNS_SEQ in column 0, and a transfer is matched by its transfer number in
        ' column 13, so both rows of the pair get the same new values. The account and type
        ' columns are not touched, so an edit cannot move a row to another account.
        If Validate_Updated_Trans(sTrans) = False Then
            Exit Sub
        End If

        Dim db As New db(curDB)
        Dim sSQL As String = ""
        ' The selected transaction must still be the one that TSB_EDIT_Click loaded, because its
        ' key comes from this item.
        Dim lvi As ListViewItem = getSelectedItem(LV_TRANS)

        If sTrans.Equals("D") Or sTrans.Equals("W") Then

            Dim sTrans_num As String = lvi.Text

            sSQL += " UPDATE T_TRANS "
            sSQL += "    SET TRNS_DT      = #" & sTrans_date & "#, "
            sSQL += "        TRNS_AMOUNT  = " & sTrans_amount.Replace(",", "") & ", "
            sSQL += "        TRNS_DESC    = '" & sTrans_desc.Replace("'", "''") & "', "
            sSQL += "        TRNS_CAT_CD  = " & sTrans_catcd & ", "
            sSQL += "        TRNS_CHKNUM  = '" & sTrans_chknum.Replace("'", "''") & "', "
            sSQL += "        TRNS_COMMENT = '" & sTrans_comment.Replace("'", "''") & "' "
            sSQL += " WHERE TRNS_SEQ = " & sTrans_num

        ElseIf sTrans.Equals("T") Then

            Dim sTrans_Num As String = lvi.SubItems(13).Text

            sSQL += " UPDATE T_TRANS "
            sSQL += "    SET TRNS_DT      = #" & sTrans_date & "#, "
            sSQL += "        TRNS_AMOUNT  = " & sTrans_amount.Replace(",", "") & ", "
            sSQL += "        TRNS_DESC    = '" & sTrans_desc.Replace("'", "''") & "', "
            sSQL += "        TRNS_CAT_CD  = " & sTrans_catcd & ", "
            sSQL += "        TRNS_CHKNUM  = '" & sTrans_chknum.Replace("'", "''") & "', "
            sSQL += "        TRNS_COMMENT = '" & sTrans_comment.Replace("'", "''") & "' "
            sSQL += " WHERE TRNS_TRANS_NUM = " & sTrans_Num
        End If

        Try
            db.ExecuteStatement(sSQL)
            If db.getDBErrorStatus Then
                With db.getDBError
                    MessageBox.Show(.strError)
                End With
                MessageBox.Show(sSQL)
                Exit Sub
            End If
            Load_Data()
            ' Returns to insert mode only after the update succeeds. After a failure the form
            ' stays in update mode so the user can retry.
            sSAVE_MODE = "INSERT"
            EnableControls("W", False)
            EnableControls("D", False)
            EnableControls("T", False)
        Catch ex As Exception
            show_error(ex, "")
        End Try

    End Sub
    '....................................................
    '....................................................
    '....................................................
    Private Sub GET_VALUES(ByVal sTrans As String)

        ' Copies one tab's inputs into the shared sTrans_ fields. A transfer does not set
        ' sTrans_type, because SAVE_TRANS writes literal types for the two transfer rows.
        Select Case sTrans
            Case "D"
                sTransfer_Status = "N"
                sTrans_date = txtd_date.Text
                sTrans_amount = txtd_amount.Text
                sTrans_desc = txtd_desc.Text
                ' An empty category selection becomes 0, so the unquoted category value in the SQL
                ' is still a number.
                sTrans_catcd = IIf(String.IsNullOrEmpty(ddld_cat.SelectedValue), 0, ddld_cat.SelectedValue)
                sTrans_chknum = txtd_chknum.Text
                sTrans_comment = txtd_comment.Text
                sTrans_type = "1"
            Case "W"
                sTransfer_Status = "N"
                sTrans_date = txtw_date.Text
                sTrans_amount = txtw_Amount.Text
                sTrans_desc = txtw_desc.Text
                sTrans_catcd = IIf(String.IsNullOrEmpty(ddlw_cat.SelectedValue), 0, ddlw_cat.SelectedValue)
                sTrans_chknum = txtw_chknum.Text
                sTrans_comment = txtw_comment.Text
                sTrans_type = "2"
            Case "T"
                sTransfer_Status = "Y"
                sTransfer_From_Acc = ddlt_From.SelectedValue
                sTransfer_To_Acc = ddlt_To.SelectedValue
                sTrans_date = txtt_date.Text
                sTrans_amount = txtt_Amount.Text
                sTrans_desc = txtt_desc.Text
                sTrans_catcd = IIf(String.IsNullOrEmpty(ddlt_cat.SelectedValue), 0, ddlt_cat.SelectedValue)
                sTrans_chknum = txtt_chknum.Text
                sTrans_comment = txtt_comment.Text
        End Select
    End Sub

    '....................................................
    '....................................................
    '....................................................
    Private Function Validate_Trans(ByVal sTrans As String) As Boolean
        ' Checks in order: the amount must be numeric and non-zero; for a withdrawal or transfer
        ' it must not exceed dCUR_Acc_balance; and a transfer's source and target must differ. For
        ' example, with a balance of 500, a withdrawal of 600 is rejected and one of 500 passes.
        ' Each failure shows a message, focuses the relevant field and returns False.
        Dim bValidate As Boolean = False
        Dim sMessage As String = ""

        ' Reads the inputs before checking them, so the checks and the later SQL use the same
        ' values.
        GET_VALUES(sTrans)

        If Not IsNumeric(sTrans_amount) Then
            sMessage = "الرجاء أدخال رقم في خانة المبلغ"
            displayError(sMessage, "")
            If sTrans.Equals("D") Then
                txtd_amount.Focus()
            ElseIf sTrans.Equals("W") Then
                txtw_Amount.Focus()
            ElseIf sTrans.Equals("T") Then
                txtt_Amount.Focus()
            End If
            Return False
        ElseIf Convert.ToDecimal(sTrans_amount) = 0 Then
            sMessage = "الرجاء أدخال القيمه في خانة المبلغ"
            displayError(sMessage, "")
            If sTrans.Equals("D") Then
                txtd_amount.Focus()
            ElseIf sTrans.Equals("W") Then
                txtw_Amount.Focus()
            ElseIf sTrans.Equals("T") Then
                txtt_Amount.Focus()
            End If
            Return False
        End If


        If sTrans = "W" Or sTrans = "T" Then

            'check avaliable balance if amount is < avaliable balance
            If Convert.ToDecimal(sTrans_amount) > Convert.ToDecimal(dCUR_Acc_balance) Then
                sMessage = "مبلغ السحب أكبر من الرصيد المتوفر في الحساب  ... الرجاء ادخال مبلغ أقل من الرصيد ..."
                displayError(sMessage, "")
                If sTrans.Equals("D") Then
                    txtd_amount.Focus()
                ElseIf sTrans.Equals("W") Then
                    txtw_Amount.Focus()
                ElseIf sTrans.Equals("T") Then
                    txtt_Amount.Focus()
                End If
                Return False
            End If

            If sTrans = "T" Then
                ' Compares the INV_SEQ values bound to the two transfer combos.
                If ddlt_From.SelectedValue = ddlt_To.SelectedValue Then
                    sMessage = "لا يجوز تحويل مبلغ الى نفس رقم الحساب ..."
                    displayError(sMessage, "")
                    ddlt_To.Focus()
                    Return False
                End If
            End If

        End If

        Return True
    End Function

    '....................................................
    '....................................................
    '....................................................
    Private Function Validate_Updated_Trans(ByVal sTrans As String) As Boolean
        ' Validates an edit. A withdrawal or transfer is checked against the current balance with
        ' the original amount added back, because that amount is already included in the balance.
        ' For example, with a balance of 300, an original withdrawal of 100 and a new amount of
        ' 450, the result is 300 + 100 - 450 = -50 and the edit is rejected, while 400 gives 0 and
        ' passes. Deposits get only the numeric and non-zero checks.
        Dim bValidate As Boolean = False
        Dim sMessage As String = ""
        Dim updated_balance As Decimal
        Dim current_balance As Decimal
        Dim updated_charges As Decimal
        GET_VALUES(sTrans)

        If Not IsNumeric(sTrans_amount) Then
            sMessage = "الرجاء أدخال رقم في خانة المبلغ"
            displayError(sMessage, "")
            If sTrans.Equals("D") Then
                txtd_amount.Focus()
            ElseIf sTrans.Equals("W") Then
                txtw_Amount.Focus()
            ElseIf sTrans.Equals("T") Then
                txtt_Amount.Focus()
            End If
            Return False
        ElseIf Convert.ToDecimal(sTrans_amount) = 0 Then
            sMessage = "الرجاء أدخال القيمه في خانة المبلغ"
            displayError(sMessage, "")
            If sTrans.Equals("D") Then
                txtd_amount.Focus()
            ElseIf sTrans.Equals("W") Then
                txtw_Amount.Focus()
            ElseIf sTrans.Equals("T") Then
                txtt_Amount.Focus()
            End If
            Return False
        End If


        If sTrans = "T" Then
            ' ddlt_From.Tag holds the source account of the transfer being edited, and
            ' txtt_Amount.Tag holds its original amount, both set by TSB_EDIT_Click.
            current_balance = getCurrent_Balance(ddlt_From.Tag)

            updated_charges = current_balance + Convert.ToDecimal(txtt_Amount.Tag) - Convert.ToDecimal(sTrans_amount)

            If updated_charges < 0 Then
                sMessage = "مبلغ السحب أكبر من الرصيد المتوفر في الحساب  ... الرجاء ادخال مبلغ أقل من الرصيد ..."
                displayError(sMessage, "")

                Return False
            End If

        ElseIf sTrans_type.Equals("2") Then

            ' GET_VALUES sets type "2" for the withdrawal tab. txtw_Amount.Tag holds the original
            ' withdrawal amount without commas.
            current_balance = getCurrent_Balance(sCUR_Acc_Number)
            updated_charges = current_balance + Convert.ToDecimal(txtw_Amount.Tag) - Convert.ToDecimal(sTrans_amount)

            If updated_charges < 0 Then
                sMessage = "مبلغ السحب أكبر من الرصيد المتوفر في الحساب  ... الرجاء ادخال مبلغ أقل من الرصيد ..."
                displayError(sMessage, "")

                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Opens the add-account dialog modally, then reloads so that any new account appears.
    ''' </summary>
    Private Sub TSB_ACCOUNTS_Click(sender As Object, e As System.EventArgs) Handles TSB_ACCOUNTS.Click
        Dim Acc_Add As New frmACC_ADD
        Acc_Add.ShowDialog(Me.Parent)
        Load_Data()
    End Sub

    ''' <summary>
    ''' Binds every active account as "bank - type" text with INV_SEQ as the value, so that
    ''' Click_Accounts and EnableControls can select the current account by its key.
    ''' </summary>
    Private Sub Load_TransFrom_Acc()
        Dim db As New db(curDB)
        Dim dt As Data.DataTable = Nothing
        Dim dt_r As Data.DataTable = Nothing
        Dim sSql As String = ""
        Dim scurAcc As String = ""

        If LV_ACCOUNTS.Items.Count = 0 Then
            Exit Sub
        End If

        sSql = " SELECT INV_SEQ, BNK_NAME +' - '+ ACCTYPE_DESC AS BANK_NAME FROM Q_BALANCE WHERE INV_STATUS = '1' "

        Try
            dt = db.FillDataset(sSql, "").Tables(0)
            If db.getDBErrorStatus Then
                With db.getDBError
                    MessageBox.Show(.strError)
                End With
                Exit Sub
            End If
            ddlt_From.DataSource = dt
            ddlt_From.DisplayMember = "BANK_NAME"
            ddlt_From.ValueMember = "INV_SEQ"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Binds the same active accounts minus the current one. sCUR_Acc_Number is concatenated into
    ''' the query, so it must be set first; Load_Data and EnableControls("T") both call this after
    ''' it is set.
    ''' </summary>
    Private Sub Load_TransTo_Acc()
        Dim db As New db(curDB)
        Dim dt As Data.DataTable = Nothing
        Dim dt_r As Data.DataTable = Nothing
        Dim sSql As String = ""
        If LV_ACCOUNTS.Items.Count = 0 Then
            Exit Sub
        End If

        sSql += " SELECT INV_SEQ, BNK_NAME +' - '+ ACCTYPE_DESC AS BANK_NAME FROM Q_BALANCE WHERE INV_STATUS = '1' "
        sSql += " AND INV_SEQ <> " & sCUR_Acc_Number

        Try
            dt_r = db.FillDataset(sSql, "").Tables(0)
            If db.getDBErrorStatus Then
                With db.getDBError
                    MessageBox.Show(.strError)
                End With
                Exit Sub
            End If
            ddlt_To.DataSource = dt_r
            ddlt_To.DisplayMember = "BANK_NAME"
            ddlt_To.ValueMember = "INV_SEQ"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected transaction into its tab for editing. It refuses the synthetic opening
    ''' row (key -1) and any row whose source table is not "TRANS". It then sets update mode and
    ''' fills the deposit, withdrawal or transfer inputs from the hidden columns.
    ''' </summary>
    Private Sub TSB_EDIT_Click(sender As Object, e As System.EventArgs) Handles TSB_EDIT.Click
        Dim lvi As ListViewItem = getSelectedItem(LV_TRANS)

        ' Clears the transfer Tags so that stale values from an earlier edit are not reused.
        ddlt_From.Tag = ""
        ddlt_To.Tag = ""

        If Not lvi Is Nothing Then
            Dim sError As String = ""
            Dim amount As Decimal = 0.0D
            Dim balance As Decimal = Convert.ToDecimal(lvi.SubItems(4).Text)
            Dim trans_id As Integer = Convert.ToInt32(lvi.Text)
            Dim trans_type As String = lvi.SubItems(10).Text
            Dim trans_table As String = lvi.SubItems(11).Text
            Dim trans_transfer As String = lvi.SubItems(12).Text
            Dim trans_transfer_num As Integer = Convert.ToInt32(lvi.SubItems(13).Text)

            If trans_id = -1 Then
                sError = "غير ممكن تعديل معاملة فتح الحساب"
                displayError(sError, "")
                Exit Sub
            End If

            If trans_table <> "TRANS" Then
                sError = "غير ممكن تعديل عمليات شراء أو بيع الأسهم"
                displayError(sError, "")
                Exit Sub
            End If

            ' Set before the tab is switched, so that TSB_SAVE_Click sends the next Save to
            ' UPDATE_TRANS.
            sSAVE_MODE = "UPDATE"

            If trans_transfer.Equals("N") Then
                If trans_type.Equals("1") Then
                    Me.TAB_TRANS.SelectedIndex = 0
                    ' EnableControls resets the fields, so it is called first and the row values
                    ' are filled in after it.
                    EnableControls("D", True)

                    ' Parses with the same "yyyy/dd/MM" pattern Load_transactions uses to format
                    ' column 1, so both must change together.
                    txtd_date.Value = Date.ParseExact(lvi.SubItems(1).Text, "yyyy/dd/MM", Nothing)
                    txtd_amount.Text = lvi.SubItems(4).Text
                    txtd_desc.Text = lvi.SubItems(2).Text
                    ddld_cat.SelectedValue = lvi.SubItems(14).Text
                    txtd_chknum.Text = lvi.SubItems(8).Text
                    txtd_comment.Text = lvi.SubItems(9).Text
                ElseIf trans_type.Equals("2") Then
                    Me.TAB_TRANS.SelectedIndex = 1
                    EnableControls("W", True)

                    txtw_Amount.Tag = ""
                    ' The original amount without commas is kept for Validate_Updated_Trans to add
                    ' back.
                    txtw_Amount.Tag = lvi.SubItems(5).Text.Replace(",", "")
                    txtw_date.Value = Date.ParseExact(lvi.SubItems(1).Text, "yyyy/dd/MM", Nothing)
                    txtw_Amount.Text = lvi.SubItems(5).Text
                    txtw_desc.Text = lvi.SubItems(2).Text
                    ddlw_cat.SelectedValue = lvi.SubItems(14).Text
                    txtw_chknum.Text = lvi.SubItems(8).Text
                    txtw_comment.Text = lvi.SubItems(9).Text

                End If
            ElseIf trans_transfer.Equals("Y") Then

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Transfer
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Me.TAB_TRANS.SelectedIndex = 2
                EnableControls("T", True)
                Dim tr_from As Integer = 0
                Dim tr_to As Integer = 0
                Dim tr_amount As String = ""

                ' Looks up both accounts of the transfer by its shared number, whichever side the
                ' selected row belongs to.
                tr_from = getTransfer_Acc(trans_transfer_num, "FROM")
                tr_to = getTransfer_Acc(trans_transfer_num, "TO")
                ' A target-side row (type "1") keeps its amount in the deposit column, and a
                ' source-side row keeps it in the withdrawal column. Both rows hold the same
                ' amount.
                tr_amount = IIf(trans_type.Equals("1"), lvi.SubItems(4).Text, lvi.SubItems(5).Text)

                ddlt_From.Tag = tr_from
                ddlt_To.Tag = tr_to
                txtt_Amount.Tag = tr_amount.Replace(",", "")

                ' Simple style allows Text to show the account names directly, because the To list
                ' excludes the current account and may not contain the needed entry.
                ' EnableControls switches the style back to DropDownList.
                ddlt_From.DropDownStyle = ComboBoxStyle.Simple
                ddlt_To.DropDownStyle = ComboBoxStyle.Simple

                ddlt_From.Text = getAccount_Name(tr_from)
                ddlt_To.Text = getAccount_Name(tr_to)


                ' An edit keeps the transfer's accounts, because UPDATE_TRANS never changes
                ' TRNS_ACC_CD.
                ddlt_From.Enabled = False
                ddlt_To.Enabled = False
                txtt_date.Value = Date.ParseExact(lvi.SubItems(1).Text, "yyyy/dd/MM", Nothing)
                txtt_Amount.Text = tr_amount
                txtt_desc.Text = lvi.SubItems(2).Text
                ddlt_cat.SelectedValue = lvi.SubItems(14).Text
                txtt_chknum.Text = lvi.SubItems(8).Text
                txtt_comment.Text = lvi.SubItems(9).Text

            End If
        Else
            Dim sMessage As String = "الرجاء أختيار معامله للتعديل"
            displayError(sMessage, "")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected transaction after the same opening-row and source-table checks as edit.
    ''' Removing a deposit that would drop the balance below zero asks for confirmation, with No as
    ''' the default. For example, with a balance of 100, deleting a deposit of 150 would leave -50,
    ''' so the user is asked. A transfer is deleted as a pair by its transfer number.
    ''' </summary>
    Private Sub TSB_DELETE_Click(sender As Object, e As System.EventArgs) Handles TSB_DELETE.Click
        Dim lvi As ListViewItem = getSelectedItem(LV_TRANS)

        If Not lvi Is Nothing Then
            Dim sError As String = ""
            Dim balance As Decimal = 0.0D
            ' Column 4 is the deposit amount; on withdrawal rows it holds 0, so only deposits
            ' affect the balance check below.
            Dim amount As Decimal = Convert.ToDecimal(lvi.SubItems(4).Text)
            Dim trans_id As Integer = Convert.ToInt32(lvi.Text)
            Dim trans_type As String = lvi.SubItems(10).Text
            Dim trans_table As String = lvi.SubItems(11).Text
            Dim trans_transfer As String = lvi.SubItems(12).Text
            Dim trans_transfer_num As Integer = Convert.ToInt32(lvi.SubItems(13).Text)

            If trans_id = -1 Then
                sError = "غير ممكن حذف معاملة فتح الحساب"
                displayError(sError, "")
                Exit Sub
            End If

            If trans_table <> "TRANS" Then
                sError = "غير ممكن حذف عمليات شراء أو بيع الأسهم"
                displayError(sError, "")
                Exit Sub
            End If

            If trans_type = "1" Then
                balance = dCUR_Acc_balance - amount
                If balance < 0 Then
                    Dim r As DialogResult = DialogResult.No
                    sError = "حذف المعامله سوف يجعل الرصيد مكشوف، هل تريد الأستمرار؟"
                    r = MessageBox.Show(sError, "حذف المعامله", _
                                        MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Question, _
                                        MessageBoxDefaultButton.Button2, _
                                        MessageBoxOptions.RtlReading)
                    If r = DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End If


            Dim db As New db(curDB)
            Dim sStatement As String = ""

            If trans_transfer.Equals("N") Then
                sStatement = " DELETE FROM T_TRANS WHERE TRNS_SEQ = " & trans_id
            Else
                ' Removes both rows of the transfer that share this number.
                sStatement = " DELETE FROM T_TRANS WHERE TRNS_TRANS_NUM = " & trans_transfer_num
            End If

            db.ExecuteStatement(sStatement)
            If db.getDBErrorStatus Then
                With db.getDBError
                    MessageBox.Show(.strError)
                End With
                Exit Sub
            End If

            sError = "لقد تم حذف المعامله بنجاح"
            displayError(sError, "")
            ' Reloads so that the balances and running totals reflect the deletion.
            Load_Data()
        Else
            Dim sMessage As String = "الرجاء أختيار معامله للحذف"
            displayError(sMessage, "")
        End If
    End Sub

    ''' <summary>
    ''' Clicking a transaction cancels any entry in progress. It clears and disables every group and
    ''' empties sSAVE_MODE, so Save does nothing until Edit or a new-transaction button is pressed.
    ''' </summary>
    Private Sub LV_TRANS_Click(sender As Object, e As System.EventArgs) Handles LV_TRANS.Click
        If sSAVE_MODE.Equals("UPDATE") Or sSAVE_MODE.Equals("INSERT") Then

            EnableControls("D", False)
            EnableControls("W", False)
            EnableControls("T", False)
            sSAVE_MODE = ""

        End If
    End Sub
End Class
