''' <summary>The accounts screen (ucAccounts) and the account form (frmACC_ADD).</summary>
Public Class AccountsTests
    ''' <summary>
    ''' Pairs column 1 (account number) with column 4 (balance as shown, e.g. 1,500.00) for each row
    ''' in list order, so each assert checks order, formatting and amounts at once.
    ''' </summary>
    Private Shared Function Balances(ByVal uc As ucAccounts) As String()
        Return uc.LV_ACCOUNTS.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & "=" & i.SubItems(4).Text).ToArray()
    End Function

    ''' <summary>
    ''' The account form refuses a missing account number and a balance that is not a number, adds
    ''' a bank and a portfolio account, and shows and edits one with its opening date as saved, the
    ''' opening date too.
    ''' </summary>
    <Fact>
    Public Sub AccountFormAddsAndEditsAccountsWithItsChecks()
        UI.Run(Sub()
                   Dim uc As ucAccounts = UI.Screen(Of ucAccounts)(UI.Main(), 6)
                   Dim shown As Date
                   ' The handler is set before TSB_ACCOUNTS is clicked, because it is what fills
                   ' in frmACC_ADD once that form is shown; it runs the whole session and ends by
                   ' closing the form with TS_EXITWIN.
                   UI.Handlers(GetType(frmACC_ADD)) =
                       Sub(f)
                           Dim a As frmACC_ADD = CType(f, frmACC_ADD)
                           UI.Ctl(Of ToolStripItem)(a, "TS_ADDRECORD").PerformClick()
                           a.TXT_BALANCE.Text = "100"
                           UI.Ctl(Of ToolStripItem)(a, "TS_SAVERECORD").PerformClick()
                           a.txt_ACC_NUM.Text = "A1"
                           a.TXT_BALANCE.Text = "abc"
                           UI.Ctl(Of ToolStripItem)(a, "TS_SAVERECORD").PerformClick()
                           a.TXT_BALANCE.Text = "5000"
                           a.txt_date.Value = New Date(2026, 11, 5)
                           ' This save succeeds without a message, so A1 now exists with 5000 and
                           ' the opening date 2026-11-05.
                           UI.Ctl(Of ToolStripItem)(a, "TS_SAVERECORD").PerformClick()
                           UI.Ctl(Of ToolStripItem)(a, "TS_ADDRECORD").PerformClick()
                           a.DDL_ACC_TYPE.SelectedValue = "4"
                           a.txt_ACC_NUM.Text = "P1"
                           a.TXT_BALANCE.Text = "20000"
                           UI.Ctl(Of ToolStripItem)(a, "TS_SAVERECORD").PerformClick()
                           ' Clicking the first row loads A1 back into the form, and its date is
                           ' kept to prove that the saved opening date reads back unchanged.
                           UI.ClickRow(a.LV_ACCS, 0)
                           shown = a.txt_date.Value
                           a.txt_ACC_NUM.Text = "A2"
                           a.txt_date.Value = New Date(2026, 11, 20)
                           ' Renaming to A2 with a new date edits A1 in place, since the balances
                           ' below list A2 and P1 and no A1.
                           UI.Ctl(Of ToolStripItem)(a, "TS_SAVERECORD").PerformClick()
                           a.TS_EXITWIN.PerformClick()
                       End Sub
                   uc.TSB_ACCOUNTS.PerformClick()
                   UI.Pump()
                   ' Exactly two messages, so none of the successful saves showed one.
                   Assert.Equal({"يجب أدخال رقم المحفظه...", "يجب أدخال رقم في خانة الرصيد"}, UI.Messages)
                   Assert.Equal(New Date(2026, 11, 5), shown)
                   Assert.Equal(New Date(2026, 11, 20), CDate(UI.Scalar("SELECT INV_START_DATE FROM T_INV_ACCOUNT WHERE INV_ACC_NUM = 'A2'")))
                   Assert.Equal({"A2=5,000.00", "P1=20,000.00"}, Balances(uc))
                   Assert.Equal("حساب أستثماري - محفظه", uc.LV_ACCOUNTS.Items(1).SubItems(2).Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' A deposit, a withdrawal (refused above the balance) and a transfer in two legs under one
    ''' transfer number; amounts that are not a number or are zero are refused. A transfer whose
    ''' deposit leg fails leaves no withdrawal behind.
    ''' </summary>
    <Fact>
    Public Sub DepositWithdrawalAndTransferChangeTheBalances()
        UI.Run(Sub()
                   ' Each array gives account type, number and opening balance, in the order the
                   ' account form takes them; B1 starts at 1000 and C1 at 0.
                   Dim uc As ucAccounts = UI.AddAccounts(UI.Main(), {"1", "B1", "1000"}, {"2", "C1", "0"})
                   uc.TSB_DEPOSIT.PerformClick()
                   uc.txtd_amount.Text = "abc"
                   uc.TSB_SAVE.PerformClick()
                   ' After abc is refused, 0 is refused with a different message; only 500 is
                   ' saved, giving 1000 + 500 = 1500.
                   uc.txtd_amount.Text = "0"
                   uc.TSB_SAVE.PerformClick()
                   uc.txtd_amount.Text = "500"
                   uc.TSB_SAVE.PerformClick()
                   Assert.Equal({"الرجاء أدخال رقم في خانة المبلغ", "الرجاء أدخال القيمه في خانة المبلغ"}, UI.Messages)
                   Assert.Equal({"B1=1,500.00", "C1=0.00"}, Balances(uc))

                   uc.TSB_WITHDRAWL.PerformClick()
                   uc.txtw_Amount.Text = "2000"
                   ' 2000 is more than the 1500 available, so it is refused and becomes the third
                   ' message.
                   uc.TSB_SAVE.PerformClick()
                   Assert.StartsWith("مبلغ السحب أكبر من الرصيد المتوفر", UI.Messages(2))
                   uc.txtw_Amount.Text = "300"
                   uc.TSB_SAVE.PerformClick()
                   Assert.Equal({"B1=1,200.00", "C1=0.00"}, Balances(uc))

                   uc.TSB_TRANSFER.PerformClick()
                   uc.txtt_Amount.Text = "200"
                   ' The transfer moves 200 from B1 to C1: 1200 - 200 = 1000 and 0 + 200 = 200.
                   uc.TSB_SAVE.PerformClick()
                   Assert.Equal({"B1=1,000.00", "C1=200.00"}, Balances(uc))
                   Assert.Equal(2L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_TRANS WHERE TRNS_TRANS_NUM = 1 AND TRNS_TRANS_STATUS = 'Y'")))
                   Assert.Equal(3, UI.Messages.Count)

                   ' The ledger: the opening row, then each movement with its running balance.
                   Dim ledger = UI.Ctl(Of ListView)(uc, "LV_TRANS").Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(4).Text & "|" & i.SubItems(5).Text & "|" & i.SubItems(7).Text).ToArray()
                   ' Columns 4, 5 and 7 are deposit, withdrawal and running balance, all for B1:
                   ' 1000, then +500, -300 and the transfer's -200 leg; C1's leg is not in this
                   ' list.
                   Assert.Equal({"1,000.00|0|1,000.00", "500.00|0|1,500.00", "0|300.00|1,200.00", "0|200.00|1,000.00"}, ledger)

                   ' The trigger aborts every insert of type 1, which the next transfer needs for
                   ' its deposit leg, so that leg fails on purpose.
                   Call New db(sbModule.curDB).ExecuteStatement("CREATE TRIGGER T_NO_IN BEFORE INSERT ON T_TRANS WHEN NEW.TRNS_TYPE = '1' BEGIN SELECT RAISE(ABORT, 'read only'); END")
                   uc.TSB_TRANSFER.PerformClick()
                   uc.txtt_Amount.Text = "100"
                   uc.TSB_SAVE.PerformClick()
                   Assert.Contains("read only", UI.Messages(3))
                   ' Only the first transfer's two rows still have status Y, so the failed
                   ' transfer's withdrawal leg did not stay.
                   Assert.Equal(2L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_TRANS WHERE TRNS_TRANS_STATUS = 'Y'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' Edits a deposit (its date read back as the ledger shows it), refuses a withdrawal edited
    ''' above the balance, and edits and deletes a transfer's two legs together.
    ''' </summary>
    <Fact>
    Public Sub EditAndDeleteTransactions()
        UI.Run(Sub()
                   Dim uc As ucAccounts = UI.AddAccounts(UI.Main(), {"1", "B1", "1000"}, {"2", "C1", "0"})
                   Dim ledger As ListView = UI.Ctl(Of ListView)(uc, "LV_TRANS")
                   uc.TSB_DEPOSIT.PerformClick()
                   uc.txtd_date.Value = New Date(2026, 11, 5)
                   uc.txtd_amount.Text = "500"
                   uc.TSB_SAVE.PerformClick()
                   ' Row 0 is the opening row, so row 1 is the deposit just made.
                   UI.ClickRow(ledger, 1)
                   uc.TSB_EDIT.PerformClick()
                   Assert.Equal(New Date(2026, 11, 5), uc.txtd_date.Value)
                   uc.txtd_amount.Text = "700"
                   ' 700 replaces 500 rather than adding to it: 1000 + 700 = 1700.
                   uc.TSB_SAVE.PerformClick()
                   Assert.Equal({"B1=1,700.00", "C1=0.00"}, Balances(uc))

                   uc.TSB_WITHDRAWL.PerformClick()
                   uc.txtw_Amount.Text = "200"
                   uc.TSB_SAVE.PerformClick()
                   UI.ClickRow(ledger, 2)
                   uc.TSB_EDIT.PerformClick()
                   uc.txtw_Amount.Text = "2000"
                   ' After the withdrawal of 200 the balance is 1500, and 2000 exceeds it, so the
                   ' edit is refused and the 200 stays.
                   uc.TSB_SAVE.PerformClick()
                   Assert.Equal(1, UI.Messages.Count)
                   Assert.StartsWith("مبلغ السحب أكبر من الرصيد المتوفر", UI.Messages(0))
                   Assert.Equal({"B1=1,500.00", "C1=0.00"}, Balances(uc))

                   uc.TSB_TRANSFER.PerformClick()
                   uc.txtt_Amount.Text = "300"
                   uc.TSB_SAVE.PerformClick()
                   UI.ClickRow(ledger, 3)
                   uc.TSB_EDIT.PerformClick()
                   uc.txtt_Amount.Text = "400"
                   ' Editing to 400 changes both legs: B1 goes from 1500 to 1100 and C1 gets 400.
                   uc.TSB_SAVE.PerformClick()
                   Assert.Equal({"B1=1,100.00", "C1=400.00"}, Balances(uc))

                   UI.ClickRow(ledger, 3)
                   ' Deleting the transfer row removes both legs, restoring 1500 and 0, and leaves
                   ' no row with status Y.
                   uc.TSB_DELETE.PerformClick()
                   Assert.Equal("لقد تم حذف المعامله بنجاح", UI.Messages.Last())
                   Assert.Equal({"B1=1,500.00", "C1=0.00"}, Balances(uc))
                   Assert.Equal(0L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_TRANS WHERE TRNS_TRANS_STATUS = 'Y'")))
               End Sub)
    End Sub

    ''' <summary>The opening row and a share buy can be neither edited nor deleted.</summary>
    <Fact>
    Public Sub OpeningRowAndShareTradesAreRefused()
        UI.Run(Sub()
                   Dim main As frmArrows = UI.Main()
                   UI.AddAccounts(main, {"4", "P1", "1000"})
                   ' A share buy is written straight to the table, with its date as a Jet #
                   ' literal, so the ledger shows a trade row after the opening row.
                   Call New db(sbModule.curDB).ExecuteStatement("INSERT INTO T_XBUYINFO (BUY_INV_SEQ, BUY_DATE, BUY_COMP_CD, BUY_QTY, BUY_PRICE, BUY_RATE, BUY_RATE_NETBANK) VALUES (1, #12/14/2026#, '1010', 10, 20, 5, '3')")
                   Dim uc As ucAccounts = UI.Screen(Of ucAccounts)(main, 6)
                   Dim ledger As ListView = UI.Ctl(Of ListView)(uc, "LV_TRANS")
                   ' 795 is 1000 less 205, which equals 10 × 20 plus the 5 in BUY_RATE.
                   Assert.Equal("795.00", ledger.Items(1).SubItems(7).Text)
                   For Each row As Integer In {0, 1}
                       UI.ClickRow(ledger, row)
                       uc.TSB_EDIT.PerformClick()
                       ' Edit, then delete, on each row, so the messages come in the order opening
                       ' edit, opening delete, trade edit, trade delete.
                       uc.TSB_DELETE.PerformClick()
                   Next
                   Assert.Equal({"غير ممكن تعديل معاملة فتح الحساب", "غير ممكن حذف معاملة فتح الحساب",
                                 "غير ممكن تعديل عمليات شراء أو بيع الأسهم", "غير ممكن حذف عمليات شراء أو بيع الأسهم"}, UI.Messages)
                   Assert.Equal(1L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_XBUYINFO")))
               End Sub)
    End Sub

    ''' <summary>A failing query, or a transaction that cannot be read, is shown to the user.</summary>
    <Fact>
    Public Sub DatabaseFailureIsShown()
        UI.Run(Sub()
                   Dim main As frmArrows = UI.Main()
                   Dim uc As ucAccounts = UI.AddAccounts(main, {"1", "B1", "100"})
                   ' This row has only a date, an account and an amount; the screen fails to read
                   ' it when the account is clicked, which gives one message.
                   Call New db(sbModule.curDB).ExecuteStatement("INSERT INTO T_TRANS (TRNS_DT, TRNS_ACC_CD, TRNS_AMOUNT) VALUES (#12/14/2026#, 1, 50)")
                   UI.ClickRow(uc.LV_ACCOUNTS, 0)
                   Assert.Single(UI.Messages)
                   ' With the view dropped, building the accounts screen again fails, and the
                   ' message names the view.
                   Call New db(sbModule.curDB).ExecuteStatement("DROP VIEW Q_ACCOUNTS_TRANS")
                   UI.AddAccounts(main, {"1", "B1", "100"})
                   Assert.Contains(UI.Messages, Function(m) m.Contains("Q_ACCOUNTS_TRANS"))
               End Sub)
    End Sub
End Class
