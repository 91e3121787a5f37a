' Shows investment accounts and the holdings of the selected account in two ListViews. On load,
' the column headers are built first. Load_Accounts then fills the accounts list from Q_BALANCE
' and passes the hidden key of the first row to Load_MyArrows, which fills the holdings list from
' a DataTable and colours each row by the sign of its profit/loss. Load_myArrows3 fills the same
' holdings list straight from an SQL query, using a different column layout. Each header builder
' and its loader agree on column positions only by index, so a change to one must be matched in
' the other.
Imports System.Data.OleDb
Partial Public Class ucInvest
    Inherits System.Windows.Forms.UserControl

#Region " Accounts "
    ''' <summary>
    ''' Runs once when the control loads. The header builders must run before any loader, because
    ''' each builder calls Clear on its list, which removes items as well as columns. Load_Accounts
    ''' also fills the holdings list, so those columns must already exist when it runs.
    ''' </summary>
    Private Sub ucInvest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Layout is suspended so that building columns and loading rows is handled as one batch,
        ' and resumed once everything is filled.
        Me.SuspendLayout()
        lv_accounts_header()
        lv_myArrows_header()
        lv_Sales_header()
        lv_AllArrows_header()
        Load_Accounts()
        LOAD_DDL_T2ACCOUNTS()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Reloads the accounts list with every row of Q_BALANCE whose INV_STATUS is the text '1'. It
    ''' then loads the holdings of the first account and selects that account.
    ''' </summary>
    Private Sub Load_Accounts()
        Dim db As New db(sbModule.curDB)
        Dim sSQL As String = ""
        Dim dr As OleDbDataReader = Nothing
        ' Nine elements, of which indexes 0 to 7 are filled for each row. Index 8 stays Nothing,
        ' so the blank last column made by lv_accounts_header receives no text.
        Dim saAccount(8) As String
        Dim i As Integer = 0
        Dim dProfitLoss As Double = 0
        Dim iSelectedInd As Integer = 0

        sSQL = " SELECT * FROM Q_BALANCE WHERE INV_STATUS = '1' "

        ' Painting is held from here on, so every path out of this method has to reach EndUpdate.
        ' Both the database-error exit and the normal end do.
        lv_InvAcc.BeginUpdate()
        If lv_InvAcc.Items.Count > 0 Then
            For Each lvi As ListViewItem In lv_InvAcc.Items
                If lvi.Selected Then
                    iSelectedInd = lvi.Index - 1
                    Exit For
                End If
            Next
        End If

        ' Items.Clear removes only the rows; the columns from lv_accounts_header are kept.
        lv_InvAcc.Items.Clear()
        Try
            dr = db.ExecuteDataReader(sSQL)
            ' Errors from the db wrapper are reported through its status flag, not thrown. The
            ' flag is checked before the reader is used.
            If db.getDBErrorStatus Then
                Dim dbe As db.DBError = db.getDBError
                MessageBox.Show(dbe.strError)
                lv_InvAcc.EndUpdate()
                Exit Sub
            End If

            If Not dr Is Nothing Then
                If dr.HasRows = True Then
                    While dr.Read = True
                        ' The array order matches the column order in lv_accounts_header. Element
                        ' 0 (INV_SEQ) becomes the item text in the hidden first column. Text
                        ' fields fall back to an empty string through FixDBNull, the two balances
                        ' go through FormatMoney and the start date goes through displayDate.
                        saAccount(0) = db.FixDBNull(dr.Item("INV_SEQ"), "")
                        saAccount(1) = db.FixDBNull(dr.Item("INV_ACC_NUM"), "")
                        saAccount(2) = db.FixDBNull(dr.Item("ACCTYPE_DESC"), "")
                        saAccount(3) = db.FixDBNull(dr.Item("BNK_NAME"), "")
                        saAccount(4) = FormatMoney(dr.Item("ACC_BALANCE"))
                        saAccount(5) = FormatMoney(dr.Item("INV_BALANCE"))
                        saAccount(6) = db.FixDBNull(dr.Item("INV_TYPE"), "")
                        saAccount(7) = displayDate(dr.Item("INV_START_DATE"))

                        ' The first string becomes the item's Text and the rest become subitems.
                        ' The list was cleared above, so the counter i always equals the index of
                        ' the item just added.
                        lv_InvAcc.Items.Add(New ListViewItem(saAccount))

                        ' Without turning this off, the item's own style overrides subitem colours
                        ' and the Khaki background would not show.
                        lv_InvAcc.Items(i).UseItemStyleForSubItems = False
                        ' Subitem 2 holds ACCTYPE_DESC.
                        lv_InvAcc.Items(i).SubItems(2).BackColor = System.Drawing.Color.Khaki
                        i = i + 1
                    End While

                    If lv_InvAcc.Items.Count > 0 Then
                        ' Only columns 1 to 4 are resized, and HeaderSize fits each one to its
                        ' header text, not its contents. Columns 0, 5, 6 and 7 are not touched, so
                        ' they keep width 0 and stay hidden.
                        lv_InvAcc.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_InvAcc.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_InvAcc.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_InvAcc.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)

                        If iSelectedInd < 0 Then iSelectedInd = 0

                        ' Reads INV_SEQ of the first row back from the hidden column and loads
                        ' that account's holdings.
                        Dim sAccSeq As String = lv_InvAcc.Items(0).Text

                        Load_MyArrows(sAccSeq)

                        lv_InvAcc.Focus()
                        lv_InvAcc.Items(0).Selected = True
                    End If
                End If
            Else
                ' Reached when the reader is Nothing but the db wrapper reported no error.
                MessageBox.Show("dr is nothing")
            End If

        Catch ex As Exception
            ' Shows the message, source and stack trace. Any rows added before the exception
            ' remain in the list.
            MessageBox.Show(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try
        ' The reader is closed after the Try block, so it is closed both on success and after a
        ' caught exception.
        If dr IsNot Nothing Then dr.Close()

        lv_InvAcc.EndUpdate()

    End Sub
#End Region

#Region " My Arrors "
    ''' <summary>
    ''' Fills the holdings list for one account from the DataTable returned by
    ''' clsMYARROWS.getAllMYARROWS. The state of chk_ALLARROWS is passed along, and any filtering
    ''' based on it happens inside that call. Each row fills the hidden key column plus 16 data
    ''' columns, then gets band colours and a green or red text colour.
    ''' </summary>
    Private Sub Load_MyArrows(ByVal saAccSeq As String)
        Dim oMYARROWS As New clsMYARROWS("", "")
        ' Eighteen elements, matching the 18 columns of lv_myArrows_header. Index 17 is never set,
        ' so the blank last column stays empty.
        Dim sMyArrows(17) As String
        Dim i As Integer = 0
        Dim ds As DataTable = Nothing
        Dim buyBackColor, marketBackColor, saleBackColor As Color

        Try

            ' The sales list is cleared together with the holdings list, but only when a table
            ' comes back.
            ds = oMYARROWS.getAllMYARROWS(saAccSeq, chk_ALLARROWS.Checked)

            ' When the table is Nothing, both lists keep their previous rows and a message is
            ' shown instead.
            If Not ds Is Nothing Then
                lv_myArrows.Items.Clear()
                LV_SALES.Items.Clear()

                marketBackColor = Color.SkyBlue
                buyBackColor = Color.LemonChiffon
                saleBackColor = Color.Khaki

                For Each row As DataRow In ds.Rows
                    ' Assigning the Object to a String converts it implicitly. A DBNull here, or
                    ' in the two columns after the company code, throws InvalidCastException,
                    ' which is caught at the end and leaves the rows added so far in the list.
                    sMyArrows(0) = row("BI_BUY_SEQ")
                    ' Columns after BI_BUY_SEQ are read by the positions that
                    ' clsQ_MYARROWS.CNames names, so adding, removing or reordering columns in the
                    ' table from getAllMYARROWS silently shifts every value below into the wrong
                    ' list column.
                    sMyArrows(1) = row.Item(clsQ_MYARROWS.CNames.BI_BUY_COMP_CD)
                    sMyArrows(2) = row.Item(clsQ_MYARROWS.CNames.CI_COMP_NAME)
                    sMyArrows(3) = row.Item(clsQ_MYARROWS.CNames.CI_INHAND_QTY)

                    sMyArrows(4) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.BI_BUY_PRICE))
                    sMyArrows(5) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.CUR_BUY_RATE_AMT))
                    sMyArrows(6) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.CUR_BUY_AMT))
                    sMyArrows(7) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.CUR_BUY_TOTAL))
                    sMyArrows(8) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.CI_PRC_LAST))
                    sMyArrows(9) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.CI_MARKET_PRICE))
                    sMyArrows(10) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.CI_MARKET_PRICE_COMISSION))
                    ' Formats the percentage with thousands separators and two decimals, then
                    ' appends a percent sign. For example, 12.5 gives "12.50%" and -1234.5 gives
                    ' "-1,234.50%". A DBNull value makes Convert.ToDecimal throw.
                    sMyArrows(11) = Convert.ToDecimal(row.Item(clsQ_MYARROWS.CNames.CI_PROFIT_LOSS_PCT)).ToString("#,#0.00;-#,#0.00") & "%"
                    sMyArrows(12) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.CI_PROFIT_LOSS))
                    sMyArrows(13) = db.FixDBNull(row.Item(clsQ_MYARROWS.CNames.SI_SAL2_QTY), "")
                    sMyArrows(14) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.SI_SAL2_AMT))
                    sMyArrows(15) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.SI_SAL2_RATE_AMT))
                    sMyArrows(16) = FormatMoney(row.Item(clsQ_MYARROWS.CNames.SI_SAL2_TOTAL))

                    ' The list was cleared above, so i matches the index of the new item.
                    lv_myArrows.Items.Add(New ListViewItem(sMyArrows))

                    lv_myArrows.Items(i).UseItemStyleForSubItems = False
                    ' Three colour bands: subitems 1 to 7 (buy fields), 8 to 12 (current market
                    ' fields) and 13 to 16 (sale fields). The hidden column 0 is not coloured.
                    lv_myArrows.Items(i).SubItems(1).BackColor = buyBackColor
                    lv_myArrows.Items(i).SubItems(2).BackColor = buyBackColor
                    lv_myArrows.Items(i).SubItems(3).BackColor = buyBackColor
                    lv_myArrows.Items(i).SubItems(4).BackColor = buyBackColor
                    lv_myArrows.Items(i).SubItems(5).BackColor = buyBackColor
                    lv_myArrows.Items(i).SubItems(6).BackColor = buyBackColor
                    lv_myArrows.Items(i).SubItems(7).BackColor = buyBackColor

                    lv_myArrows.Items(i).SubItems(8).BackColor = marketBackColor
                    lv_myArrows.Items(i).SubItems(9).BackColor = marketBackColor
                    lv_myArrows.Items(i).SubItems(10).BackColor = marketBackColor
                    lv_myArrows.Items(i).SubItems(11).BackColor = marketBackColor
                    lv_myArrows.Items(i).SubItems(12).BackColor = marketBackColor

                    lv_myArrows.Items(i).SubItems(13).BackColor = saleBackColor
                    lv_myArrows.Items(i).SubItems(14).BackColor = saleBackColor
                    lv_myArrows.Items(i).SubItems(15).BackColor = saleBackColor
                    lv_myArrows.Items(i).SubItems(16).BackColor = saleBackColor

                    ' Bold type marks BI_BUY_PRICE, CI_PRC_LAST and CI_PROFIT_LOSS.
                    lv_myArrows.Items(i).SubItems(4).Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                    lv_myArrows.Items(i).SubItems(8).Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
                    lv_myArrows.Items(i).SubItems(12).Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

                    ' The sign is taken by converting the formatted CI_PROFIT_LOSS text back to
                    ' Double, so FormatMoney's output must convert under the current culture, or
                    ' the exception handler ends the load. A value of exactly zero counts as not
                    ' positive and is shown in red.
                    If CType(sMyArrows(12), Double) > 0 Then
                        For x As Integer = 1 To 16
                            lv_myArrows.Items(i).SubItems(x).ForeColor = Color.Green
                        Next
                    Else
                        For x As Integer = 1 To 16
                            lv_myArrows.Items(i).SubItems(x).ForeColor = Color.Red
                        Next
                    End If

                    i = i + 1
                Next
                If lv_myArrows.Items.Count > 0 Then
                    ' Columns 1 to 16 are fitted to their header text. Column 0 stays hidden and
                    ' column 17 is left as it is.
                    lv_myArrows.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(7, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(8, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(9, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(10, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(11, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(12, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(13, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(14, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(15, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_myArrows.AutoResizeColumn(16, ColumnHeaderAutoResizeStyle.HeaderSize)

                    ' Gives focus to the holdings list and selects its first row.
                    lv_myArrows.Focus()
                    lv_myArrows.Items(0).Selected = True
                End If
            Else
                MessageBox.Show("dr is nothing")
            End If

        Catch ex As Exception
            ' Only the exception message is shown here, unlike the other loaders.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads holdings with its own SQL query instead of clsMYARROWS. Its column layout has no
    ''' company code column, so most values sit one index lower than in Load_MyArrows. The last
    ''' index carries a sold/held label.
    ''' </summary>
    Private Sub Load_myArrows3(ByVal saAccSeq As String)
        Dim db As New db(sbModule.curDB)
        Dim sSQL As String = ""
        Dim dr As OleDbDataReader = Nothing
        Dim sMyArrows(17) As String
        Dim i As Integer = 0
        Dim realProfitloss As Double
        Dim dPreProfitloss As Double
        Dim dPRFT_LSS_RATE As Decimal
        Dim dSumRealProfitLoss As Double
        Dim iAccSeq As Integer = 0
        ' If the key is not a valid integer, iAccSeq stays 0 and the query matches INV_SEQ = 0.
        ' The key is inserted into the SQL as integer text.
        Integer.TryParse(saAccSeq, iAccSeq)

        ' The two queries differ only in the INHAND_QTY > 0 filter. Unchecked lists only buys that
        ' still have shares in hand; checked also lists fully sold ones. The comma join with the
        ' BUY_SEQ condition acts as an inner join, so buys with no row in Q_REAL_PROFITLOSS are
        ' left out.
        If Not chk_ALLARROWS.Checked Then
            sSQL &= " SELECT A.*, B.REAL_PROFITLOSS "
            sSQL &= " FROM Q_MYARROWS A,  Q_REAL_PROFITLOSS B "
            sSQL &= " WHERE A.BUY_SEQ = B.BUY_SEQ "
            sSQL &= "   AND INV_SEQ = " & iAccSeq.ToString()
            sSQL &= "   AND INHAND_QTY > 0 "
        Else
            sSQL &= " SELECT A.*, B.REAL_PROFITLOSS "
            sSQL &= " FROM Q_MYARROWS A,  Q_REAL_PROFITLOSS B "
            sSQL &= " WHERE A.BUY_SEQ = B.BUY_SEQ "
            sSQL &= "   AND INV_SEQ = " & iAccSeq.ToString()
        End If

        ' Both lists are emptied before the query runs, so they stay empty if it fails.
        lv_myArrows.BeginUpdate()
        lv_myArrows.Items.Clear()
        LV_SALES.Items.Clear()
        Try
            dr = db.ExecuteDataReader(sSQL)
            If db.getDBErrorStatus Then
                Dim dbe As db.DBError = db.getDBError
                MessageBox.Show(dbe.strError)
                Exit Sub
            End If

            If Not dr Is Nothing Then
                If dr.HasRows Then
                    dSumRealProfitLoss = 0
                    dPreProfitloss = 0
                    realProfitloss = 0
                    dPRFT_LSS_RATE = 0

                    While dr.Read = True
                        sMyArrows(0) = db.FixDBNull(dr.Item("BUY_SEQ"), "")
                        sMyArrows(1) = db.FixDBNull(dr.Item("COMP_NAME"), "")
                        sMyArrows(2) = db.FixDBNull(dr.Item("INHAND_QTY"), "")
                        sMyArrows(3) = FormatMoney(dr.Item("BUY_PRICE"))
                        sMyArrows(4) = FormatMoney(dr.Item("CUR_BUY_AMT"))
                        sMyArrows(5) = FormatMoney(dr.Item("CUR_BUY_RATE_AMT"))
                        sMyArrows(6) = FormatMoney(dr.Item("CUR_BUY_TOTAL"))
                        sMyArrows(7) = FormatMoney(dr.Item("PRC_LAST"))
                        sMyArrows(8) = FormatMoney(dr.Item("STOCKS_CUR_VALUE"))
                        sMyArrows(9) = FormatMoney(dr.Item("CUR_RATE_AMT"))
                        ' A fully sold row (INHAND_QTY 0) shows PROFIT_LOSS and a fixed label in
                        ' index 16. A row still held shows REAL_PROFITLOSS and a blank label.
                        If dr.Item("INHAND_QTY") = 0 Then
                            sMyArrows(10) = FormatMoney2(dr.Item("PROFIT_LOSS"))
                            sMyArrows(16) = "تـم البيع"
                        Else
                            sMyArrows(10) = FormatMoney2(dr.Item("REAL_PROFITLOSS"))
                            sMyArrows(16) = "  "
                        End If
                        sMyArrows(11) = db.FixDBNull(dr.Item("SAL2_QTY"), "")
                        sMyArrows(12) = FormatMoney(dr.Item("SAL2_AVRG"))
                        sMyArrows(13) = FormatMoney(dr.Item("SAL2_AMT"))
                        sMyArrows(14) = FormatMoney(dr.Item("SAL2_RATE_AMT"))
                        sMyArrows(15) = FormatMoney(dr.Item("SAL2_TOTAL"))

                        lv_myArrows.Items.Add(New ListViewItem(sMyArrows))

                        lv_myArrows.Items(i).UseItemStyleForSubItems = False
                        ' Subitems 1 to 9 get the LemonChiffon background and 11 to 15 get Khaki.
                        ' Subitem 10 is set below.
                        lv_myArrows.Items(i).SubItems(1).BackColor = System.Drawing.Color.LemonChiffon
                        lv_myArrows.Items(i).SubItems(2).BackColor = System.Drawing.Color.LemonChiffon
                        lv_myArrows.Items(i).SubItems(3).BackColor = System.Drawing.Color.LemonChiffon
                        lv_myArrows.Items(i).SubItems(4).BackColor = System.Drawing.Color.LemonChiffon
                        lv_myArrows.Items(i).SubItems(5).BackColor = System.Drawing.Color.LemonChiffon
                        lv_myArrows.Items(i).SubItems(6).BackColor = System.Drawing.Color.LemonChiffon

                        lv_myArrows.Items(i).SubItems(11).BackColor = System.Drawing.Color.Khaki
                        lv_myArrows.Items(i).SubItems(12).BackColor = System.Drawing.Color.Khaki
                        lv_myArrows.Items(i).SubItems(13).BackColor = System.Drawing.Color.Khaki
                        lv_myArrows.Items(i).SubItems(14).BackColor = System.Drawing.Color.Khaki
                        lv_myArrows.Items(i).SubItems(15).BackColor = System.Drawing.Color.Khaki

                        lv_myArrows.Items(i).SubItems(7).BackColor = System.Drawing.Color.LemonChiffon
                        lv_myArrows.Items(i).SubItems(8).BackColor = System.Drawing.Color.LemonChiffon
                        lv_myArrows.Items(i).SubItems(9).BackColor = System.Drawing.Color.LemonChiffon

                        ' The label in index 16 is drawn in bold.
                        lv_myArrows.Items(i).SubItems(16).Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

                        ' The sign comes from converting the FormatMoney2 text back to Double.
                        ' Subitem 10 gets the same background either way, so only the text colour
                        ' changes: green above zero, red for zero or below.
                        If CType(sMyArrows(10), Double) > 0 Then
                            lv_myArrows.Items(i).SubItems(10).BackColor = System.Drawing.Color.LemonChiffon

                            For x As Integer = 1 To 16
                                lv_myArrows.Items(i).SubItems(x).ForeColor = Color.Green
                            Next
                        Else
                            lv_myArrows.Items(i).SubItems(10).BackColor = System.Drawing.Color.LemonChiffon

                            For x As Integer = 1 To 16
                                lv_myArrows.Items(i).SubItems(x).ForeColor = Color.Red
                            Next
                        End If

                        i = i + 1
                    End While
                    If lv_myArrows.Items.Count > 0 Then
                        lv_myArrows.AutoResizeColumn(1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(2, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(3, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(4, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(5, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(6, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(7, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(8, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(9, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(10, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(11, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(12, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(13, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(14, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(15, ColumnHeaderAutoResizeStyle.HeaderSize)
                        lv_myArrows.AutoResizeColumn(16, ColumnHeaderAutoResizeStyle.HeaderSize)

                        lv_myArrows.Focus()
                        lv_myArrows.Items(0).Selected = True
                    End If
                End If
            Else
                MessageBox.Show("dr is nothing")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try

        ' Runs after the Try block, so painting resumes after both success and a caught exception.
        lv_myArrows.EndUpdate()
    End Sub
#End Region

#Region " Header Templates "
    ''' <summary>
    ''' Builds the nine columns of the accounts list. Their order must match the saAccount array in
    ''' Load_Accounts: column n shows element n.
    ''' </summary>
    Private Sub lv_accounts_header()
        Dim lch_AccData As System.Windows.Forms.ColumnHeader = Nothing

        ' Clear removes columns as well as items, so running this again does not add duplicate
        ' columns.
        lv_InvAcc.Clear()

        lch_AccData = New ColumnHeader
        With lch_AccData
            .Text = "رقم"
            ' Width 0 hides the INV_SEQ column, but its text can still be read as the item Text,
            ' which Load_Accounts does.
            .Width = 0
        End With
        lv_InvAcc.Columns.Add(lch_AccData)

        lch_AccData = New ColumnHeader
        With lch_AccData
            .Text = "رقم الحساب"
        End With
        lv_InvAcc.Columns.Add(lch_AccData)

        lch_AccData = New ColumnHeader
        With lch_AccData
            .Text = "نوع الحساب"
        End With
        lv_InvAcc.Columns.Add(lch_AccData)

        lch_AccData = New ColumnHeader
        With lch_AccData
            .Text = "أسم البنك"
        End With
        lv_InvAcc.Columns.Add(lch_AccData)

        lch_AccData = New ColumnHeader()
        With lch_AccData
            .Text = "القوه الشرائيه"
        End With
        lv_InvAcc.Columns.Add(lch_AccData)

        lch_AccData = New ColumnHeader()
        With lch_AccData
            .Text = "مبلغ الأستثمار"
            ' Columns 5, 6 and 7 (INV_BALANCE, INV_TYPE and INV_START_DATE) are also hidden with
            ' width 0. Load_Accounts does not resize them, so they stay hidden.
            .Width = 0
        End With
        lv_InvAcc.Columns.Add(lch_AccData)

        lch_AccData = New ColumnHeader()
        With lch_AccData
            .Text = "نوع الحساب"
            .Width = 0
        End With
        lv_InvAcc.Columns.Add((lch_AccData))

        lch_AccData = New ColumnHeader()
        With lch_AccData
            .Text = "تاريخ فتح الحساب"
            .Width = 0
        End With
        lv_InvAcc.Columns.Add((lch_AccData))

        lch_AccData = New ColumnHeader()
        With lch_AccData
            .Text = ""
            ' A width of -2 makes the ListView size the column automatically. As the last column,
            ' it fills the remaining width of the list.
            .Width = -2
        End With
        lv_InvAcc.Columns.Add((lch_AccData))
    End Sub

    ''' <summary>
    ''' Builds the 18 columns of the holdings list in the index order that Load_MyArrows fills: a
    ''' hidden key, 16 data columns and a blank trailing column.
    ''' </summary>
    Private Sub lv_myArrows_header()
        Dim lchMyArrows As System.Windows.Forms.ColumnHeader = Nothing

        lv_myArrows.Clear()

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "رقم"
            ' The hidden column holds the buy key as the item Text.
            .Width = 0
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "رمز الشركه"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "أسم الشركه"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "أسهم مملوكه"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "سعر الشراء"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "عمولة الشراء"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "مجموع الشراء"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "صافي الشراء"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "آخر سعر"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "القيمه السوقيه"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "العموله الحاليه"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "نسبة ر/خ"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "مبلغ ر/خ"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "كمية البيع"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "أجمالي البيع"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "عمولة البيع"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

        lchMyArrows = New ColumnHeader
        With lchMyArrows
            .Text = "صافي البيع"
        End With
        lv_myArrows.Columns.Add(lchMyArrows)


        lchMyArrows = New ColumnHeader
        With lchMyArrows
            ' This trailing column's header is blank, and Load_MyArrows never writes a value into
            ' it.
            .Text = "    "
        End With
        lv_myArrows.Columns.Add(lchMyArrows)

    End Sub

#End Region

End Class
