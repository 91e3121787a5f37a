''' <summary>
''' Windows form that lists active accounts and lets the user add one or edit the selected one,
''' using database tables reached through the db helper. On load it builds the list columns and
''' fills the list from Q_BALANCE. It then binds the bank and account-type combo boxes and shows the
''' selected account's details. Selecting a row stores its INV_SEQ in sCUR_Acc_Number and reloads
''' the detail controls. The s_action field decides what Save runs: EnableControls sets it to "NEW"
''' for an INSERT, and LOAD_ACCDETAIL resets it to "UPDATE". Before either statement, validate_data
''' copies the controls into the member string fields that the SQL text is built from, and
''' afterwards LOAD_DATA refreshes everything.
''' </summary>
Public Class frmACC_ADD
    ' Member Variables
    Dim s_action As String = "UPDATE"
    ''' <summary>
    ''' Working copies of the detail fields. validate_data refreshes them from the controls, and
    ''' SAVE_RECORD and UPDATE_RECORD read them to build their SQL text. sStatus and sAcc_Type start
    ''' at "1", but every validation overwrites them.
    ''' </summary>
    Dim sAcc_Num As String = ""
    Dim sBnk_seq As String = ""
    Dim sBalance As String = ""
    Dim sBnk_Rate As String = ""
    Dim sBnk_OnLine_Rate As String = ""
    Dim sComment As String = ""
    Dim sStatus As String = "1"
    Dim sAcc_Type As String = "1"
    Dim sAcc_Date As String = ""
    Dim sTXT_INV_MINCOM_AMT As String = ""
    ''' <summary>
    ''' INV_SEQ of the account whose details are shown. Click_Accounts sets it from the hidden first
    ''' list column, and LOAD_ACCDETAIL splices it into its WHERE clause, so it must be filled
    ''' before that query runs.
    ''' </summary>
    Dim sCUR_Acc_Number As String = ""

    ''' <summary>
    ''' Order matters here: the columns must exist before LOAD_DATA adds rows, and when no active
    ''' account comes back the form opens straight in new-record mode.
    ''' </summary>
    Private Sub frmACC_ADD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_date.Value = Now.Date
        LV_ACCS_HEADER()
        LOAD_DATA()
        If LV_ACCS.Items.Count = 0 Then
            ADD_RECORD()
        End If
    End Sub
    Private Sub LV_ACCS_HEADER()
        Dim col As ColumnHeader = Nothing
        ' Clear removes columns as well as items, so calling this again rebuilds the header
        ' instead of appending to it. Column order must match the parts array in LOAD_LV_ACCS.
        ' Index 0 holds INV_SEQ and is hidden with width 0, so Click_Accounts can still read it
        ' from Item.Text.
        LV_ACCS.Clear()
        col = New ColumnHeader
        With col
            .Text = "رقم"
            .Width = 0
        End With
        LV_ACCS.Columns.Add(col)
        col = New ColumnHeader
        With col
            .Text = "رقم الحساب"
        End With
        LV_ACCS.Columns.Add(col)
        col = New ColumnHeader
        With col
            .Text = "نوع الحساب"
        End With
        LV_ACCS.Columns.Add(col)
        col = New ColumnHeader
        With col
            .Text = "أسم البنك"
        End With
        LV_ACCS.Columns.Add(col)
        col = New ColumnHeader
        With col
            .Text = "الرصيد"
        End With
        LV_ACCS.Columns.Add(col)

        ' Columns 5 to 7 carry the raw balance, the type code and the start date at zero width, so
        ' they travel with each row without being shown.
        col = New ColumnHeader
        With col
            .Text = "الرصيد الأصلي"
            .Width = 0
        End With
        LV_ACCS.Columns.Add(col)

        col = New ColumnHeader
        With col
            .Text = "نوع الحساب"
            .Width = 0
        End With
        LV_ACCS.Columns.Add(col)
        col = New ColumnHeader
        With col
            .Text = "تاريخ فتح الحساب"
            .Width = 0
        End With
        LV_ACCS.Columns.Add(col)
        col = New ColumnHeader
        With col
            .Text = ""
            ' A width of -2 is the ListView setting that sizes a column to its header; on the last
            ' column it fills the remaining width.
            .Width = -2
        End With
        LV_ACCS.Columns.Add(col)
    End Sub

    ''' <summary>
    ''' Rebuilds the account list from Q_BALANCE rows with INV_STATUS '1' and selects the same row
    ''' position again after the reload.
    ''' </summary>
    Private Sub LOAD_LV_ACCS()
        Dim objSBDB As New db(curDB)
        Dim dt As DataTable = Nothing
        Dim sSqlCommand As String = ""
        Dim liCol As System.Windows.Forms.ListViewItem
        Dim dr As DataRow
        Dim iRowNum As Integer = 0
        Dim dCurBalance As Double = 0.0
        Dim parts(9) As String
        Dim j As Integer = 0
        Dim new_call As String

        sSqlCommand = " SELECT * FROM Q_BALANCE WHERE INV_STATUS = '1'"
        LV_ACCS.BeginUpdate()
        ' Remember the selected row's index before clearing. j stays 0 when nothing is selected,
        ' so the first row gets picked.
        If LV_ACCS.Items.Count > 0 Then
            For Each c As ListViewItem In LV_ACCS.Items
                If c.Selected Then
                    j = c.Index
                    Exit For
                End If
            Next
        End If

        LV_ACCS.Items.Clear()

        Try
            dt = objSBDB.FillDataset(sSqlCommand, "").Tables(0)
            ' On a database error the list is left empty and EndUpdate is called here, because
            ' this exit skips the one at the end.
            If Not String.IsNullOrEmpty(objSBDB.errorMsg) Then
                displayDBError(objSBDB.errorMsg, "")
                LV_ACCS.EndUpdate()
                Exit Sub
            End If

            If Not dt Is Nothing Then
                For Each dr In dt.Rows
                    ' Each row becomes nine sub-items in column order. DBNull text turns into an
                    ' empty string, and money and dates go through the shared formatters.
                    parts(0) = db.FixDBNull(dr.Item("INV_SEQ"), "")

                    parts(1) = db.FixDBNull(dr.Item("INV_ACC_NUM"), "")
                    parts(2) = db.FixDBNull(dr.Item("ACCTYPE_DESC"), "")
                    parts(3) = db.FixDBNull(dr.Item("BNK_NAME"), "")
                    parts(4) = FormatMoney(dr.Item("ACC_BALANCE"))

                    parts(5) = FormatMoney(dr.Item("INV_BALANCE"))

                    parts(6) = db.FixDBNull(dr.Item("INV_TYPE"), "")

                    parts(7) = displayDate(dr.Item("INV_START_DATE"))

                    parts(8) = ""

                    liCol = New ListViewItem(parts)
                    LV_ACCS.Items.Add(liCol)
                    iRowNum += 1
                Next

                If LV_ACCS.Items.Count > 0 Then
                    ' Columns 0 and 6 are not resized and keep their zero width.
                    LV_ACCS.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_ACCS.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_ACCS.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_ACCS.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_ACCS.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_ACCS.AutoResizeColumn(7, ColumnHeaderAutoResizeStyle.HeaderSize)
                    LV_ACCS.AutoResizeColumn(8, ColumnHeaderAutoResizeStyle.HeaderSize)
                    If j < 0 Then
                        j = 0
                    End If
                    new_call = LV_ACCS.Items.Item(j).Text
                    LV_ACCS.Focus()
                    ' Setting Selected raises SelectedIndexChanged, which runs Click_Accounts and
                    ' so loads this row into the detail controls.
                    LV_ACCS.Items.Item(j).Selected = True
                End If

            Else
                MessageBox.Show("dr is nothing")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try
        LV_ACCS.EndUpdate()
    End Sub

    ''' <summary>
    ''' The combo boxes are bound before LOAD_ACCDETAIL so that its SelectedValue assignments can
    ''' find matching bank and type rows. With an empty list there is no account to query, so the
    ''' detail load is skipped.
    ''' </summary>
    Private Sub LOAD_DATA()

        '' load the grid
        LOAD_LV_ACCS()
        '' load banks
        LOAD_BANKS()
        '' load acc type
        LOAD_ACCTYPE()
        If LV_ACCS.Items.Count = 0 Then
            Exit Sub
        End If
        LOAD_ACCDETAIL()
    End Sub
    Private Sub LOAD_BANKS()
        Dim sSqlCommand As String = ""
        Dim objDB As New db(curDB)
        Dim ds As DataSet = Nothing
        sSqlCommand += " SELECT * FROM T_BANKS "
        DDL_BANK_NAME.BeginUpdate()
        Try
            ds = objDB.FillDataset(sSqlCommand, "")
            If objDB.getDBErrorStatus Then
                MessageBox.Show(objDB.getDBError.strError)
                DDL_BANK_NAME.EndUpdate()
                Exit Sub
            End If
            ' The combo shows BNK_NAME and reports BNK_SEQ as SelectedValue, which validate_data
            ' copies into sBnk_seq for INV_BNK_SEQ.
            DDL_BANK_NAME.DataSource = ds.Tables(0).DefaultView
            DDL_BANK_NAME.DisplayMember = "BNK_NAME"
            DDL_BANK_NAME.ValueMember = "BNK_SEQ"
            ' If T_BANKS returns no rows this assignment throws, and the catch shows the message.
            DDL_BANK_NAME.SelectedIndex = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ds = Nothing
        DDL_BANK_NAME.EndUpdate()
    End Sub
    ''' <summary>
    ''' Account types are held in memory rather than read from the database. Their codes are the
    ''' strings "1", "2" and "4", and LOAD_ACCDETAIL selects among them by SelectedValue.
    ''' </summary>
    Private Sub LOAD_ACCTYPE()
        Dim tblType As New DataTable
        tblType.Columns.Add(New DataColumn("TYPE_SEQ", GetType(String)))
        tblType.Columns.Add(New DataColumn("TYPE_NAME", GetType(String)))

        tblType.Rows.Add(New Object() {"1", "حساب بنكي"})
        tblType.Rows.Add(New Object() {"2", "حساب نقدي - جيب"})
        tblType.Rows.Add(New Object() {"4", "حساب أستثماري - محفظه"})

        DDL_ACC_TYPE.DataSource = tblType
        DDL_ACC_TYPE.DisplayMember = "TYPE_NAME"
        DDL_ACC_TYPE.ValueMember = "TYPE_SEQ"
        DDL_ACC_TYPE.SelectedIndex = 0
    End Sub
    Private Sub TS_ADDRECORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_ADDRECORD.Click
        ADD_RECORD()
    End Sub

    Private Sub TS_SAVERECORD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_SAVERECORD.Click
        ' s_action picks the statement: "NEW" after ADD_RECORD, or "UPDATE" as set by
        ' LOAD_ACCDETAIL. Any other value does nothing.
        If s_action = "NEW" Then
            SAVE_RECORD()
        ElseIf s_action = "UPDATE" Then
            UPDATE_RECORD()
        End If
    End Sub
    Private Sub TS_EXITWIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_EXITWIN.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the detail controls to their defaults and marks the form for an INSERT on the next
    ''' save.
    ''' </summary>
    Private Sub ADD_RECORD()
        Me.EnableControls(True, "NEW")
    End Sub


    Private Sub SAVE_RECORD()
        Dim objDB As New db(curDB)
        Dim sSqlCommand As String = ""
        If Not validate_data() Then
            Exit Sub
        End If

        sSqlCommand += " INSERT INTO T_INV_ACCOUNT ( "
        sSqlCommand += " INV_ACC_NUM,  "
        sSqlCommand += " INV_BALANCE,  "
        sSqlCommand += " INV_BANK_RATE,  "
        sSqlCommand += " INV_ONLINE_RATE,  "
        sSqlCommand += " INV_COMMENT,  "
        sSqlCommand += " INV_STATUS,  "
        sSqlCommand += " INV_BNK_SEQ,  "
        sSqlCommand += " INV_TYPE, "
        sSqlCommand += " INV_START_DATE, "
        sSqlCommand += " INV_MINCOM_AMT "
        sSqlCommand += " ) VALUES (  "
        ' Text values are single-quoted with apostrophes doubled. Balance and both rates are
        ' spliced in bare and rely on validate_data's IsNumeric checks. The bank key comes from
        ' BNK_SEQ, and the date is wrapped in # as a date literal.
        sSqlCommand += "'" & sAcc_Num.Replace("'", "''") & "', "
        sSqlCommand += sBalance & ", "
        sSqlCommand += sBnk_Rate & ", "
        sSqlCommand += sBnk_OnLine_Rate & ", "
        sSqlCommand += "'" & sComment.Replace("'", "''") & "', "
        sSqlCommand += "'" & sStatus & "', "
        sSqlCommand += sBnk_seq & ", "
        sSqlCommand += "'" & sAcc_Type & "', "
        sSqlCommand += "#" & sAcc_Date & "#,  "
        sSqlCommand += "'" & sTXT_INV_MINCOM_AMT & "' ) "

        Try
            objDB.ExecuteStatement(sSqlCommand)
            If Not String.IsNullOrEmpty(objDB.errorMsg) Then
                displayDBError(objDB.errorMsg, "")
            End If

            ' The reload runs even when errorMsg was set. When the list is not empty, the old row
            ' position is selected again and LOAD_ACCDETAIL sets s_action back to "UPDATE", so the
            ' form leaves new-record mode.
            Me.LOAD_DATA()
        Catch ex As Exception
            displayDBError(ex.Message, "")
        End Try

    End Sub
    ''' <summary>
    ''' Writes the edited fields back to the row whose key LOAD_ACCDETAIL put in txt_INV_SEQ.
    ''' INV_BALANCE and INV_TYPE are not written, which matches EnableControls disabling those two
    ''' inputs in read mode.
    ''' </summary>
    Private Sub UPDATE_RECORD()
        Dim objDB As New db(curDB)
        Dim sSqlCommand As String = ""
        If Not validate_data() Then
            Exit Sub
        End If
        sSqlCommand += " UPDATE T_INV_ACCOUNT "
        sSqlCommand += "    SET INV_ACC_NUM = '" & sAcc_Num.Replace("'", "''") & "', "
        sSqlCommand += "        INV_BANK_RATE = '" & sBnk_Rate & "', "
        sSqlCommand += "        INV_ONLINE_RATE = '" & sBnk_OnLine_Rate & "', "
        sSqlCommand += "        INV_COMMENT = '" & sComment.Replace("'", "''") & "', "
        sSqlCommand += "        INV_STATUS = '" & sStatus & "', "
        sSqlCommand += "        INV_BNK_SEQ = " & sBnk_seq & ","
        sSqlCommand += "        INV_START_DATE = #" & sAcc_Date & "#,"
        sSqlCommand += "        INV_MINCOM_AMT = " & sTXT_INV_MINCOM_AMT

        sSqlCommand += " WHERE INV_SEQ = " & txt_INV_SEQ.Text

        Try
            objDB.ExecuteStatement(sSqlCommand)
            If Not String.IsNullOrEmpty(objDB.errorMsg) Then
                displayDBError(objDB.errorMsg, "")
            End If

            Me.LOAD_DATA()
        Catch ex As Exception
            displayDBError(ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the first row returned for sCUR_Acc_Number into the detail controls. It then disables
    ''' the balance, bank and type inputs through EnableControls(False, "READ").
    ''' </summary>
    Private Sub LOAD_ACCDETAIL()
        Dim objDB As New db(curDB)
        Dim oRs As Data.OleDb.OleDbDataReader = Nothing
        Dim sSqlCommand As String = ""
        sSqlCommand += " SELECT * FROM T_INV_ACCOUNT, T_BANKS "
        sSqlCommand += "  WHERE INV_SEQ = " & sCUR_Acc_Number
        Try
            oRs = objDB.ExecuteDataReader(sSqlCommand)
            If Not oRs Is Nothing Then
                If oRs.HasRows Then
                    oRs.Read()
                    ' Defaults are set first and then overwritten from the row. If a later
                    ' conversion throws, whatever was already written stays on screen.
                    txt_INV_SEQ.Text = ""
                    txt_ACC_NUM.Text = ""
                    TXT_BALANCE.Text = ""
                    TXT_BANK_RATE.Text = "0.0015"
                    TXT_ONLINE_RATE.Text = "0.0012"
                    TXT_INV_MINCOM_AMT.Text = "12"
                    TXT_COMMENT.Text = ""
                    txt_INV_SEQ.Text = oRs("INV_SEQ")
                    txt_ACC_NUM.Text = db.FixDBNull(oRs("INV_ACC_NUM"), "")
                    ' SelectedValue only takes effect when the bound list already contains the
                    ' value, which is why LOAD_DATA binds the combos first.
                    DDL_BANK_NAME.SelectedValue = db.FixDBNull(oRs("INV_BNK_SEQ"), "")
                    DDL_ACC_TYPE.SelectedValue = db.FixDBNull(oRs("INV_TYPE"), "")
                    TXT_BALANCE.Text = FormatMoney(db.FixDBNull(oRs("INV_BALANCE"), ""))
                    TXT_BANK_RATE.Text = db.FixDBNull(oRs("INV_BANK_RATE"), "")
                    TXT_ONLINE_RATE.Text = db.FixDBNull(oRs("INV_ONLINE_RATE"), "")
                    TXT_INV_MINCOM_AMT.Text = FormatMoney(oRs("INV_MINCOM_AMT"))

                    txt_date.Value = oRs("INV_START_DATE")

                    TXT_COMMENT.Text = db.FixDBNull(oRs("INV_COMMENT"), "")
                    ' Any status other than "1" shows as inactive.
                    If oRs("INV_STATUS") = "1" Then
                        RB_ACTIVE.Checked = True
                    Else
                        RB_INACTIVE.Checked = True
                    End If
                    oRs.Close()
                    oRs = Nothing
                    EnableControls(False, "READ")
                End If
            End If
        Catch ex As Exception
            oRs.Close()
            oRs = Nothing
        End Try
        If oRs IsNot Nothing Then oRs.Close()
        ' This line is reached on every path. So after any detail load, even one that found no
        ' row, Save updates rather than inserts.
        s_action = "UPDATE"
    End Sub

    ''' <summary>
    ''' Copies every control into the member fields before any check, so those fields change even
    ''' when validation fails. Checks run in order: balance, TXT_INV_MINCOM_AMT, account number,
    ''' bank rate, online rate. The first failure shows a message, focuses that control and returns
    ''' False.
    ''' </summary>
    Private Function validate_data() As Boolean
        Dim b_error As Boolean = False
        Dim sCulture As String
        sCulture = System.Threading.Thread.CurrentThread.CurrentCulture.ToString()

        sAcc_Num = txt_ACC_NUM.Text.Trim
        sBnk_seq = DDL_BANK_NAME.SelectedValue
        sBalance = TXT_BALANCE.Text.Trim
        sBnk_Rate = TXT_BANK_RATE.Text.Trim
        sBnk_OnLine_Rate = TXT_ONLINE_RATE.Text.Trim
        sComment = TXT_COMMENT.Text.Trim
        sAcc_Type = DDL_ACC_TYPE.SelectedValue
        sAcc_Date = getGregDate(txt_date.Value, "")
        sTXT_INV_MINCOM_AMT = TXT_INV_MINCOM_AMT.Text.Trim
        If RB_ACTIVE.Checked Then
            sStatus = "1"
        Else
            sStatus = "0"
        End If
        ' IsNumeric is applied to the balance in both modes, even though UPDATE_RECORD does not
        ' write it.
        If Not IsNumeric(sBalance) Then
            MessageBox.Show("يجب أدخال رقم في خانة الرصيد")
            TXT_BALANCE.Focus()
            Return False
        End If

        ' An empty amount becomes "0" both in the field and on screen, so it then passes the
        ' numeric test. For example, "" becomes "0" and passes, while "12a" fails.
        If String.IsNullOrEmpty(sTXT_INV_MINCOM_AMT) Then
            TXT_INV_MINCOM_AMT.Text = "0"
            sTXT_INV_MINCOM_AMT = "0"
        End If

        If Not IsNumeric(sTXT_INV_MINCOM_AMT) Then
            MessageBox.Show("يجب أدخال رقم في خانة أقل مبلغ للعموله")
            TXT_INV_MINCOM_AMT.Focus()
            Return False
        End If


        If sAcc_Num = String.Empty Then
            MessageBox.Show("يجب أدخال رقم المحفظه...")
            txt_ACC_NUM.Focus()
            Return False
        End If

        If Not IsNumeric(sBnk_Rate) Then
            MessageBox.Show("يجب أدخال رقم في خانة النسبه")
            ' On a non-numeric rate the box is reset to 0.0012 before focusing, so saving again
            ' goes through with that value.
            TXT_BANK_RATE.Text = "0.0012"
            TXT_BANK_RATE.Focus()
            Return False

        End If

        If Not IsNumeric(sBnk_OnLine_Rate) Then
            MessageBox.Show("يجب أدخال رقم في خانة النسبه")
            TXT_ONLINE_RATE.Text = "0.0012"
            TXT_ONLINE_RATE.Focus()
            Return False

        End If
        Return True
    End Function

    Private Sub DDL_ACC_TYPE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DDL_ACC_TYPE.SelectedIndexChanged

    End Sub

    Private Sub InvestControls(ByVal bFlag As Boolean)

    End Sub
    ''' <summary>
    ''' bFlag controls only the type, bank and balance inputs; account number, comment, date and
    ''' status stay enabled in every mode. "NEW" resets the fields to their defaults (rates 0.0015
    ''' and 0.0012, amount 12, active) and sets s_action. "READ" only makes the balance read-only.
    ''' </summary>
    Private Sub EnableControls(ByVal bFlag As Boolean, Optional ByVal sAction As String = "READ")
        Dim sAccType As String = DDL_ACC_TYPE.SelectedValue
        Dim accType As Short = 0
        If IsNumeric(sAccType) Then
            accType = Convert.ToInt16(sAccType)
        End If
        DDL_ACC_TYPE.Enabled = bFlag
        DDL_BANK_NAME.Enabled = bFlag
        txt_ACC_NUM.Enabled = True
        TXT_BALANCE.Enabled = bFlag
        TXT_COMMENT.Enabled = True
        txt_date.Enabled = True
        RB_ACTIVE.Enabled = True
        RB_INACTIVE.Enabled = True
        ' The bank and type combos go back to their first entries, so a new record starts as
        ' account type "1" with the first bank.
        If sAction.Equals("NEW") Then
            DDL_BANK_NAME.SelectedIndex = 0
            DDL_ACC_TYPE.SelectedIndex = 0
            txt_ACC_NUM.Text = ""
            TXT_BALANCE.Text = ""
            TXT_BALANCE.ReadOnly = False
            TXT_BANK_RATE.Text = "0.0015"
            TXT_ONLINE_RATE.Text = "0.0012"
            TXT_INV_MINCOM_AMT.Text = "12"
            TXT_COMMENT.Text = ""
            RB_ACTIVE.Checked = True
            s_action = "NEW"
            DDL_ACC_TYPE.Focus()
        ElseIf sAction.Equals("READ") Then
            TXT_BALANCE.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the details of whichever row is selected. With nothing selected, the detail controls
    ''' keep their current content.
    ''' </summary>
    Private Sub Click_Accounts()

        Dim liCurSelectedItem As System.Windows.Forms.ListViewItem
        liCurSelectedItem = getSelectedItem(LV_ACCS)
        If liCurSelectedItem Is Nothing Then
            Exit Sub
        End If
        ' Item.Text is the hidden first column, which holds INV_SEQ.
        sCUR_Acc_Number = liCurSelectedItem.Text
        LOAD_ACCDETAIL()

    End Sub


    ''' <summary>
    ''' Both Click and SelectedIndexChanged call Click_Accounts, so a click that changes the
    ''' selection loads the same details twice; each run only rereads the row and refills the
    ''' controls.
    ''' </summary>
    Private Sub LV_ACCOUNTS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_ACCS.Click
        Click_Accounts()
    End Sub
    Private Sub LV_ACCOUNTS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_ACCS.SelectedIndexChanged
        Click_Accounts()
    End Sub


End Class
