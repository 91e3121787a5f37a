Imports System.IO

''' <summary>The portfolio (ucInvest, frmBuy, frmSale), the price history (ucHistory) and the Excel export.</summary>
Public Class PortfolioTests
    ''' <summary>A portfolio account of 10,000 with the sample page's prices, on the portfolio screen.</summary>
    Private Shared Function Portfolio(ByRef main As frmArrows) As ucInvest
        main = UI.Main()
        UI.AddAccounts(main, {"4", "P1", "10000"})
        UI.LoadPrices(main)
        Return UI.Screen(Of ucInvest)(main, 4)
    End Function

    ''' <summary>Buys on frmBuy, opened from the portfolio screen, at the company's row of the price list.</summary>
    Private Shared Sub Buy(ByVal inv As ucInvest, ByVal code As String, ByVal qty As String, ByVal price As String)
        UI.Handlers(GetType(frmBuy)) =
            Sub(f)
                Dim b As frmBuy = CType(f, frmBuy)
                UI.ClickRow(b.LV_ARROWS, b.LV_ARROWS.Items.Cast(Of ListViewItem).First(Function(i) i.Text = code).Index)
                b.txt_qty.Text = qty
                b.txt_price.Text = price
                UI.Ctl(Of ToolStripItem)(b, "SAVE_RECORD").PerformClick()
                UI.Ctl(Of ToolStripItem)(b, "EXIT_WINDOW").PerformClick()
            End Sub
        inv.TSB_BUY.PerformClick()
        UI.Pump()
    End Sub

    ''' <summary>Picks the account and the held company on frmSale, as a user does before a sale.</summary>
    Private Shared Sub PickHolding(ByVal s As frmSale, ByVal code As String)
        UI.ClickRow(s.LV_ACCOUNTS, 0)
        UI.ClickRow(s.LV_MYARROWS, s.LV_MYARROWS.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = code).Index)
    End Sub

    Private Shared Sub Sell(ByVal inv As ucInvest, ByVal code As String, ByVal qty As String, ByVal price As String)
        UI.Handlers(GetType(frmSale)) =
            Sub(f)
                Dim s As frmSale = CType(f, frmSale)
                PickHolding(s, code)
                s.TXT_QTY.Text = qty
                s.TXT_PRICE.Text = price
                s.BTN_SAVE.PerformClick()
                s.btnExit.PerformClick()
            End Sub
        inv.TSB_SALE.PerformClick()
        UI.Pump()
    End Sub

    Private Shared Function Figure(ByVal sql As String) As Decimal
        Return CDec(UI.Scalar(sql))
    End Function

    ''' <summary>
    ''' The buy form takes the account's minimum commission, refuses (Save disabled) a total above
    ''' the buying power, and a saved buy shows as a holding with a lower buying power.
    ''' </summary>
    <Fact>
    Public Sub BuyChecksCommissionAndBuyingPowerAndShowsTheHolding()
        UI.Run(Sub()
                   Dim main As frmArrows = Nothing
                   Dim inv As ucInvest = Portfolio(main)
                   Assert.Equal("10,000.00", inv.lv_InvAcc.Items(0).SubItems(4).Text)
                   Dim seen As New List(Of String)
                   UI.Handlers(GetType(frmBuy)) =
                       Sub(f)
                           Dim b As frmBuy = CType(f, frmBuy)
                           Dim save As ToolStripItem = UI.Ctl(Of ToolStripItem)(b, "SAVE_RECORD")
                           UI.ClickRow(b.LV_ARROWS, 0)
                           b.txt_qty.Text = "200"
                           b.txt_price.Text = "54.25"
                           seen.Add(b.txt_rate_amt.Text & "|" & b.txt_totalprice.Text & "|" & save.Enabled & "|" & b.SSL_Msg.Text)
                           b.rb_mincom_amt.Checked = True
                           b.txt_qty.Text = "100"
                           seen.Add(b.txt_rate_amt.Text & "|" & b.txt_totalprice.Text & "|" & save.Enabled)
                           b.rb_net.Checked = True
                           seen.Add(b.txt_rate_amt.Text & "|" & b.txt_totalprice.Text & "|" & save.Enabled)
                           save.PerformClick()
                           UI.Ctl(Of ToolStripItem)(b, "EXIT_WINDOW").PerformClick()
                       End Sub
                   inv.TSB_BUY.PerformClick()
                   UI.Pump()
                   ' 200 x 54.25 = 10,850 with 0.12% = 13.02 is above 10,000; the amount choice
                   ' takes 12.00 as it is; 100 x 54.25 at 0.12% (6.51) takes the minimum, 12.00.
                   Assert.Equal({"13.02|10,863.02|False|الرصيد لا يغطي قيمة الشراء", "12.00|5,437.00|True", "12.00|5,437.00|True"}, seen)
                   Assert.Equal("4,563.00", inv.lv_InvAcc.Items(0).SubItems(4).Text)
                   Dim row As ListViewItem = inv.lv_myArrows.Items(0)
                   Assert.Equal("1010|الرياض|100", row.SubItems(1).Text & "|" & row.SubItems(2).Text & "|" & row.SubItems(3).Text)
                   ' Market value 5,425.00 less 12.00 to sell, against a cost of 5,437.00.
                   Assert.Equal("(24.00)", row.SubItems(12).Text)
                   Assert.Equal(Color.Red, row.SubItems(1).ForeColor)
                   Assert.Empty(UI.Messages)
               End Sub)
    End Sub

    ''' <summary>
    ''' A sale above the shares held is refused; a partial sale leaves the in-hand quantity, its
    ''' cost and profit, and raises the buying power; an edit and a delete of the sale follow, and a
    ''' failed edit is reported.
    ''' </summary>
    <Fact>
    Public Sub SellEditAndDeleteASale()
        UI.Run(Sub()
                   Dim main As frmArrows = Nothing
                   Dim inv As ucInvest = Portfolio(main)
                   Buy(inv, "1010", "100", "50")
                   UI.Handlers(GetType(frmSale)) =
                       Sub(f)
                           Dim s As frmSale = CType(f, frmSale)
                           PickHolding(s, "1010")
                           Assert.Equal("100", s.TXT_QTY.Text)
                           s.TXT_QTY.Text = "150"
                           s.TXT_PRICE.Text = "60"
                           s.BTN_SAVE.PerformClick()
                           s.TXT_QTY.Text = "40"
                           s.BTN_SAVE.PerformClick()
                           ' A second sale without clicking the holding again is held to the 60 left.
                           s.TXT_QTY.Text = "70"
                           s.TXT_PRICE.Text = "60"
                           s.BTN_SAVE.PerformClick()
                           s.btnExit.PerformClick()
                       End Sub
                   inv.TSB_SALE.PerformClick()
                   UI.Pump()
                   Assert.Equal({"عدد الأسهم المملوكه 100 فقط، الرجاء أدخال رقم يساوي أو أقل من عدد الأسهم المملوكه...", "لقد تمت عملية البيع بنجاح...",
                                 "عدد الأسهم المملوكه 60 فقط، الرجاء أدخال رقم يساوي أو أقل من عدد الأسهم المملوكه..."}, UI.Messages)
                   ' Held 60 at 50 with 60% of the 12.00 buy commission; sold 40 x 60 less 12.00.
                   Assert.Equal(60D, Figure("SELECT CI_INHAND_QTY FROM Q_MYARROWS"))
                   Assert.Equal(3007.2D, Figure("SELECT CUR_BUY_TOTAL FROM Q_MYARROWS"))
                   Assert.Equal(2388D, Figure("SELECT SI_SAL2_TOTAL FROM Q_MYARROWS"))
                   ' 60 x 54.25 = 3,255.00 less 12.00 to sell, less the cost 3,007.20.
                   Assert.Equal(235.8D, Figure("SELECT CI_PROFIT_LOSS FROM Q_MYARROWS"))
                   ' 10,000 - 5,012.00 + 2,388.00
                   Assert.Equal("7,376.00", inv.lv_InvAcc.Items(0).SubItems(4).Text)
                   Assert.Equal("60", inv.lv_myArrows.Items(0).SubItems(3).Text)

                   UI.Messages.Clear()
                   Dim salesAfterDelete As Integer = -1
                   UI.Handlers(GetType(frmSale)) =
                       Sub(f)
                           Dim s As frmSale = CType(f, frmSale)
                           PickHolding(s, "1010")
                           UI.ClickRow(s.LV_SALE, 0)
                           s.BTN_EDIT.PerformClick()
                           s.TXT_QTY.Text = "50"
                           s.BTN_SAVE.PerformClick()
                           PickHolding(s, "1010")
                           UI.ClickRow(s.LV_SALE, 0)
                           s.BTN_EDIT.PerformClick()
                           Call New db(sbModule.curDB).ExecuteStatement("CREATE TRIGGER T_NO_EDIT BEFORE UPDATE ON T_XSALINFO BEGIN SELECT RAISE(ABORT, 'read only'); END")
                           s.TXT_QTY.Text = "30"
                           s.BTN_SAVE.PerformClick()
                           Call New db(sbModule.curDB).ExecuteStatement("DROP TRIGGER T_NO_EDIT")
                           PickHolding(s, "1010")
                           UI.ClickRow(s.LV_SALE, 0)
                           s.BTN_DELETE.PerformClick()
                           salesAfterDelete = s.LV_SALE.Items.Count
                           s.btnExit.PerformClick()
                       End Sub
                   inv.TSB_SALE.PerformClick()
                   UI.Pump()
                   Assert.Equal({"لقد تمت عملية البيع بنجاح...", "خطأ في أدخال البيانات، الرجاء تعديل الخطأ ثم المحاوله من جديد"}, UI.Messages)
                   Assert.Equal(0L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_XSALINFO")))
                   Assert.Equal(0, salesAfterDelete)
                   Assert.Equal("100", inv.lv_myArrows.Items(0).SubItems(3).Text)
                   Assert.Equal("4,988.00", inv.lv_InvAcc.Items(0).SubItems(4).Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Deleting a purchase (answered Yes) deletes its sales too and restores the buying power; when
    ''' its sales cannot be deleted, the purchase stays and the failure is shown.
    ''' </summary>
    <Fact>
    Public Sub DeleteAPurchaseWithItsSales()
        UI.Run(Sub()
                   Dim main As frmArrows = Nothing
                   Dim inv As ucInvest = Portfolio(main)
                   Buy(inv, "1010", "100", "50")
                   Sell(inv, "1010", "40", "60")
                   Call New db(sbModule.curDB).ExecuteStatement("CREATE TRIGGER T_KEEP BEFORE DELETE ON T_XSALINFO BEGIN SELECT RAISE(ABORT, 'read only'); END")
                   UI.ClickRow(inv.lv_myArrows, 0)
                   UI.Answers.Enqueue(DialogResult.Yes)
                   inv.TSB_DELETE.PerformClick()
                   Assert.Equal("خطأ في أدخال البيانات، الرجاء تعديل الخطأ ثم المحاوله من جديد", UI.Messages.Last())
                   Assert.Equal(1L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_XBUYINFO")))
                   Call New db(sbModule.curDB).ExecuteStatement("DROP TRIGGER T_KEEP")
                   UI.ClickRow(inv.lv_myArrows, 0)
                   UI.Answers.Enqueue(DialogResult.Yes)
                   inv.TSB_DELETE.PerformClick()
                   Assert.Equal("هل تريد حذف عملية البيع ؟", UI.Messages.Last())
                   Assert.Equal(0L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_XBUYINFO")) + CLng(UI.Scalar("SELECT COUNT(*) FROM T_XSALINFO")))
                   Assert.Equal(0, inv.lv_myArrows.Items.Count)
                   Assert.Equal(10000D, Figure("SELECT ACC_BALANCE FROM Q_BALANCE"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Holdings still held or all of them; a purchase's details and its sales on the second tab
    ''' (the account number, and totals of 0.00 for a purchase without sales); the all-holdings tab
    ''' with its summary figures.
    ''' </summary>
    <Fact>
    Public Sub HoldingsDetailsAndSummaryFigures()
        UI.Run(Sub()
                   Dim main As frmArrows = Nothing
                   Dim inv As ucInvest = Portfolio(main)
                   Buy(inv, "1010", "100", "50")
                   Buy(inv, "1020", "10", "30")
                   Sell(inv, "1020", "10", "35")
                   Assert.Equal(1, inv.lv_myArrows.Items.Count)
                   inv.chk_ALLARROWS.Checked = True
                   UI.Pump()
                   Assert.Equal(2, inv.lv_myArrows.Items.Count)

                   UI.ClickRow(inv.lv_myArrows, 1)
                   inv.TAB_ACC.SelectedIndex = 1
                   UI.Pump()
                   Assert.Equal("P1(الرياض)", inv.Ztxt_AccNum.Text)
                   Assert.Equal(1, inv.LV_SALES.Items.Count)
                   ' 10 x 35 = 350.00, less the 12.00 minimum commission.
                   Assert.Equal("350.00|338.00", inv.txt_totalAmt.Text & "|" & inv.txt_NetAmt.Text)
                   inv.TAB_ACC.SelectedIndex = 0
                   UI.ClickRow(inv.lv_myArrows, 0)
                   inv.TAB_ACC.SelectedIndex = 1
                   UI.Pump()
                   Assert.Equal("0.00|0.00", inv.txt_totalAmt.Text & "|" & inv.txt_NetAmt.Text)

                   inv.tab_invest.SelectedIndex = 1
                   UI.Pump()
                   Assert.Equal(1, UI.Ctl(Of ListView)(inv, "lv_AllArrows").Items.Count)
                   ' Invested 10,000; cash 10,000 - 5,012 - 312 + 338 = 5,014; held 100 of 1010
                   ' cost 5,012, market 5,425, profit 5,425 - 12 - 5,012 = 401.
                   Assert.Equal({"10,000.00", "5,014.00", "401.00", "5,012.00", "5,425.00"},
                                {inv.XTXT_ORIG_BALANCE.Text, inv.XTXT_LAST_BALANCE.Text, inv.XTXT_PROFITLOSS_AMT.Text,
                                 inv.XTXT_CURINVEST_AMT.Text, inv.XTXT_CURINVEST_MARKET_AMT.Text})
                   ' Both over the shares still held: (5,425 - 5,012) / 5,425.
                   Assert.Equal({"7.61%", "7.61%"}, {inv.XTXT_PROFITLOSS_RATE.Text, inv.XTXT_CURINV_PROFLOSS.Text})
                   Assert.Equal({"لقد تمت عملية البيع بنجاح..."}, UI.Messages)

                   ' A failing query is shown, and the account list is not left frozen.
                   Call New db(sbModule.curDB).ExecuteStatement("DROP VIEW Q_BALANCE")
                   inv = UI.Screen(Of ucInvest)(main, 4)
                   Assert.Contains(UI.Messages, Function(m) m.Contains("Q_BALANCE"))
                   Assert.False(UI.Updating(inv.lv_InvAcc))
               End Sub)
    End Sub

    ''' <summary>
    ''' The history screen lists the last prices; btnDisplay a day's prices by sector, or says a day
    ''' has none; the second tab a company's history or a sector's day, and again lists after a day
    ''' without prices.
    ''' </summary>
    <Fact>
    Public Sub PriceHistoryByDayCompanyAndSector()
        UI.Run(Sub()
                   Dim main As frmArrows = UI.Main()
                   UI.LoadPrices(main)
                   Dim h As ucHistory = UI.Screen(Of ucHistory)(main, 3)
                   Assert.Equal({"|البنوك", "1010|الرياض", "1020|الجزيرة", "|الاسمنت", "3020|اسمنت اليمامة"},
                                h.lv_Arrows.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray())
                   Assert.Equal(Color.Red, h.lv_Arrows.Items(1).ForeColor)
                   h.dtp_date.Value = New Date(2026, 12, 14)
                   h.btnDisplay.PerformClick()
                   Assert.StartsWith("لا يوجد بيانات للأسعار في هذا التاريخ 12/14/2026", UI.Messages.Single())
                   h.dtp_date.Value = New Date(2026, 12, 15)
                   h.btnDisplay.PerformClick()
                   Assert.Equal(5, h.lv_Arrows.Items.Count)

                   UI.ClickRow(h.lv_Arrows, 1)
                   h.tab_history.SelectedIndex = 1
                   UI.Pump()
                   Assert.Equal("54.25", h.lv_Company.Items.Cast(Of ListViewItem).Single().SubItems(1).Text)

                   h.tab_history.SelectedIndex = 0
                   UI.ClickRow(h.lv_Arrows, 3)
                   h.dtp_date.Value = New Date(2026, 12, 14)
                   h.tab_history.SelectedIndex = 1
                   UI.Pump()
                   Assert.Equal(2, UI.Messages.Count)
                   ' The list is not left frozen by the day without prices.
                   Assert.False(UI.Updating(h.lv_Company))
                   h.tab_history.SelectedIndex = 0
                   h.dtp_date.Value = New Date(2026, 12, 15)
                   h.tab_history.SelectedIndex = 1
                   UI.Pump()
                   Assert.Equal({"|الاسمنت", "3020|اسمنت اليمامة"},
                                h.lv_Company.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray())
               End Sub)
    End Sub

    ''' <summary>
    ''' The exports print the list's cells through the Excel stand-in; an empty list gets the
    ''' program's message.
    ''' </summary>
    <Fact>
    Public Sub ExportListsToExcel()
        Dim out As New StringWriter
        Dim console As TextWriter = System.Console.Out
        Try
            UI.Run(Sub()
                       Dim main As frmArrows = Nothing
                       Dim inv As ucInvest = Portfolio(main)
                       inv.TSB_TOEXCEL.PerformClick()
                       Assert.Equal({"لا يوجد بيانات للتحويل"}, UI.Messages)
                       Buy(inv, "1010", "100", "50")
                       System.Console.SetOut(out)
                       inv.TSB_TOEXCEL.PerformClick()
                       inv.tab_invest.SelectedIndex = 1
                       UI.Pump()
                       inv.BTN_TOEXCEL.PerformClick()
                       UI.Screen(Of ucHistory)(main, 3).Button1.PerformClick()
                       System.Console.SetOut(console)
                   End Sub)
        Finally
            System.Console.SetOut(console)
        End Try
        Dim cells() As String = out.ToString().Split({vbLf, vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Both portfolio lists, then the history list with its sector rows.
        Assert.Equal(2, cells.Count(Function(c) c = "المحفظه!B2=1010"))
        Assert.Contains("المحفظه!C2=الرياض", cells)
        Assert.Contains("المحفظه!B2=البنوك", cells)
        Assert.Contains("المحفظه!B6=اسمنت اليمامة", cells)
    End Sub
End Class
