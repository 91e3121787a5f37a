Imports System.IO

''' <summary>The load screen (ucLoadStocks) against the stand-in exchange site and a saved page.</summary>
Public Class LoadStocksTests
    ''' <summary>
    ''' The saved page that UnreadablePageLeavesTheLoadButtonsOn overwrites and then restores, so
    ''' every other test sees its original prices.
    ''' </summary>
    Private Shared ReadOnly Page As String = UI.Page

    <Fact>
    Public Sub LoadListsThePageAndSavesSectorsCompaniesAndPrices()
        UI.StartSite()
        UI.Run(Sub()
                   Dim uc As ucLoadStocks = UI.Screen(Of ucLoadStocks)(UI.Main(), 2)
                   uc.btnLoad.PerformClick()
                   Assert.Empty(UI.Messages)
                   ' Each row becomes "code|name". Sector header rows have an empty code, so
                   ' sectors and their companies come out interleaved in page order.
                   Dim rows = uc.lv_Arrows.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & i.SubItems(1).Text).ToArray()
                   Assert.Equal({"|البنوك", "1010|الرياض", "1020|الجزيرة", "|الاسمنت", "3020|اسمنت اليمامة"}, rows)
                   ' Row 1 (1010) is red and row 2 (1020) is green; 1010 is the falling share
                   ' whose rate is checked as -0.91 below.
                   Assert.Equal(Color.Red, uc.lv_Arrows.Items(1).ForeColor)
                   Assert.Equal(Color.Green, uc.lv_Arrows.Items(2).ForeColor)
                   Assert.Equal("54.25", uc.lv_Arrows.Items(1).SubItems(2).Text)
                   Assert.Equal("7,845.20", uc.txtIndex.Text)
                   Assert.Equal("12/15/2026", uc.txtDate.Text)
                   Assert.Equal(2L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_SECTORS")))
                   Assert.Equal("الاسمنت", UI.Scalar("SELECT SEC_NAME FROM T_SECTORS WHERE SEC_SEQ = 2"))
                   Assert.Equal(2L, CLng(UI.Scalar("SELECT COMP_SEC_SEQ FROM T_COMPANY WHERE COMP_CODE = '3020'")))
                   ' There are three price rows for the page's date, one for each company; the two
                   ' sector rows save no prices.
                   Assert.Equal(3L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_DAILY_PRICES WHERE PRC_DATE = #12/15/2026#")))
                   ' A falling share's change rate is saved negative.
                   Assert.Equal(-0.91D, CDec(UI.Scalar("SELECT PRC_CHNG_RATE FROM T_DAILY_PRICES WHERE PRC_COMP_CODE = '1010'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' A second load of the same day asks first: No keeps the saved prices, Yes replaces them.
    ''' Sectors and companies already saved are not saved again, and keep their numbers.
    ''' </summary>
    <Fact>
    Public Sub SecondLoadAsksBeforeReplacingTheDay()
        UI.StartSite()
        UI.Run(Sub()
                   Dim uc As ucLoadStocks = UI.Screen(Of ucLoadStocks)(UI.Main(), 2)
                   uc.btnLoad.PerformClick()
                   Dim db As New db(sbModule.curDB)
                   ' Setting every PRC_LAST to 1 makes a replacement visible: No must keep all
                   ' three rows at 1, and Yes must bring 1010 back to 54.25.
                   db.ExecuteStatement("UPDATE T_DAILY_PRICES SET PRC_LAST = 1")

                   ' UI.Answers holds the reply for the next confirmation box. Without a queued
                   ' answer, the second load would not know what to do.
                   UI.Answers.Enqueue(DialogResult.No)
                   uc.btnLoad.PerformClick()
                   Assert.Equal({"لقد تم تحديث بيانات الأسعار سابقا، هل تريد مواصلة التحديث الآن؟"}, UI.Messages)
                   Assert.Equal(3L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_DAILY_PRICES WHERE PRC_LAST = 1")))

                   UI.Answers.Enqueue(DialogResult.Yes)
                   uc.btnLoad.PerformClick()
                   Assert.Equal(2, UI.Messages.Count)
                   ' Yes replaces the day's rows instead of adding to them, so there are still
                   ' three and not six.
                   Assert.Equal(3L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_DAILY_PRICES")))
                   Assert.Equal(54.25D, CDec(UI.Scalar("SELECT PRC_LAST FROM T_DAILY_PRICES WHERE PRC_COMP_CODE = '1010'")))

                   Assert.Equal(2L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_SECTORS")))
                   ' COMP_SEQ counts within a sector: 1010 and 1020 in the banks sector get 1 and
                   ' 2, and 3020, first in cement, gets 1. This shows the second load did not
                   ' renumber them.
                   Assert.Equal("1,2,1", String.Join(",", {"1010", "1020", "3020"}.Select(Function(c) UI.Scalar("SELECT COMP_SEQ FROM T_COMPANY WHERE COMP_CODE = '" & c & "'").ToString())))
               End Sub)
    End Sub

    ''' <summary>A page that cannot be read leaves both load buttons on for another try.</summary>
    <Fact>
    Public Sub UnreadablePageLeavesTheLoadButtonsOn()
        UI.StartSite()
        ' The good bytes are kept so the Finally block can restore the page even when an assertion
        ' fails.
        Dim good() As Byte = File.ReadAllBytes(Page)
        Try
            ' The page holds only the index label and no price table, so reading it throws inside
            ' the click.
            File.WriteAllText(Page, "<html><body><table><tr><td>المؤشر العام</td></tr></table></body></html>")
            UI.Run(Sub()
                       Dim uc As ucLoadStocks = UI.Screen(Of ucLoadStocks)(UI.Main(), 2)
                       Assert.ThrowsAny(Of Exception)(Sub() uc.btnLoad.PerformClick())
                       ' After the failure, both buttons must still be enabled so the user can try
                       ' again.
                       Assert.True(uc.btnLoad.Enabled And uc.btnLoadFile.Enabled)
                   End Sub)
        Finally
            File.WriteAllBytes(Page, good)
        End Try
    End Sub

    ''' <summary>A saved page gives the same list and index, and nothing is saved.</summary>
    <Fact>
    Public Sub LoadFileListsASavedPageWithoutSaving()
        UI.Run(Sub()
                   Dim uc As ucLoadStocks = UI.Screen(Of ucLoadStocks)(UI.Main(), 2)
                   ' UI.ChooseFile sets the path that the next file dialog returns, here the saved
                   ' page.
                   UI.ChooseFile(Page)
                   uc.btnLoadFile.PerformClick()
                   Assert.Empty(UI.Messages)
                   Assert.Equal(5, uc.lv_Arrows.Items.Count)
                   Assert.Equal("اسمنت اليمامة", uc.lv_Arrows.Items(4).SubItems(1).Text)
                   Assert.Equal("7,845.20", uc.txtIndex.Text)
                   ' Zero price rows shows that loading from a file lists the prices without
                   ' saving them.
                   Assert.Equal(0L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_DAILY_PRICES")))
               End Sub)
    End Sub

    ''' <summary>
    ''' MetaStock writes MetaStock_yyyyMMdd.txt, a line a company with open, high, low, close and
    ''' volume; with an empty list it says there is nothing to convert.
    ''' </summary>
    <Fact>
    Public Sub MetaStockWritesOneLineACompany()
        UI.Run(Sub()
                   Dim uc As ucLoadStocks = UI.Screen(Of ucLoadStocks)(UI.Main(), 2)
                   ' Clicked before anything is listed, so the only result is the
                   ' nothing-to-convert message.
                   uc.btnMetaStock.PerformClick()
                   Assert.Equal({"لايوجد بيانات للتحويل"}, UI.Messages)

                   UI.ChooseFile(Page)
                   uc.btnLoadFile.PerformClick()
                   ' A fresh GUID folder keeps runs apart; the file name uses the page's date in
                   ' yyyyMMdd form.
                   Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "MetaStock_20261215.txt")
                   Directory.CreateDirectory(Path.GetDirectoryName(file))
                   UI.ChooseFile(file)
                   uc.btnMetaStock.PerformClick()
                   ' Each line is code, D, yyyyMMdd date, open, high, low, close and volume. 1010
                   ' closes at 54.25, the listed price, and sector rows write no line.
                   Assert.Equal({"1010,D,20261215,54.75,55.00,54.00,54.25,2400000",
                                 "1020,D,20261215,30.50,31.25,30.40,31.10,1100500",
                                 "3020,D,20261215,86.75,88.50,86.50,88.00,95300"}, IO.File.ReadAllLines(file))
               End Sub)
    End Sub
End Class
