''' <summary>
''' Shows stock prices in two tabs: the first lists every company's price row for one day, grouped
''' under bold lavender sector rows, and the second shows either one company's dated history or one
''' sector's rows for the picked date. Load builds lv_Arrows' columns and fills it from
''' V_LAST_PRICE, while btnDisplay refills it from V_DAILY_PRICE for the date in dtp_date. Switching
''' to the second tab reads the row selected in lv_Arrows: a row with an empty code cell is a sector
''' header and leads to displayOneSector, and any other row leads to DisplayCompInfo with its code.
''' lv_Company is shared by both views, so each view rebuilds its own column set before adding rows.
''' Every reader column is fetched by a VDAY ordinal rather than by name.
''' </summary>
Public Class ucHistory
    ''' <summary>
    ''' Column ordinals of the price views, so any change to the views' column order must be
    ''' mirrored here.
    ''' </summary>
    Private Enum VDAY
        PRC_DATE = 0
        PRC_COMP_CODE = 1
        SEC_NAME = 2
        COMP_NAME = 3
        PRC_LAST = 4
        PRC_CHNG_AMT = 5
        PRC_CHNG_RATE = 6
        PRC_TRAN_TOTAL = 7
        PRC_TRAN_ALLTOTAL = 8
        PRC_START = 9
        PRC_MAX = 10
        PRC_MIN = 11
        COMP_SEQ = 12
        ''' <summary>
        ''' The loaders compare this value between consecutive rows to decide where a sector header
        ''' row goes, so a sector gets a single header only if its rows arrive one after another.
        ''' </summary>
        COMP_SEC_SEQ = 13
        COMP_FAVORITE = 14
    End Enum

    ''' <summary>
    ''' The columns are built before any rows are added so the rows show up under them. The picker
    ''' is set to today only after loading, so the first list comes from V_LAST_PRICE whatever date
    ''' the picker shows.
    ''' </summary>
    Private Sub ucHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AllArrowsHeader()
        Me.loadDailyPrice()
        dtp_date.Value = Now.Date
    End Sub
    ''' <summary>
    ''' Rebuilds lv_Arrows with eleven columns in the same order as the to_display slots filled by
    ''' loadDailyPrice: code, company, last price, change amount, change rate, deal count, traded
    ''' quantity, open, high, low, and a narrow blank column. Clear removes the items as well as the
    ''' columns, so this must run before rows are loaded.
    ''' </summary>
    Private Sub AllArrowsHeader()
        lv_Arrows.Clear()
        Dim ColumnHeader1 As New ColumnHeader
        With ColumnHeader1
            .Text = "الرمز"
            .Width = 50
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الشركه"
            .Width = 150
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "آخر السعر"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "قيمة التغير"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "نسبة التغير"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "عدد الصفقات"
            .Width = 80
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الكميه المتداوله"
            .Width = 100
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)
        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الأفتتاح"
            .Width = 90
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)
        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الأعلى"
            .Width = 90
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الأدنى"
            .Width = 90
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

        ' The width of this last column is replaced by the Layout handler, which stretches it to
        ' fill the remaining space.
        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = ""
            .Width = 10
        End With
        lv_Arrows.Columns.Add(ColumnHeader1)

    End Sub
    ''' <summary>
    ''' Builds the twelve columns of the company history view, one for each slot of the items array
    ''' in DisplayCompInfo: date, close, open, high, low, change amount, change rate, total
    ''' quantity, trade value, deal count, a hidden column and the accumulation/distribution label.
    ''' Clear drops whatever column set displayOneSector left behind.
    ''' </summary>
    Private Sub companyHeader()
        lv_Company.Clear()
        Dim ColumnHeader1 As New ColumnHeader
        With ColumnHeader1
            .Text = "التاريخ"
            .Width = 100
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "أقفال"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "إفتتاح"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الآعلى"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الأدنى"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "قيمة التغير"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "نسبة التغير"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "أجمالي الكميه"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)


        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "قيمة التداول"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "عدد الصفقات"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ' This zero-width column keeps slot 10 of DisplayCompInfo's items array out of view, so
        ' the label in slot 11 lines up with the last header.
        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = ""
            .Width = 0
        End With
        lv_Company.Columns.Add(ColumnHeader1)
        ' No width is set here. DisplayCompInfo sizes this column to its header, and as the last
        ' column it is also stretched by lv_Company_Layout.
        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "تجميع/تصريف"
        End With
        lv_Company.Columns.Add(ColumnHeader1)
    End Sub
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        ' Returning to the first tab fires tab_history_SelectedIndexChanged, which acts only for
        ' index 1, so this does not load the second tab.
        If tab_history.SelectedIndex <> 0 Then
            tab_history.SelectedIndex = 0
        End If
        Dim strDate As String = getGregDate(dtp_date.Value, "")
        Me.loadDailyPrice(strDate)
    End Sub
    ''' <summary>
    ''' With no date it reads V_LAST_PRICE without a filter. Otherwise it reads V_DAILY_PRICE for
    ''' that day. Either way it rebuilds lv_Arrows' rows under the existing columns, inserting a
    ''' sector header row before each run of companies.
    ''' </summary>
    Private Sub loadDailyPrice(Optional ByVal strDate As String = "")
        Dim to_display(10) As String
        Dim AddComp As Boolean = False
        Dim db As db = Nothing
        ' i tracks the index of the item just added, because each row is styled through Items(i)
        ' after Items.Add.
        Dim i As Short = 0
        ' Starts at 0, so the first row always gets a sector header unless its COMP_SEC_SEQ is
        ' itself 0.
        Dim iSectorCode As Integer = 0

        db = New db(curDB)
        Dim strSQL As String = ""
        Dim dataReader As System.Data.OleDb.OleDbDataReader = Nothing
        If strDate.Length = 0 Then
            strSQL = " SELECT * FROM V_LAST_PRICE "
        Else
            ' The date string is placed between # delimiters as a date literal, so getGregDate's
            ' output must be a format the database accepts there.
            strSQL = " SELECT * FROM V_DAILY_PRICE WHERE PRC_DATE = #" & strDate & "#"
        End If
        ' Only the items are cleared. The columns built by AllArrowsHeader stay in place.
        lv_Arrows.Items.Clear()
        Try
            dataReader = db.ExecuteDataReader(strSQL)
            If dataReader.HasRows Then
                Dim row As Integer = 1
                Dim strDisDate = ""
                Do While dataReader.Read
                    ' The row counter only exists to take the date from the first row, which
                    ' becomes the tab caption. With V_LAST_PRICE that is whatever date the first
                    ' returned row carries.
                    If row = 1 Then
                        strDisDate = displayDate(dataReader(VDAY.PRC_DATE))
                        row = row + 1
                    Else
                        row = row + 1
                    End If
                    ' Example: rows with COMP_SEC_SEQ 3, 3, 5 produce header, company, company,
                    ' header, company at indexes 0 to 4. Each header takes the sector name from
                    ' the row that starts the new sector.
                    If dataReader(VDAY.COMP_SEC_SEQ) <> iSectorCode Then
                        ' All eleven slots are blanked so the header row carries only the sector
                        ' name. The empty code cell in slot 0 is how
                        ' tab_history_SelectedIndexChanged recognizes a header row.
                        to_display(0) = ""
                        to_display(1) = dataReader(VDAY.SEC_NAME)
                        to_display(2) = ""
                        to_display(3) = ""
                        to_display(4) = ""
                        to_display(5) = ""
                        to_display(6) = ""
                        to_display(7) = ""
                        to_display(8) = ""
                        to_display(9) = ""
                        to_display(10) = ""
                        lv_Arrows.Items.Add(New ListViewItem(to_display))
                        ' Without turning this off, the item's own style would override the
                        ' per-cell font and colours set below.
                        lv_Arrows.Items(i).UseItemStyleForSubItems = False
                        lv_Arrows.Items(i).SubItems(1).Font = New Font(lv_Arrows.Items(i).SubItems(1).Font, FontStyle.Bold)
                        lv_Arrows.Items(i).SubItems(0).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(1).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(2).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(3).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(4).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(5).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(6).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(7).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(8).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(9).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(10).BackColor = Color.Lavender
                        lv_Arrows.Items(i).SubItems(1).ForeColor = Color.DarkBlue
                        i = i + 1
                    End If
                    ' Slot 10 is not assigned for company rows, so it keeps the empty text left by
                    ' the last header row.
                    to_display(0) = dataReader(VDAY.PRC_COMP_CODE)
                    to_display(1) = dataReader(VDAY.COMP_NAME)
                    to_display(2) = FormatMoney(dataReader(VDAY.PRC_LAST))
                    to_display(3) = FormatMoney(dataReader(VDAY.PRC_CHNG_AMT))
                    to_display(4) = dataReader(VDAY.PRC_CHNG_RATE)
                    to_display(5) = dataReader(VDAY.PRC_TRAN_TOTAL)
                    to_display(6) = dataReader(VDAY.PRC_TRAN_ALLTOTAL)
                    to_display(7) = FormatMoney(dataReader(VDAY.PRC_START))
                    to_display(8) = FormatMoney(dataReader(VDAY.PRC_MAX))
                    to_display(9) = FormatMoney(dataReader(VDAY.PRC_MIN))

                    lv_Arrows.Items.Add(New ListViewItem(to_display))

                    ' to_display(3) holds the formatted change amount, and comparing it with 0
                    ' converts the text to a number. Example: "-0.25" turns the row red and "0.10"
                    ' turns it green. A zero change leaves the default colour.
                    If to_display(3) < 0 Then
                        lv_Arrows.Items(i).ForeColor = Color.Red
                    ElseIf to_display(3) > 0 Then
                        lv_Arrows.Items(i).ForeColor = Color.Green
                    ElseIf to_display(3) = 0 Then
                    End If

                    i = i + 1
                    ' This runs after the company row is added, so the next row is compared
                    ' against this row's sector.
                    iSectorCode = dataReader(VDAY.COMP_SEC_SEQ)
                Loop
                ' The caption uses the date captured from the first row.
                tp_AllStocks.Text = "جميع الشركات بتاريخ " & strDisDate
                If lv_Arrows.Items.Count > 0 Then
                    lv_Arrows.Focus()
                    ' Index 1 is the first company row when the list opens with a sector header at
                    ' index 0.
                    lv_Arrows.Items(1).Selected = True
                End If
            Else
                Dim msg As String = "تستطيع تحميل بيانات الأسعار من موقع  www.daily-prices.example"
                ' When no rows come back, the message includes strDate, which is empty on the
                ' V_LAST_PRICE path. RtlReading lays out the right-to-left text.
                MessageBox.Show("لا يوجد بيانات للأسعار في هذا التاريخ " & strDate & vbCrLf & vbCrLf & msg, "لا يوجد بيانات", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RtlReading)
            End If
        Catch ex As Exception
            ' Any failure in the query or the loop is reported with its source and stack trace.
            ' Rows added before the failure stay in the list.
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try
        ' The reader is closed after the Try block so it is released whether or not an exception
        ' was caught.
        If dataReader IsNot Nothing Then dataReader.Close()
    End Sub

    Private Sub lv_Arrows_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles lv_Arrows.Layout

        If lv_Arrows.Columns.Count > 0 Then
            ' A width of -2 makes the ListView stretch the last column to the control's remaining
            ' width, so this runs on every layout pass, for example after a resize or a header
            ' rebuild.
            lv_Arrows.Columns(lv_Arrows.Columns.Count - 1).Width = -2
        End If
    End Sub

    Private Sub lv_Company_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles lv_Company.Layout
        If lv_Company.Columns.Count > 0 Then
            ' This covers whichever column set lv_Company currently has, so the last column is
            ' stretched for both the company view and the sector view.
            lv_Company.Columns(lv_Company.Columns.Count - 1).Width = -2
        End If
    End Sub

    Private Sub tab_history_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tab_history.SelectedIndexChanged
        ' The second tab is filled only when it is opened, from the current selection in
        ' lv_Arrows. Nothing reloads it while the tab stays open.
        If tab_history.SelectedIndex = 1 Then
            If lv_Arrows.Items.Count > 0 Then
                Dim lvItem As ListViewItem = getSelectedItem(lv_Arrows)
                If lvItem Is Nothing Then
                    ' If nothing is selected, only the items are cleared and the previous column
                    ' set stays.
                    lv_Company.Items.Clear()
                Else
                    ' Sector header rows are the only rows whose code cell is empty, so an empty
                    ' Text means a sector was chosen.
                    If lvItem.Text.Length = 0 Then ' ======== Cate Not each stock
                        lbl_CompName.Text = lvItem.SubItems(1).Text
                        displayOneSector(lvItem.SubItems(1).Text)
                    Else
                        ' SubItems(3) is the formatted change amount, and it is converted to
                        ' Decimal only to pick the label colour: green for a rise, red for a fall,
                        ' black for no change.
                        Dim dValue As Decimal = lvItem.SubItems(3).Text
                        If dValue = 0 Then
                            Me.lbl_CompName.ForeColor = Color.Black
                        ElseIf dValue > 0 Then
                            Me.lbl_CompName.ForeColor = Color.Green
                        ElseIf dValue < 0 Then
                            Me.lbl_CompName.ForeColor = Color.Red
                        End If
                        lbl_CompName.Text = lvItem.SubItems(1).Text
                        DisplayCompInfo(lvItem.Text)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills lv_Company with every dated row for one company code, newest first. Each row also gets
    ''' a label saying whether the close ended below or at least at the midpoint of the day's range.
    ''' </summary>
    Private Sub DisplayCompInfo(ByVal sCompCode As String)
        Dim dbObj As New db(curDB)
        Dim strSQL As String = ""
        Dim reader As System.Data.OleDb.OleDbDataReader = Nothing
        Dim items(11) As String
        Dim i As Short = 0
        Dim avgPrice As Decimal = 0
        ' Doubling single quotes keeps a quote inside the code from ending the SQL string literal.
        strSQL = strSQL & " SELECT * FROM V_DAILY_PRICE WHERE PRC_COMP_CODE = '" & Replace(sCompCode, "'", "''") & "'"
        strSQL = strSQL & " ORDER BY PRC_DATE DESC"

        ' BeginUpdate stops redrawing while the columns and rows are rebuilt.
        lv_Company.BeginUpdate()
        lv_Company.Clear()
        ' Rebuilding the columns here switches lv_Company back from the sector layout to the
        ' twelve-column history layout.
        companyHeader()
        Try
            reader = dbObj.ExecuteDataReader(strSQL)
            If reader.HasRows Then

                Do While reader.Read
                    items(0) = displayDate(reader(VDAY.PRC_DATE))
                    items(1) = FormatMoney(reader(VDAY.PRC_LAST))
                    items(2) = FormatMoney(reader(VDAY.PRC_START))
                    items(3) = FormatMoney(reader(VDAY.PRC_MAX))
                    items(4) = FormatMoney(reader(VDAY.PRC_MIN))
                    items(5) = FormatMoney(reader(VDAY.PRC_CHNG_AMT))
                    items(6) = reader(VDAY.PRC_CHNG_RATE)
                    items(7) = reader(VDAY.PRC_TRAN_ALLTOTAL)
                    ' The trade value column is always shown as "0", because no reader column is
                    ' mapped to it.
                    items(8) = "0"
                    items(9) = reader(VDAY.PRC_TRAN_TOTAL)

                    ' Example: high 10.50 and low 9.50 give a midpoint of 10.00. A close of 9.80
                    ' is below it and gets the distribution label. A close of 10.00 ties with it
                    ' and falls to the accumulation label in the Else branch.
                    avgPrice = (CDec(items(3)) + CDec(items(4))) / 2
                    If avgPrice > CDec(items(1)) Then
                        items(11) = "تصريف"
                    Else
                        items(11) = "تجميع"
                    End If
                    lv_Company.Items.Add(New ListViewItem(items))
                    ' items(5) is the formatted change amount. Its sign picks the row colour in
                    ' the same way as in loadDailyPrice.
                    If items(5) < 0 Then
                        lv_Company.Items(i).ForeColor = System.Drawing.Color.Red
                    ElseIf items(5) > 0 Then
                        lv_Company.Items(i).ForeColor = System.Drawing.Color.Green
                    ElseIf items(5) = 0 Then
                    End If
                    i = i + 1
                Loop
                If lv_Company.Items.Count > 0 Then

                    ' Column 11 exists only because companyHeader ran above. Sizing it to its
                    ' header keeps the label column readable.
                    lv_Company.AutoResizeColumn(11, ColumnHeaderAutoResizeStyle.HeaderSize)
                    lv_Company.Focus()
                    ' Because of the descending ORDER BY, index 0 is the most recent date.
                    lv_Company.Items(0).Selected = True
                End If
            End If
        Catch ex As Exception
            ' Only the message is shown here. Rows added before the failure remain.
            MsgBox(ex.Message)
        End Try
        If reader IsNot Nothing Then reader.Close()
        ' EndUpdate sits after the Try so the list redraws even when the query throws.
        lv_Company.EndUpdate()
    End Sub

    ''' <summary>
    ''' Names the second tab after the selected row, which is the company name or, for a header row,
    ''' the sector name.
    ''' </summary>
    Private Sub lv_Arrows_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv_Arrows.SelectedIndexChanged
        Dim lvItem As ListViewItem = getSelectedItem(lv_Arrows)
        If Not lvItem Is Nothing Then
            Me.tp_CompDailyPrices.Text = lvItem.SubItems(1).Text
        End If
    End Sub

    ''' <summary>
    ''' Lists one sector's companies in lv_Company for the date in dtp_date, using the same
    ''' eleven-column layout and header-row styling as loadDailyPrice.
    ''' </summary>
    Private Sub displayOneSector(ByVal strSecName As String)
        Dim to_display(10) As String
        Dim AddComp As Boolean = False
        Dim db As db = Nothing
        Dim i As Short = 0
        Dim iSectorCode As Integer = 0

        db = New db(curDB)
        Dim strSQL As String = ""
        ' The date comes from the picker, not from the rows in lv_Arrows. After Load, lv_Arrows
        ' holds V_LAST_PRICE rows while the picker holds today.
        Dim strDate As String = getGregDate(dtp_date.Value, "")
        ' Filters on both the date literal and the sector name, with quotes in the name doubled so
        ' they stay inside the string literal.
        strSQL = strSQL & " SELECT * FROM V_DAILY_PRICE WHERE PRC_DATE = #" & strDate & "# AND SEC_NAME = '" & Replace(strSecName, "'", "''") & "'"
        Dim dataReader As System.Data.OleDb.OleDbDataReader = Nothing

        lv_Company.BeginUpdate()
        ' Only the items are cleared here. The sector columns are built at OneSectorHeader, and
        ' only when rows exist, so a day with no data leaves the previous column set in place.
        lv_Company.Items.Clear()
        Try
            dataReader = db.ExecuteDataReader(strSQL)
            If dataReader.HasRows Then
                OneSectorHeader()
                ' This sets the caption of the first tab, not the second, to the picker's date.
                tp_AllStocks.Text = "جميع الشركات بتاريخ " & displayDate(strDate)
                Do While dataReader.Read
                    ' All rows share one sector name, so a header row goes before the first row
                    ' and appears again only if COMP_SEC_SEQ changes.
                    If dataReader(VDAY.COMP_SEC_SEQ) <> iSectorCode Then
                        to_display(0) = ""
                        to_display(1) = dataReader(VDAY.SEC_NAME)
                        to_display(2) = ""
                        to_display(3) = ""
                        to_display(4) = ""
                        to_display(5) = ""
                        to_display(6) = ""
                        to_display(5) = ""
                        to_display(6) = ""
                        to_display(7) = ""
                        to_display(8) = ""
                        to_display(9) = ""
                        lv_Company.Items.Add(New ListViewItem(to_display))
                        ' Turned off so the bold font and lavender backgrounds on individual cells
                        ' are not overridden by the item style.
                        lv_Company.Items(i).UseItemStyleForSubItems = False
                        lv_Company.Items(i).SubItems(1).Font = New Font(lv_Company.Items(i).SubItems(1).Font, FontStyle.Bold)
                        lv_Company.Items(i).SubItems(0).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(1).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(2).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(3).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(4).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(5).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(6).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(7).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(8).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(9).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(10).BackColor = Color.Lavender
                        lv_Company.Items(i).SubItems(1).ForeColor = Color.DarkBlue
                        i = i + 1
                    End If
                    to_display(0) = dataReader(VDAY.PRC_COMP_CODE)
                    to_display(1) = dataReader(VDAY.COMP_NAME)
                    to_display(2) = FormatMoney(dataReader(VDAY.PRC_LAST))
                    to_display(3) = (FormatMoney(dataReader(VDAY.PRC_CHNG_AMT)))
                    to_display(4) = dataReader(VDAY.PRC_CHNG_RATE)
                    to_display(5) = dataReader(VDAY.PRC_TRAN_TOTAL)
                    to_display(6) = dataReader(VDAY.PRC_TRAN_ALLTOTAL)
                    to_display(7) = FormatMoney(dataReader(VDAY.PRC_START))
                    to_display(8) = FormatMoney(dataReader(VDAY.PRC_MAX))
                    to_display(9) = FormatMoney(dataReader(VDAY.PRC_MIN))
                    lv_Company.Items.Add(New ListViewItem(to_display))

                    ' The formatted change amount is converted for the comparison. A negative
                    ' value turns the row red, a positive value green, and zero keeps the default
                    ' colour.
                    If to_display(3) < 0 Then
                        lv_Company.Items(i).ForeColor = Color.Red
                    ElseIf to_display(3) > 0 Then
                        lv_Company.Items(i).ForeColor = Color.Green
                    ElseIf to_display(3) = 0 Then
                    End If
                    i = i + 1
                    iSectorCode = dataReader(VDAY.COMP_SEC_SEQ)
                Loop
                If lv_Company.Items.Count > 0 Then
                    lv_Company.Focus()
                    ' Index 1 is the first company row after the sector header at index 0.
                    lv_Company.Items(1).Selected = True
                End If
            Else
                Dim msg As String = "تستطيع تحميل بيانات الأسعار من موقع  www.daily-prices.example"
                ' The message shows the same date string that was placed in the query.
                MessageBox.Show("لا يوجد بيانات للأسعار في هذا التاريخ " & strDate & vbCrLf & vbCrLf & msg, "لا يوجد بيانات", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RtlReading)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.Source & vbCrLf & ex.StackTrace)
        End Try
        If dataReader IsNot Nothing Then dataReader.Close()
        lv_Company.EndUpdate()
    End Sub
    ''' <summary>
    ''' Builds the same eleven columns as AllArrowsHeader, so the to_display slots in
    ''' displayOneSector line up with lv_Company while it is in sector mode. Clear also removes the
    ''' history columns left by companyHeader.
    ''' </summary>
    Private Sub OneSectorHeader()
        lv_Company.Clear()
        Dim ColumnHeader1 As New ColumnHeader
        With ColumnHeader1
            .Text = "الرمز"
            .Width = 50
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الشركه"
            .Width = 150
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "آخر السعر"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "قيمة التغير"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "نسبة التغير"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "عدد الصفقات"
            .Width = 80
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الكميه المتداوله"
            .Width = 100
        End With
        lv_Company.Columns.Add(ColumnHeader1)
        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الأفتتاح"
            .Width = 90
        End With
        lv_Company.Columns.Add(ColumnHeader1)
        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الأعلى"
            .Width = 90
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = "الأدنى"
            .Width = 90
        End With
        lv_Company.Columns.Add(ColumnHeader1)

        ColumnHeader1 = New ColumnHeader
        With ColumnHeader1
            .Text = ""
            .Width = 10
        End With
        lv_Company.Columns.Add(ColumnHeader1)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only a non-empty lv_Arrows is passed to the Excel export, so header rows and company
        ' rows go out as they appear in the list.
        If lv_Arrows.Items.Count > 0 Then
            cSAArrows.ExportListViewToExcel(lv_Arrows)
        Else
            MsgBox("لا يوجد بيانات للتحويل")
        End If
    End Sub
End Class
