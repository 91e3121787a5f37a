Partial Public Class ucInvest
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tab_invest = New System.Windows.Forms.TabControl
        Me.tp_InvestAcc = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.TAB_ACC = New System.Windows.Forms.TabControl
        Me.TP_1 = New System.Windows.Forms.TabPage
        Me.chk_ALLARROWS = New System.Windows.Forms.CheckBox
        Me.TS_TRANSLIST = New System.Windows.Forms.ToolStrip
        Me.TSB_BUY = New System.Windows.Forms.ToolStripButton
        Me.TSB_SALE = New System.Windows.Forms.ToolStripButton
        Me.TSB_DELETE = New System.Windows.Forms.ToolStripButton
        Me.TSB_TOEXCEL = New System.Windows.Forms.ToolStripButton
        Me.lv_myArrows = New System.Windows.Forms.ListView
        Me.TP_2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txt_NetRate = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_NetAmt = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_totalAmt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Ztxt_sMarket_Price = New System.Windows.Forms.TextBox
        Me.Ztxt_sPRC_LAST = New System.Windows.Forms.TextBox
        Me.Ztxt_sPROFIT_LOSS_PCT = New System.Windows.Forms.TextBox
        Me.Ztxt_sCUR_PROFITLOSS = New System.Windows.Forms.TextBox
        Me.Ztxt_sCUR_RATE_AMT = New System.Windows.Forms.TextBox
        Me.Ztxt_sCUR_BUY_TOTAL = New System.Windows.Forms.TextBox
        Me.Ztxt_sCUR_BUY_RATE_AMT = New System.Windows.Forms.TextBox
        Me.Ztxt_sCUR_BUY_AMT = New System.Windows.Forms.TextBox
        Me.Ztxt_sINHAND_QTY = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Ztxt_sBUY_TOTAL_AMT = New System.Windows.Forms.TextBox
        Me.Ztxt_sBUY_RATE_AMT = New System.Windows.Forms.TextBox
        Me.Ztxt_sBUY_AMT = New System.Windows.Forms.TextBox
        Me.Ztxt_sBUY_PRICE = New System.Windows.Forms.TextBox
        Me.Ztxt_sBUY_QTY = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Ztxt_AccNum = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Ztxt_CompName = New System.Windows.Forms.TextBox
        Me.Ztxt_CompCode = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Ztxt_BuyDate = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.LV_SALES = New System.Windows.Forms.ListView
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnNewAcc = New System.Windows.Forms.LinkLabel
        Me.lv_InvAcc = New System.Windows.Forms.ListView
        Me.tp_allshares = New System.Windows.Forms.TabPage
        Me.TLP1_TAB1_TP2 = New System.Windows.Forms.TableLayoutPanel
        Me.TLP_4 = New System.Windows.Forms.TableLayoutPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.XTXT_ORIG_BALANCE = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.XTXT_CURINVEST_AMT = New System.Windows.Forms.TextBox
        Me.XTXT_CURINVEST_MARKET_AMT = New System.Windows.Forms.TextBox
        Me.XTXT_CURINV_PROFLOSS = New System.Windows.Forms.TextBox
        Me.XTXT_LAST_BALANCE = New System.Windows.Forms.TextBox
        Me.XTXT_PROFITLOSS_AMT = New System.Windows.Forms.TextBox
        Me.XTXT_PROFITLOSS_RATE = New System.Windows.Forms.TextBox
        Me.lv_AllArrows = New System.Windows.Forms.ListView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.BTN_TOEXCEL = New System.Windows.Forms.Button
        Me.ddl_t2Company = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ddl_t2Account = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TLP2_TAB1_TP2 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.tab_invest.SuspendLayout()
        Me.tp_InvestAcc.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TAB_ACC.SuspendLayout()
        Me.TP_1.SuspendLayout()
        Me.TS_TRANSLIST.SuspendLayout()
        Me.TP_2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tp_allshares.SuspendLayout()
        Me.TLP1_TAB1_TP2.SuspendLayout()
        Me.TLP_4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TLP2_TAB1_TP2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tab_invest
        '
        Me.tab_invest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tab_invest.Controls.Add(Me.tp_InvestAcc)
        Me.tab_invest.Controls.Add(Me.tp_allshares)
        Me.tab_invest.Location = New System.Drawing.Point(8, 24)
        Me.tab_invest.Name = "tab_invest"
        Me.tab_invest.RightToLeftLayout = True
        Me.tab_invest.SelectedIndex = 0
        Me.tab_invest.Size = New System.Drawing.Size(868, 575)
        Me.tab_invest.TabIndex = 0
        '
        'tp_InvestAcc
        '
        Me.tp_InvestAcc.BackColor = System.Drawing.Color.Transparent
        Me.tp_InvestAcc.Controls.Add(Me.TableLayoutPanel3)
        Me.tp_InvestAcc.Location = New System.Drawing.Point(4, 23)
        Me.tp_InvestAcc.Name = "tp_InvestAcc"
        Me.tp_InvestAcc.Size = New System.Drawing.Size(860, 548)
        Me.tp_InvestAcc.TabIndex = 0
        Me.tp_InvestAcc.Text = "المحافظ المملوكه"
        Me.tp_InvestAcc.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TAB_ACC, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 190.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(860, 548)
        Me.TableLayoutPanel3.TabIndex = 8
        '
        'TAB_ACC
        '
        Me.TAB_ACC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAB_ACC.Controls.Add(Me.TP_1)
        Me.TAB_ACC.Controls.Add(Me.TP_2)
        Me.TAB_ACC.Location = New System.Drawing.Point(3, 245)
        Me.TAB_ACC.Name = "TAB_ACC"
        Me.TAB_ACC.RightToLeftLayout = True
        Me.TAB_ACC.SelectedIndex = 0
        Me.TAB_ACC.Size = New System.Drawing.Size(854, 259)
        Me.TAB_ACC.TabIndex = 6
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.chk_ALLARROWS)
        Me.TP_1.Controls.Add(Me.TS_TRANSLIST)
        Me.TP_1.Controls.Add(Me.lv_myArrows)
        Me.TP_1.Location = New System.Drawing.Point(4, 23)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(846, 232)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "بيانات البيع و الشراء"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'chk_ALLARROWS
        '
        Me.chk_ALLARROWS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_ALLARROWS.AutoSize = True
        Me.chk_ALLARROWS.Location = New System.Drawing.Point(743, 187)
        Me.chk_ALLARROWS.Name = "chk_ALLARROWS"
        Me.chk_ALLARROWS.Size = New System.Drawing.Size(97, 18)
        Me.chk_ALLARROWS.TabIndex = 6
        Me.chk_ALLARROWS.Text = "عرض جميع الأسهم"
        Me.chk_ALLARROWS.UseVisualStyleBackColor = True
        '
        'TS_TRANSLIST
        '
        Me.TS_TRANSLIST.BackgroundImage = My.Resources.Resources.bluegradient_repeater
        Me.TS_TRANSLIST.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_BUY, Me.TSB_SALE, Me.TSB_DELETE, Me.TSB_TOEXCEL})
        Me.TS_TRANSLIST.Location = New System.Drawing.Point(3, 3)
        Me.TS_TRANSLIST.Name = "TS_TRANSLIST"
        Me.TS_TRANSLIST.Size = New System.Drawing.Size(840, 25)
        Me.TS_TRANSLIST.TabIndex = 3
        Me.TS_TRANSLIST.Text = "ToolStrip1"
        '
        'TSB_BUY
        '
        Me.TSB_BUY.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSB_BUY.ForeColor = System.Drawing.Color.White
        Me.TSB_BUY.Image = My.Resources.Resources.edit
        Me.TSB_BUY.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_BUY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BUY.Name = "TSB_BUY"
        Me.TSB_BUY.RightToLeftAutoMirrorImage = True
        Me.TSB_BUY.Size = New System.Drawing.Size(60, 22)
        Me.TSB_BUY.Text = "شــراء"
        Me.TSB_BUY.ToolTipText = "شــراء أسهم"
        '
        'TSB_SALE
        '
        Me.TSB_SALE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSB_SALE.ForeColor = System.Drawing.Color.White
        Me.TSB_SALE.Image = My.Resources.Resources.Money_sal
        Me.TSB_SALE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_SALE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SALE.Name = "TSB_SALE"
        Me.TSB_SALE.RightToLeftAutoMirrorImage = True
        Me.TSB_SALE.Size = New System.Drawing.Size(54, 22)
        Me.TSB_SALE.Text = "بــيــع"
        Me.TSB_SALE.ToolTipText = "بــيــع أســهــم"
        '
        'TSB_DELETE
        '
        Me.TSB_DELETE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSB_DELETE.ForeColor = System.Drawing.Color.White
        Me.TSB_DELETE.Image = My.Resources.Resources.DELETE
        Me.TSB_DELETE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_DELETE.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DELETE.Name = "TSB_DELETE"
        Me.TSB_DELETE.RightToLeftAutoMirrorImage = True
        Me.TSB_DELETE.Size = New System.Drawing.Size(54, 22)
        Me.TSB_DELETE.Text = "حذف"
        Me.TSB_DELETE.ToolTipText = "حذف عملية الشراء"
        '
        'TSB_TOEXCEL
        '
        Me.TSB_TOEXCEL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSB_TOEXCEL.ForeColor = System.Drawing.Color.White
        Me.TSB_TOEXCEL.Image = My.Resources.Resources.myxls
        Me.TSB_TOEXCEL.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_TOEXCEL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TOEXCEL.Name = "TSB_TOEXCEL"
        Me.TSB_TOEXCEL.RightToLeftAutoMirrorImage = True
        Me.TSB_TOEXCEL.Size = New System.Drawing.Size(124, 22)
        Me.TSB_TOEXCEL.Text = "تصدير الى الأكسل"
        '
        'lv_myArrows
        '
        Me.lv_myArrows.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv_myArrows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lv_myArrows.FullRowSelect = True
        Me.lv_myArrows.GridLines = True
        Me.lv_myArrows.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv_myArrows.HideSelection = False
        Me.lv_myArrows.Location = New System.Drawing.Point(6, 31)
        Me.lv_myArrows.MultiSelect = False
        Me.lv_myArrows.Name = "lv_myArrows"
        Me.lv_myArrows.RightToLeftLayout = True
        Me.lv_myArrows.Size = New System.Drawing.Size(834, 144)
        Me.lv_myArrows.TabIndex = 2
        Me.lv_myArrows.UseCompatibleStateImageBehavior = False
        Me.lv_myArrows.View = System.Windows.Forms.View.Details
        '
        'TP_2
        '
        Me.TP_2.Controls.Add(Me.GroupBox2)
        Me.TP_2.Controls.Add(Me.GroupBox1)
        Me.TP_2.Controls.Add(Me.LV_SALES)
        Me.TP_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.TP_2.Location = New System.Drawing.Point(4, 23)
        Me.TP_2.Name = "TP_2"
        Me.TP_2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_2.Size = New System.Drawing.Size(846, 232)
        Me.TP_2.TabIndex = 1
        Me.TP_2.Text = "بيانات البيع"
        Me.TP_2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txt_NetRate)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txt_NetAmt)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txt_totalAmt)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 156)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(427, 62)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مجموع البيع"
        '
        'txt_NetRate
        '
        Me.txt_NetRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_NetRate.Location = New System.Drawing.Point(150, 31)
        Me.txt_NetRate.Name = "txt_NetRate"
        Me.txt_NetRate.ReadOnly = True
        Me.txt_NetRate.Size = New System.Drawing.Size(121, 20)
        Me.txt_NetRate.TabIndex = 7
        Me.txt_NetRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(349, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 16)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "أجمالي البيع"
        '
        'txt_NetAmt
        '
        Me.txt_NetAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_NetAmt.Location = New System.Drawing.Point(12, 31)
        Me.txt_NetAmt.Name = "txt_NetAmt"
        Me.txt_NetAmt.ReadOnly = True
        Me.txt_NetAmt.Size = New System.Drawing.Size(121, 20)
        Me.txt_NetAmt.TabIndex = 6
        Me.txt_NetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(235, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "العموله"
        '
        'txt_totalAmt
        '
        Me.txt_totalAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_totalAmt.Location = New System.Drawing.Point(288, 31)
        Me.txt_totalAmt.Name = "txt_totalAmt"
        Me.txt_totalAmt.ReadOnly = True
        Me.txt_totalAmt.Size = New System.Drawing.Size(121, 20)
        Me.txt_totalAmt.TabIndex = 8
        Me.txt_totalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(77, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 16)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "صافي البيع"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sMarket_Price)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sPRC_LAST)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sPROFIT_LOSS_PCT)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sCUR_PROFITLOSS)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sCUR_RATE_AMT)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sCUR_BUY_TOTAL)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sCUR_BUY_RATE_AMT)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sCUR_BUY_AMT)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sINHAND_QTY)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sBUY_TOTAL_AMT)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sBUY_RATE_AMT)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sBUY_AMT)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sBUY_PRICE)
        Me.GroupBox1.Controls.Add(Me.Ztxt_sBUY_QTY)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Ztxt_AccNum)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Ztxt_CompName)
        Me.GroupBox1.Controls.Add(Me.Ztxt_CompCode)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Ztxt_BuyDate)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(440, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(391, 212)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "س"
        '
        'Ztxt_sMarket_Price
        '
        Me.Ztxt_sMarket_Price.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sMarket_Price.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sMarket_Price.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sMarket_Price.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sMarket_Price.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sMarket_Price.Location = New System.Drawing.Point(14, 137)
        Me.Ztxt_sMarket_Price.Name = "Ztxt_sMarket_Price"
        Me.Ztxt_sMarket_Price.ReadOnly = True
        Me.Ztxt_sMarket_Price.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sMarket_Price.TabIndex = 35
        '
        'Ztxt_sPRC_LAST
        '
        Me.Ztxt_sPRC_LAST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sPRC_LAST.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sPRC_LAST.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sPRC_LAST.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sPRC_LAST.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sPRC_LAST.Location = New System.Drawing.Point(14, 169)
        Me.Ztxt_sPRC_LAST.Name = "Ztxt_sPRC_LAST"
        Me.Ztxt_sPRC_LAST.ReadOnly = True
        Me.Ztxt_sPRC_LAST.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sPRC_LAST.TabIndex = 34
        '
        'Ztxt_sPROFIT_LOSS_PCT
        '
        Me.Ztxt_sPROFIT_LOSS_PCT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sPROFIT_LOSS_PCT.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sPROFIT_LOSS_PCT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sPROFIT_LOSS_PCT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sPROFIT_LOSS_PCT.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sPROFIT_LOSS_PCT.Location = New System.Drawing.Point(223, 185)
        Me.Ztxt_sPROFIT_LOSS_PCT.Name = "Ztxt_sPROFIT_LOSS_PCT"
        Me.Ztxt_sPROFIT_LOSS_PCT.ReadOnly = True
        Me.Ztxt_sPROFIT_LOSS_PCT.Size = New System.Drawing.Size(85, 16)
        Me.Ztxt_sPROFIT_LOSS_PCT.TabIndex = 33
        '
        'Ztxt_sCUR_PROFITLOSS
        '
        Me.Ztxt_sCUR_PROFITLOSS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sCUR_PROFITLOSS.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sCUR_PROFITLOSS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sCUR_PROFITLOSS.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sCUR_PROFITLOSS.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sCUR_PROFITLOSS.Location = New System.Drawing.Point(14, 185)
        Me.Ztxt_sCUR_PROFITLOSS.Name = "Ztxt_sCUR_PROFITLOSS"
        Me.Ztxt_sCUR_PROFITLOSS.ReadOnly = True
        Me.Ztxt_sCUR_PROFITLOSS.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sCUR_PROFITLOSS.TabIndex = 32
        '
        'Ztxt_sCUR_RATE_AMT
        '
        Me.Ztxt_sCUR_RATE_AMT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sCUR_RATE_AMT.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sCUR_RATE_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sCUR_RATE_AMT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sCUR_RATE_AMT.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sCUR_RATE_AMT.Location = New System.Drawing.Point(14, 153)
        Me.Ztxt_sCUR_RATE_AMT.Name = "Ztxt_sCUR_RATE_AMT"
        Me.Ztxt_sCUR_RATE_AMT.ReadOnly = True
        Me.Ztxt_sCUR_RATE_AMT.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sCUR_RATE_AMT.TabIndex = 31
        '
        'Ztxt_sCUR_BUY_TOTAL
        '
        Me.Ztxt_sCUR_BUY_TOTAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sCUR_BUY_TOTAL.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sCUR_BUY_TOTAL.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sCUR_BUY_TOTAL.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sCUR_BUY_TOTAL.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sCUR_BUY_TOTAL.Location = New System.Drawing.Point(14, 121)
        Me.Ztxt_sCUR_BUY_TOTAL.Name = "Ztxt_sCUR_BUY_TOTAL"
        Me.Ztxt_sCUR_BUY_TOTAL.ReadOnly = True
        Me.Ztxt_sCUR_BUY_TOTAL.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sCUR_BUY_TOTAL.TabIndex = 30
        '
        'Ztxt_sCUR_BUY_RATE_AMT
        '
        Me.Ztxt_sCUR_BUY_RATE_AMT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sCUR_BUY_RATE_AMT.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sCUR_BUY_RATE_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sCUR_BUY_RATE_AMT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sCUR_BUY_RATE_AMT.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sCUR_BUY_RATE_AMT.Location = New System.Drawing.Point(14, 105)
        Me.Ztxt_sCUR_BUY_RATE_AMT.Name = "Ztxt_sCUR_BUY_RATE_AMT"
        Me.Ztxt_sCUR_BUY_RATE_AMT.ReadOnly = True
        Me.Ztxt_sCUR_BUY_RATE_AMT.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sCUR_BUY_RATE_AMT.TabIndex = 29
        '
        'Ztxt_sCUR_BUY_AMT
        '
        Me.Ztxt_sCUR_BUY_AMT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sCUR_BUY_AMT.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sCUR_BUY_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sCUR_BUY_AMT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sCUR_BUY_AMT.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sCUR_BUY_AMT.Location = New System.Drawing.Point(14, 89)
        Me.Ztxt_sCUR_BUY_AMT.Name = "Ztxt_sCUR_BUY_AMT"
        Me.Ztxt_sCUR_BUY_AMT.ReadOnly = True
        Me.Ztxt_sCUR_BUY_AMT.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sCUR_BUY_AMT.TabIndex = 28
        '
        'Ztxt_sINHAND_QTY
        '
        Me.Ztxt_sINHAND_QTY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sINHAND_QTY.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sINHAND_QTY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sINHAND_QTY.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sINHAND_QTY.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sINHAND_QTY.Location = New System.Drawing.Point(14, 73)
        Me.Ztxt_sINHAND_QTY.Name = "Ztxt_sINHAND_QTY"
        Me.Ztxt_sINHAND_QTY.ReadOnly = True
        Me.Ztxt_sINHAND_QTY.Size = New System.Drawing.Size(72, 16)
        Me.Ztxt_sINHAND_QTY.TabIndex = 27
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label32.Location = New System.Drawing.Point(92, 136)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(66, 15)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "القيمه السوقيه:"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label31.Location = New System.Drawing.Point(92, 167)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(68, 15)
        Me.Label31.TabIndex = 25
        Me.Label31.Text = "آخر سعر للسهم:"
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label30.Location = New System.Drawing.Point(314, 186)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 15)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "نسبة ربح/خساره:"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label29.Location = New System.Drawing.Point(92, 183)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(93, 15)
        Me.Label29.TabIndex = 23
        Me.Label29.Text = "مبلغ الربح و الخساره:"
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.Point(92, 152)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(112, 15)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "عمولة بيع الكميه المملوكه:"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(92, 120)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 15)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "صافي شراء الكميه المملوكه:"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.Point(92, 104)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(121, 15)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "عمولة شراء الكميه المملوكه:"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.Point(92, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(124, 15)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "مجموع شراء الكميه المملوكه:"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(92, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 15)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "الكميه المملوكه:"
        '
        'Ztxt_sBUY_TOTAL_AMT
        '
        Me.Ztxt_sBUY_TOTAL_AMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sBUY_TOTAL_AMT.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sBUY_TOTAL_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sBUY_TOTAL_AMT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sBUY_TOTAL_AMT.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sBUY_TOTAL_AMT.Location = New System.Drawing.Point(223, 142)
        Me.Ztxt_sBUY_TOTAL_AMT.Name = "Ztxt_sBUY_TOTAL_AMT"
        Me.Ztxt_sBUY_TOTAL_AMT.ReadOnly = True
        Me.Ztxt_sBUY_TOTAL_AMT.Size = New System.Drawing.Size(85, 16)
        Me.Ztxt_sBUY_TOTAL_AMT.TabIndex = 17
        '
        'Ztxt_sBUY_RATE_AMT
        '
        Me.Ztxt_sBUY_RATE_AMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sBUY_RATE_AMT.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sBUY_RATE_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sBUY_RATE_AMT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sBUY_RATE_AMT.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sBUY_RATE_AMT.Location = New System.Drawing.Point(223, 124)
        Me.Ztxt_sBUY_RATE_AMT.Name = "Ztxt_sBUY_RATE_AMT"
        Me.Ztxt_sBUY_RATE_AMT.ReadOnly = True
        Me.Ztxt_sBUY_RATE_AMT.Size = New System.Drawing.Size(85, 16)
        Me.Ztxt_sBUY_RATE_AMT.TabIndex = 16
        '
        'Ztxt_sBUY_AMT
        '
        Me.Ztxt_sBUY_AMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sBUY_AMT.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sBUY_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sBUY_AMT.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sBUY_AMT.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sBUY_AMT.Location = New System.Drawing.Point(223, 106)
        Me.Ztxt_sBUY_AMT.Name = "Ztxt_sBUY_AMT"
        Me.Ztxt_sBUY_AMT.ReadOnly = True
        Me.Ztxt_sBUY_AMT.Size = New System.Drawing.Size(85, 16)
        Me.Ztxt_sBUY_AMT.TabIndex = 15
        '
        'Ztxt_sBUY_PRICE
        '
        Me.Ztxt_sBUY_PRICE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sBUY_PRICE.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sBUY_PRICE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sBUY_PRICE.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sBUY_PRICE.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sBUY_PRICE.Location = New System.Drawing.Point(223, 88)
        Me.Ztxt_sBUY_PRICE.Name = "Ztxt_sBUY_PRICE"
        Me.Ztxt_sBUY_PRICE.ReadOnly = True
        Me.Ztxt_sBUY_PRICE.Size = New System.Drawing.Size(85, 16)
        Me.Ztxt_sBUY_PRICE.TabIndex = 14
        '
        'Ztxt_sBUY_QTY
        '
        Me.Ztxt_sBUY_QTY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_sBUY_QTY.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_sBUY_QTY.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_sBUY_QTY.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_sBUY_QTY.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_sBUY_QTY.Location = New System.Drawing.Point(223, 70)
        Me.Ztxt_sBUY_QTY.Name = "Ztxt_sBUY_QTY"
        Me.Ztxt_sBUY_QTY.ReadOnly = True
        Me.Ztxt_sBUY_QTY.Size = New System.Drawing.Size(85, 16)
        Me.Ztxt_sBUY_QTY.TabIndex = 13
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(314, 143)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 15)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "صافي الشراء:"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(314, 125)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 15)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "عمولة الشراء:"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(314, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 15)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "مجموع الشراء:"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(314, 89)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 15)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "سعر الشراء:"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(314, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 15)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "عدد أسهم الشراء:"
        '
        'Ztxt_AccNum
        '
        Me.Ztxt_AccNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_AccNum.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_AccNum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_AccNum.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_AccNum.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_AccNum.Location = New System.Drawing.Point(11, 23)
        Me.Ztxt_AccNum.Name = "Ztxt_AccNum"
        Me.Ztxt_AccNum.ReadOnly = True
        Me.Ztxt_AccNum.Size = New System.Drawing.Size(127, 16)
        Me.Ztxt_AccNum.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(139, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 15)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "رقم الحساب:"
        '
        'Ztxt_CompName
        '
        Me.Ztxt_CompName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_CompName.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_CompName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_CompName.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_CompName.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_CompName.Location = New System.Drawing.Point(11, 39)
        Me.Ztxt_CompName.Name = "Ztxt_CompName"
        Me.Ztxt_CompName.ReadOnly = True
        Me.Ztxt_CompName.Size = New System.Drawing.Size(127, 16)
        Me.Ztxt_CompName.TabIndex = 5
        '
        'Ztxt_CompCode
        '
        Me.Ztxt_CompCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_CompCode.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_CompCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_CompCode.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_CompCode.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_CompCode.Location = New System.Drawing.Point(210, 41)
        Me.Ztxt_CompCode.Name = "Ztxt_CompCode"
        Me.Ztxt_CompCode.ReadOnly = True
        Me.Ztxt_CompCode.Size = New System.Drawing.Size(103, 16)
        Me.Ztxt_CompCode.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(139, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 15)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "أسم الشركه:"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(314, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 15)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "رمز الشركه:"
        '
        'Ztxt_BuyDate
        '
        Me.Ztxt_BuyDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ztxt_BuyDate.BackColor = System.Drawing.Color.Lavender
        Me.Ztxt_BuyDate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ztxt_BuyDate.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Ztxt_BuyDate.ForeColor = System.Drawing.Color.Green
        Me.Ztxt_BuyDate.Location = New System.Drawing.Point(210, 23)
        Me.Ztxt_BuyDate.Name = "Ztxt_BuyDate"
        Me.Ztxt_BuyDate.ReadOnly = True
        Me.Ztxt_BuyDate.Size = New System.Drawing.Size(103, 16)
        Me.Ztxt_BuyDate.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(314, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "تاريخ الشراء:"
        '
        'LV_SALES
        '
        Me.LV_SALES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LV_SALES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LV_SALES.FullRowSelect = True
        Me.LV_SALES.GridLines = True
        Me.LV_SALES.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_SALES.HideSelection = False
        Me.LV_SALES.Location = New System.Drawing.Point(6, 12)
        Me.LV_SALES.MultiSelect = False
        Me.LV_SALES.Name = "LV_SALES"
        Me.LV_SALES.RightToLeftLayout = True
        Me.LV_SALES.Size = New System.Drawing.Size(428, 141)
        Me.LV_SALES.TabIndex = 4
        Me.LV_SALES.UseCompatibleStateImageBehavior = False
        Me.LV_SALES.View = System.Windows.Forms.View.Details
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = My.Resources.Resources.thin_head
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(854, 46)
        Me.Panel5.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(854, 46)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "بيانات الشراء و البيع"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.btnNewAcc)
        Me.Panel1.Controls.Add(Me.lv_InvAcc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(854, 184)
        Me.Panel1.TabIndex = 9
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(369, 163)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تفصيل بيانات الحساب"
        Me.GroupBox3.Visible = False
        '
        'btnNewAcc
        '
        Me.btnNewAcc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewAcc.AutoSize = True
        Me.btnNewAcc.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnNewAcc.Location = New System.Drawing.Point(790, -1)
        Me.btnNewAcc.Name = "btnNewAcc"
        Me.btnNewAcc.Size = New System.Drawing.Size(61, 16)
        Me.btnNewAcc.TabIndex = 1
        Me.btnNewAcc.TabStop = True
        Me.btnNewAcc.Text = "حساب جديد"
        '
        'lv_InvAcc
        '
        Me.lv_InvAcc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv_InvAcc.BackColor = System.Drawing.Color.LightYellow
        Me.lv_InvAcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lv_InvAcc.FullRowSelect = True
        Me.lv_InvAcc.GridLines = True
        Me.lv_InvAcc.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv_InvAcc.HideSelection = False
        Me.lv_InvAcc.Location = New System.Drawing.Point(384, 20)
        Me.lv_InvAcc.MultiSelect = False
        Me.lv_InvAcc.Name = "lv_InvAcc"
        Me.lv_InvAcc.RightToLeftLayout = True
        Me.lv_InvAcc.Size = New System.Drawing.Size(466, 161)
        Me.lv_InvAcc.TabIndex = 0
        Me.lv_InvAcc.UseCompatibleStateImageBehavior = False
        Me.lv_InvAcc.View = System.Windows.Forms.View.Details
        '
        'tp_allshares
        '
        Me.tp_allshares.Controls.Add(Me.TLP1_TAB1_TP2)
        Me.tp_allshares.Location = New System.Drawing.Point(4, 23)
        Me.tp_allshares.Name = "tp_allshares"
        Me.tp_allshares.Size = New System.Drawing.Size(860, 548)
        Me.tp_allshares.TabIndex = 1
        Me.tp_allshares.Text = "القيمه السوقيه لجميع الأسهم المملوكه"
        Me.tp_allshares.UseVisualStyleBackColor = True
        '
        'TLP1_TAB1_TP2
        '
        Me.TLP1_TAB1_TP2.ColumnCount = 1
        Me.TLP1_TAB1_TP2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP1_TAB1_TP2.Controls.Add(Me.TLP_4, 0, 3)
        Me.TLP1_TAB1_TP2.Controls.Add(Me.lv_AllArrows, 0, 2)
        Me.TLP1_TAB1_TP2.Controls.Add(Me.Panel2, 0, 1)
        Me.TLP1_TAB1_TP2.Controls.Add(Me.TLP2_TAB1_TP2, 0, 0)
        Me.TLP1_TAB1_TP2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP1_TAB1_TP2.Location = New System.Drawing.Point(0, 0)
        Me.TLP1_TAB1_TP2.Name = "TLP1_TAB1_TP2"
        Me.TLP1_TAB1_TP2.RowCount = 4
        Me.TLP1_TAB1_TP2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TLP1_TAB1_TP2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP1_TAB1_TP2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP1_TAB1_TP2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TLP1_TAB1_TP2.Size = New System.Drawing.Size(860, 548)
        Me.TLP1_TAB1_TP2.TabIndex = 1
        '
        'TLP_4
        '
        Me.TLP_4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TLP_4.ColumnCount = 6
        Me.TLP_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TLP_4.Controls.Add(Me.Label13, 0, 2)
        Me.TLP_4.Controls.Add(Me.Label5, 0, 0)
        Me.TLP_4.Controls.Add(Me.XTXT_ORIG_BALANCE, 1, 0)
        Me.TLP_4.Controls.Add(Me.Label6, 0, 1)
        Me.TLP_4.Controls.Add(Me.Label7, 2, 0)
        Me.TLP_4.Controls.Add(Me.Label8, 2, 1)
        Me.TLP_4.Controls.Add(Me.Label9, 2, 2)
        Me.TLP_4.Controls.Add(Me.Label10, 4, 0)
        Me.TLP_4.Controls.Add(Me.XTXT_CURINVEST_AMT, 3, 0)
        Me.TLP_4.Controls.Add(Me.XTXT_CURINVEST_MARKET_AMT, 3, 1)
        Me.TLP_4.Controls.Add(Me.XTXT_CURINV_PROFLOSS, 3, 2)
        Me.TLP_4.Controls.Add(Me.XTXT_LAST_BALANCE, 5, 0)
        Me.TLP_4.Controls.Add(Me.XTXT_PROFITLOSS_AMT, 1, 1)
        Me.TLP_4.Controls.Add(Me.XTXT_PROFITLOSS_RATE, 1, 2)
        Me.TLP_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP_4.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TLP_4.Location = New System.Drawing.Point(3, 451)
        Me.TLP_4.Name = "TLP_4"
        Me.TLP_4.RowCount = 3
        Me.TLP_4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TLP_4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TLP_4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TLP_4.Size = New System.Drawing.Size(854, 94)
        Me.TLP_4.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(716, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(133, 16)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "نسبة الأرباح/الخسائر"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(716, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "مجموع الأرصده"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'XTXT_ORIG_BALANCE
        '
        Me.XTXT_ORIG_BALANCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XTXT_ORIG_BALANCE.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XTXT_ORIG_BALANCE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTXT_ORIG_BALANCE.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.XTXT_ORIG_BALANCE.ForeColor = System.Drawing.Color.Green
        Me.XTXT_ORIG_BALANCE.Location = New System.Drawing.Point(575, 8)
        Me.XTXT_ORIG_BALANCE.Name = "XTXT_ORIG_BALANCE"
        Me.XTXT_ORIG_BALANCE.ReadOnly = True
        Me.XTXT_ORIG_BALANCE.Size = New System.Drawing.Size(133, 16)
        Me.XTXT_ORIG_BALANCE.TabIndex = 1
        Me.XTXT_ORIG_BALANCE.Text = "0"
        Me.XTXT_ORIG_BALANCE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(716, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "مجموع الأرباح/الخسائر"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(434, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "مبلغ الأستثمار الحالي"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(434, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "القيمه السوقيه للأستثمارات"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(434, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 16)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "نسبة ر/خ الأستثمار الحالي"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(152, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "القوه الشرائيه"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'XTXT_CURINVEST_AMT
        '
        Me.XTXT_CURINVEST_AMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XTXT_CURINVEST_AMT.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XTXT_CURINVEST_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTXT_CURINVEST_AMT.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XTXT_CURINVEST_AMT.ForeColor = System.Drawing.Color.Green
        Me.XTXT_CURINVEST_AMT.Location = New System.Drawing.Point(293, 8)
        Me.XTXT_CURINVEST_AMT.Name = "XTXT_CURINVEST_AMT"
        Me.XTXT_CURINVEST_AMT.ReadOnly = True
        Me.XTXT_CURINVEST_AMT.Size = New System.Drawing.Size(133, 16)
        Me.XTXT_CURINVEST_AMT.TabIndex = 10
        Me.XTXT_CURINVEST_AMT.Tag = "مجموع المبالغ المستثمره حالياً"
        Me.XTXT_CURINVEST_AMT.Text = "0"
        Me.XTXT_CURINVEST_AMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XTXT_CURINVEST_MARKET_AMT
        '
        Me.XTXT_CURINVEST_MARKET_AMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XTXT_CURINVEST_MARKET_AMT.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XTXT_CURINVEST_MARKET_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTXT_CURINVEST_MARKET_AMT.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XTXT_CURINVEST_MARKET_AMT.ForeColor = System.Drawing.Color.Green
        Me.XTXT_CURINVEST_MARKET_AMT.Location = New System.Drawing.Point(293, 38)
        Me.XTXT_CURINVEST_MARKET_AMT.Name = "XTXT_CURINVEST_MARKET_AMT"
        Me.XTXT_CURINVEST_MARKET_AMT.ReadOnly = True
        Me.XTXT_CURINVEST_MARKET_AMT.Size = New System.Drawing.Size(133, 16)
        Me.XTXT_CURINVEST_MARKET_AMT.TabIndex = 11
        Me.XTXT_CURINVEST_MARKET_AMT.Text = "0"
        Me.XTXT_CURINVEST_MARKET_AMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XTXT_CURINV_PROFLOSS
        '
        Me.XTXT_CURINV_PROFLOSS.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XTXT_CURINV_PROFLOSS.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XTXT_CURINV_PROFLOSS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTXT_CURINV_PROFLOSS.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XTXT_CURINV_PROFLOSS.ForeColor = System.Drawing.Color.Green
        Me.XTXT_CURINV_PROFLOSS.Location = New System.Drawing.Point(293, 69)
        Me.XTXT_CURINV_PROFLOSS.Name = "XTXT_CURINV_PROFLOSS"
        Me.XTXT_CURINV_PROFLOSS.ReadOnly = True
        Me.XTXT_CURINV_PROFLOSS.Size = New System.Drawing.Size(133, 16)
        Me.XTXT_CURINV_PROFLOSS.TabIndex = 12
        Me.XTXT_CURINV_PROFLOSS.Text = "0"
        Me.XTXT_CURINV_PROFLOSS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XTXT_LAST_BALANCE
        '
        Me.XTXT_LAST_BALANCE.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XTXT_LAST_BALANCE.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XTXT_LAST_BALANCE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTXT_LAST_BALANCE.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XTXT_LAST_BALANCE.ForeColor = System.Drawing.Color.Indigo
        Me.XTXT_LAST_BALANCE.Location = New System.Drawing.Point(5, 8)
        Me.XTXT_LAST_BALANCE.Name = "XTXT_LAST_BALANCE"
        Me.XTXT_LAST_BALANCE.ReadOnly = True
        Me.XTXT_LAST_BALANCE.Size = New System.Drawing.Size(139, 16)
        Me.XTXT_LAST_BALANCE.TabIndex = 13
        Me.XTXT_LAST_BALANCE.Text = "0"
        Me.XTXT_LAST_BALANCE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XTXT_PROFITLOSS_AMT
        '
        Me.XTXT_PROFITLOSS_AMT.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XTXT_PROFITLOSS_AMT.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XTXT_PROFITLOSS_AMT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTXT_PROFITLOSS_AMT.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.XTXT_PROFITLOSS_AMT.ForeColor = System.Drawing.Color.Green
        Me.XTXT_PROFITLOSS_AMT.Location = New System.Drawing.Point(575, 38)
        Me.XTXT_PROFITLOSS_AMT.Name = "XTXT_PROFITLOSS_AMT"
        Me.XTXT_PROFITLOSS_AMT.ReadOnly = True
        Me.XTXT_PROFITLOSS_AMT.Size = New System.Drawing.Size(133, 16)
        Me.XTXT_PROFITLOSS_AMT.TabIndex = 14
        Me.XTXT_PROFITLOSS_AMT.Text = "0"
        Me.XTXT_PROFITLOSS_AMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'XTXT_PROFITLOSS_RATE
        '
        Me.XTXT_PROFITLOSS_RATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XTXT_PROFITLOSS_RATE.BackColor = System.Drawing.SystemColors.ControlLight
        Me.XTXT_PROFITLOSS_RATE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTXT_PROFITLOSS_RATE.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.XTXT_PROFITLOSS_RATE.ForeColor = System.Drawing.Color.Green
        Me.XTXT_PROFITLOSS_RATE.Location = New System.Drawing.Point(575, 69)
        Me.XTXT_PROFITLOSS_RATE.Name = "XTXT_PROFITLOSS_RATE"
        Me.XTXT_PROFITLOSS_RATE.ReadOnly = True
        Me.XTXT_PROFITLOSS_RATE.Size = New System.Drawing.Size(133, 16)
        Me.XTXT_PROFITLOSS_RATE.TabIndex = 15
        Me.XTXT_PROFITLOSS_RATE.Text = "0"
        Me.XTXT_PROFITLOSS_RATE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lv_AllArrows
        '
        Me.lv_AllArrows.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv_AllArrows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lv_AllArrows.FullRowSelect = True
        Me.lv_AllArrows.GridLines = True
        Me.lv_AllArrows.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv_AllArrows.HideSelection = False
        Me.lv_AllArrows.Location = New System.Drawing.Point(3, 155)
        Me.lv_AllArrows.MultiSelect = False
        Me.lv_AllArrows.Name = "lv_AllArrows"
        Me.lv_AllArrows.RightToLeftLayout = True
        Me.lv_AllArrows.Size = New System.Drawing.Size(854, 290)
        Me.lv_AllArrows.TabIndex = 0
        Me.lv_AllArrows.UseCompatibleStateImageBehavior = False
        Me.lv_AllArrows.View = System.Windows.Forms.View.Details
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BTN_TOEXCEL)
        Me.Panel2.Controls.Add(Me.ddl_t2Company)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.ddl_t2Account)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 55)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(854, 94)
        Me.Panel2.TabIndex = 2
        '
        'BTN_TOEXCEL
        '
        Me.BTN_TOEXCEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_TOEXCEL.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BTN_TOEXCEL.Image = My.Resources.Resources.myxls
        Me.BTN_TOEXCEL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTN_TOEXCEL.Location = New System.Drawing.Point(398, 12)
        Me.BTN_TOEXCEL.Name = "BTN_TOEXCEL"
        Me.BTN_TOEXCEL.Size = New System.Drawing.Size(144, 23)
        Me.BTN_TOEXCEL.TabIndex = 4
        Me.BTN_TOEXCEL.Text = "تصدير الى الأكسل"
        Me.BTN_TOEXCEL.UseVisualStyleBackColor = True
        '
        'ddl_t2Company
        '
        Me.ddl_t2Company.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_t2Company.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_t2Company.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ddl_t2Company.FormattingEnabled = True
        Me.ddl_t2Company.Location = New System.Drawing.Point(576, 49)
        Me.ddl_t2Company.Name = "ddl_t2Company"
        Me.ddl_t2Company.Size = New System.Drawing.Size(190, 23)
        Me.ddl_t2Company.TabIndex = 3
        Me.ddl_t2Company.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(796, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "الشركه:"
        Me.Label3.Visible = False
        '
        'ddl_t2Account
        '
        Me.ddl_t2Account.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ddl_t2Account.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddl_t2Account.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ddl_t2Account.FormattingEnabled = True
        Me.ddl_t2Account.Location = New System.Drawing.Point(576, 12)
        Me.ddl_t2Account.Name = "ddl_t2Account"
        Me.ddl_t2Account.Size = New System.Drawing.Size(190, 23)
        Me.ddl_t2Account.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(772, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "رقم المحفظه:"
        '
        'TLP2_TAB1_TP2
        '
        Me.TLP2_TAB1_TP2.BackgroundImage = My.Resources.Resources.small_cont
        Me.TLP2_TAB1_TP2.ColumnCount = 1
        Me.TLP2_TAB1_TP2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLP2_TAB1_TP2.Controls.Add(Me.Panel3, 0, 0)
        Me.TLP2_TAB1_TP2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP2_TAB1_TP2.Location = New System.Drawing.Point(3, 3)
        Me.TLP2_TAB1_TP2.Name = "TLP2_TAB1_TP2"
        Me.TLP2_TAB1_TP2.RowCount = 1
        Me.TLP2_TAB1_TP2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLP2_TAB1_TP2.Size = New System.Drawing.Size(854, 46)
        Me.TLP2_TAB1_TP2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.thin_head
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(316, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(535, 40)
        Me.Panel3.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label4.Location = New System.Drawing.Point(292, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 24)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "القيمه السوقيه جميع الأسهم"
        '
        'ucInvest
        '
        Me.Controls.Add(Me.tab_invest)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Name = "ucInvest"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(887, 607)
        Me.tab_invest.ResumeLayout(False)
        Me.tp_InvestAcc.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TAB_ACC.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.TS_TRANSLIST.ResumeLayout(False)
        Me.TS_TRANSLIST.PerformLayout()
        Me.TP_2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tp_allshares.ResumeLayout(False)
        Me.TLP1_TAB1_TP2.ResumeLayout(False)
        Me.TLP_4.ResumeLayout(False)
        Me.TLP_4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TLP2_TAB1_TP2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
