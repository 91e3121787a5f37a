Imports System.IO
Imports System.Threading

''' <summary>Categories, the home page with Delete data, the licence dialog and the browser screen.</summary>
Public Class ScreensTests
    ''' <summary>
    ''' Beside the seeded main categories, a main category and a sub category under one are added
    ''' and the sub category edited; the accounts screen then lists the income ones (Q_CAT). They are
    ''' saved on a day-first system with today's date; a new one, chosen main and then sub again,
    ''' goes under a main category with no budget of its own.
    ''' </summary>
    <Fact>
    Public Sub CategoriesAreAddedAndEdited()
        UI.Run(Sub()
                   Dim main As frmArrows = UI.Main()
                   Dim subReady As Boolean
                   UI.Handlers(GetType(frmCategory)) =
                       Sub(f)
                           Dim c As frmCategory = CType(f, frmCategory)
                           Dim save As ToolStripItem = UI.Ctl(Of ToolStripItem)(c, "SAVE_RECORD")
                           Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                           c.ADD_RECORD.PerformClick()
                           c.rb_mainCategory.Checked = True
                           c.ddl_CAT_DESC.Text = "استثمار"
                           c.ddl_CAT_TYPE.SelectedValue = "1"
                           save.PerformClick()
                           c.lv_cat.Items(0).Selected = True
                           c.ADD_RECORD.PerformClick()
                           c.txt_CAT_SUBDESC.Text = "راتب شهري"
                           c.txt_CAT_BUDGET.Text = "5000"
                           save.PerformClick()
                           c.lv_cat.Items(1).Selected = True
                           c.txt_CAT_SUBDESC.Text = "راتب"
                           save.PerformClick()
                           c.lv_cat.Items(1).Selected = True
                           c.ADD_RECORD.PerformClick()
                           c.rb_mainCategory.Checked = True
                           c.rb_subCategory.Checked = True
                           subReady = c.txt_CAT_SUBDESC.Enabled And c.ddl_CAT_DESC.DropDownStyle = ComboBoxStyle.DropDownList
                           c.txt_CAT_SUBDESC.Text = "مكافأة"
                           save.PerformClick()
                           Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                           UI.Ctl(Of ToolStripItem)(c, "EXIT_WINDOW").PerformClick()
                       End Sub
                   main.updateMain(7)
                   Assert.Equal("1", UI.Scalar("SELECT CAT_TYPE FROM T_CATEGORY WHERE CAT_DESC = 'استثمار' AND CAT_PARENT = 0"))
                   Assert.Equal("راتب", UI.Scalar("SELECT CAT_DESC FROM T_CATEGORY WHERE CAT_PARENT = 1"))
                   Assert.Equal(5000D, CDec(UI.Scalar("SELECT CAT_BUDGET FROM T_CATEGORY WHERE CAT_DESC = 'راتب'")))
                   Assert.Equal(Today, CDate(UI.Scalar("SELECT CAT_EDIT_DT FROM T_CATEGORY WHERE CAT_DESC = 'استثمار'")))
                   Assert.True(subReady)
                   Assert.Equal("0|0", String.Join("|", UI.Scalar("SELECT CAT_BUDGET FROM T_CATEGORY WHERE CAT_DESC = 'مكافأة'"), UI.Scalar("SELECT COUNT(*) FROM T_CATEGORY WHERE CAT_DESC = 'مكافأة' AND CAT_PARENT = 0")))
                   Dim uc As ucAccounts = UI.AddAccounts(main, {"1", "B1", "100"})
                   Assert.Equal({"استثمار", "دخل", "راتب", "مكافأة"}, uc.ddld_cat.Items.Cast(Of Object).Select(Function(i) uc.ddld_cat.GetItemText(i)).ToArray())
                   Assert.Empty(UI.Messages)
               End Sub)
    End Sub

    ''' <summary>
    ''' The home page carries the release date and version of T_APPCONFIG; Delete data empties the
    ''' ticked tables only.
    ''' </summary>
    <Fact>
    Public Sub HomePageAndDeleteData()
        UI.Run(Sub()
                   Dim main As frmArrows = UI.Main()
                   Dim accounts As ucAccounts = UI.AddAccounts(main, {"1", "B1", "100"})
                   accounts.TSB_DEPOSIT.PerformClick()
                   accounts.txtd_amount.Text = "50"
                   accounts.TSB_SAVE.PerformClick()
                   Dim home As ucSAMain = UI.Screen(Of ucSAMain)(main, 1)
                   ' The page goes to a WebBrowser, which has no engine under Mono: read the HTML built for it.
                   Dim html As String = CStr(GetType(ucSAMain).GetMethod("fill_main", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(home, Nothing))
                   Assert.Contains("الأصدار رقم: 1.0", html)
                   Assert.Contains("تاريخ النسخه: 15/12/2026", html)
                   UI.Handlers(GetType(FDeleteData)) =
                       Sub(f)
                           Dim d As FDeleteData = CType(f, FDeleteData)
                           d.chkTrans.Checked = True
                           d.chkAccounts.Checked = False
                           d.Button1.PerformClick()
                           d.btnExit.PerformClick()
                       End Sub
                   ' The designer keeps the button hidden; shown, it opens FDeleteData.
                   home.btnDeleteData.Visible = True
                   home.btnDeleteData.PerformClick()
                   Assert.Equal({"Delete data completed ...."}, UI.Messages)
                   Assert.Equal(0L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_TRANS")))
                   Assert.Equal(1L, CLng(UI.Scalar("SELECT COUNT(*) FROM T_INV_ACCOUNT")))
               End Sub)
    End Sub

    ''' <summary>
    ''' The licence dialog shows the volume identifier ("0" here), refuses a typed key and an empty
    ''' one, and its register and site links start iexplore with their addresses.
    ''' </summary>
    <Fact>
    Public Sub LicenceDialogRefusesKeysAndOpensLinks()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim opened As String = Path.Combine(dir, "opened.txt")
        File.WriteAllText(Path.Combine(dir, "iexplore"), "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(dir, "iexplore")).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & searchPath)
        Try
            UI.Run(Sub()
                       Dim main As frmArrows = UI.Main()
                       Dim volume As String = Nothing
                       UI.Handlers(GetType(ArrowsOk)) =
                           Sub(f)
                               Dim a As ArrowsOk = CType(f, ArrowsOk)
                               volume = a._licensedToText.Text
                               a._keyText.Text = "ABCD-EFGH-1234"
                               a.btnEnterLicense.PerformClick()
                               a._keyText.Text = ""
                               a.btnEnterLicense.PerformClick()
                               For Each link As LinkLabel In {a.lnkRegister, a.lnkSyvoVex}
                                   GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                       Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                               Next
                               a.btnExitForm.PerformClick()
                           End Sub
                       main.updateMain(8)
                       Assert.Equal("0", volume)
                       Assert.Equal({"المفتاح غير صحيح او لم يتم ترخيصه لهدا المستخدم", "المفتاح غير صحيح او لم يتم ترخيصه لهدا المستخدم"}, UI.Messages)
                   End Sub)
            For i As Integer = 1 To 50
                If File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = 2 Then Exit For
                Thread.Sleep(100)
            Next
            Assert.Equal({"-new http://www.syvovex.com/regusers/fregusers.aspx?userkey=0", "-new www.SyvoVex.com"}, File.ReadAllLines(opened).OrderBy(Function(l) l.Length).Reverse())
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

    ''' <summary>
    ''' The browser screen lists the bookmarks of T_URLS, adds and removes tabs (keeping one), and
    ''' opens a typed address in a new tab.
    ''' </summary>
    <Fact>
    Public Sub BrowserListsBookmarksAndManagesTabs()
        UI.Run(Sub()
                   Dim uc As ucBrowser1 = UI.Screen(Of ucBrowser1)(UI.Main(), 5)
                   Assert.Equal(3, uc.DDL_WEBSITES.ComboBox.Items.Count)
                   Assert.Equal("تداول", uc.DDL_WEBSITES.ComboBox.GetItemText(uc.DDL_WEBSITES.ComboBox.Items(0)))
                   uc.TSB_NEWTP.PerformClick()
                   Assert.Equal(2, uc.tabControl1.TabCount)
                   uc.TSB_TP_REMOVE.PerformClick()
                   uc.TSB_TP_REMOVE.PerformClick()
                   Assert.Equal(1, uc.tabControl1.TabCount)
                   uc.TSTXT_ADDRESS.Text = "http://www.tadawul.com.sa/"
                   uc.TSB_GO.PerformClick()
                   Assert.Equal(2, uc.tabControl1.TabCount)
                   Assert.Equal("http://www.tadawul.com.sa/", uc.tabControl1.TabPages(1).Text)
                   Assert.Empty(UI.Messages)
               End Sub)
    End Sub
End Class
